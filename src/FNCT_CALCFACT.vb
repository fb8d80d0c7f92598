''' <summary>
''' Members are module-level and shared, so Calc_Fact, Calc_T and the pressure-label helpers are
''' called without an instance. The public constants below feed both the factor tables and the
''' temperature formulas.
''' </summary>
Module FNCT_CALCFACT
    ''' <summary>
    ''' Inches of water per psi. Pressure cases divide by it, so 1 inch of water becomes 1 / 27.707
    ''' ≈ 0.0361 psi.
    ''' </summary>
    Public Const H2OPSI As Double = 27.707        'IN H2O / PSI
    ''' <summary>
    ''' Offset between the Fahrenheit and Rankine scales. Calc_T adds or subtracts it, so 60 F
    ''' becomes 519.67 R.
    ''' </summary>
    Public Const BASE_T As Double = 459.67        'R AT 0 F
    ''' <summary>
    ''' Meters per inch. The DUS-family length factors divide by it to land in inches.
    ''' </summary>
    Public Const IN_M As Double = 0.0254
    ''' <summary>
    ''' Meters per foot. The LUS length factors divide by it to land in feet, e.g. 1 / 0.3048 ≈
    ''' 3.2808 ft per meter.
    ''' </summary>
    Public Const FT_M As Double = 0.3048
    ''' <summary>
    ''' Joules per BTU. Energy and heat-value cases divide by it so joule-based units come out in
    ''' BTU.
    ''' </summary>
    Public Const BTU_J As Double = 1055.056       '{KJ} - Thermste
    ''' <summary>
    ''' Cubic feet per cubic meter. Metric flow, volume and heat-value factors multiply or divide by
    ''' it.
    ''' </summary>
    Public Const M3_CF As Double = 35.31466672148858
    ''' <summary>
    ''' Megapascals per psi, declared Decimal. The pressure cases invert multiples of it to get psi
    ''' per metric unit.
    ''' </summary>
    Public Const PSI_MPA As Decimal = 0.006894757
    ''' <summary>
    ''' kPa per psi. Together with RANK_TO_KEL below, it is used only by the JT case.
    ''' </summary>
    Public Const PSIA_TO_KPA As Decimal = 6.894757
    ''' <summary>
    ''' Ratio of a Kelvin degree to a Rankine degree.
    ''' </summary>
    Public Const RANK_TO_KEL As Decimal = 1.8


    'THIS FUNCTION WILL CONVERT FROM ANY UNITS TO THE
    '   APPROPRIATE INTERNAL UNITS

    Public Function Calc_Fact(ByRef DTYPE As String, ByRef X As String, Optional ByRef HV As Single = 0) As Double

        ' Calc_Fact is a two-level lookup: DTYPE picks the quantity and its base unit, then the
        ' upper-cased unit label picks the factor. A value multiplied by the result is in the base
        ' unit. HV is read only by the therm and decatherm cases of VOLUS.
        Dim s As String
        Dim Fact As Double
        Dim Has_HV As Short

        ' Starting at 1 means an unknown DTYPE, or an unknown label in a group without a Case
        ' Else, returns 1. The value is then left as if it were already in the base unit.
        Fact = 1
        Has_HV = 0
        ' The label is upper-cased once here, so every Case below lists only upper-case spellings
        ' and "meters" matches "METERS".
        s = UCase(MakeStr(X))

        Select Case DTYPE
            'LENGTH
            'INTERNAL UNIT = FEET
            Case "LUS", "ZUS" 'Pipe Size
                ' Base unit is feet. Example: M gives 1 / 0.3048 ≈ 3.2808, so 10 m × 3.2808 ≈
                ' 32.81 ft; IN gives 1 / 12, so 2 in ≈ 0.1667 ft.
                Select Case s
                    Case "FEET", "FT"       'INTERNAL
                        Fact = 1
                    Case "MICRONS"
                        Fact = 1 / (FT_M * 1000000)
                    Case "MILES", "MI"
                        Fact = 5280
                    Case "MILLIMETERS", "MM", "MILLIMETRES"
                        Fact = 1 / (FT_M * 1000)
                    Case "METERS", "METRES", "M"
                        Fact = 1 / (FT_M)
                    Case "KILOMETERS", "KM", "KILOMETRES"
                        Fact = 1000 / FT_M
                    Case "CENTIMETERS", "CM", "CENTIMETRES"
                        Fact = 1 / (FT_M * 100)
                    Case "INCHES", "IN"
                        Fact = 1 / 12
                    Case "RODS"
                        Fact = 16.5
                    Case "CHAINS"
                        Fact = 66
                    Case "LINKS"
                        Fact = 0.66
                    Case "NAUTICAL MILES"
                        Fact = 6076.1
                    ' A mil is a thousandth of an inch, so 0.001 / 12 turns it into feet; 250 mil
                    ' becomes about 0.0208 ft.
                    Case "MIL"                                   'ORIFICE TAP DIAMETER
                        Fact = 0.001 / 12
                    Case Else
                        Fact = 1
                End Select
            'THIS FUNCTION WILL CONVERT FROM STANDARD UNITS TO
            '       THE US CUSTOMARY UNITS
            Case "DUS", "RUS", "PRINTUS"
                ' Same labels as above, but the base unit here is inches. FEET is 12 and M is 1 /
                ' 0.0254 ≈ 39.37, so 50 mm gives 50 / 25.4 ≈ 1.969 in.
                Select Case s
                    Case "FEET", "FT"
                        Fact = 12
                    Case "MICRONS"
                        Fact = 1 / (IN_M * 1000000)
                    Case "MILLIMETERS", "MM", "MILLIMETRES"
                        Fact = 1 / (IN_M * 1000)
                    Case "METERS", "METRES", "M"
                        Fact = 1 / IN_M
                    Case "CENTIMETERS", "CM", "CENTIMETRES"
                        Fact = 1 / (IN_M * 100)
                    Case "INCHES", "IN"
                        Fact = 1
                    Case "MIL"                                   'ORIFICE TAP DIAMETER
                        Fact = 0.001
                    Case Else
                        Fact = 1
                End Select

            'RATIOS
            Case "EUS"
                ' A percentage is scaled to a fraction, so 25 % × 0.01 = 0.25. Any other label
                ' keeps the initial 1.
                Select Case s
                    Case "DECIMAL"  'AREA RATIOS
                        Fact = 1
                    Case "PERCENT", "%", "PERCENT - %", "PERCENT (ABS)" 'CHANGE .000 - 1.0 TO %
                        Fact = 1 / 100
                End Select

            'FLOW
            'BASE UNIT = CFH
            Case "QUS"
                ' Base unit is cubic feet per hour. Daily rates divide by 24, so 1 MCFD = 1000 /
                ' 24 ≈ 41.667 CFH, while 1 M3/HR ≈ 35.315 CFH.
                Select Case s
                    Case "CFH"
                        Fact = 1
                    Case "CFD"
                        Fact = 0.041667
                    Case "MCFH"     '1000 CUBIC FEET PER HOUR
                        Fact = 1000
                    Case "MMCFH"    '1000000 CUBIC FEET PER HOUR
                        Fact = 1000000
                    Case "MCFD"     '1000 CF PER DAY
                        Fact = 41.667
                    Case "MMCFD"    '1000000 CF PER DAY
                        Fact = 41667
                    Case "M3/HR", "M^3/HR", "M3H"
                        Fact = M3_CF
                    Case "M3/D", "M3D"
                        ' Cubic meters per day: 35.3147 / 24 ≈ 1.4714 CFH. The MM3 and MMM3 forms
                        ' scale this by 1000 and 1,000,000.
                        Fact = M3_CF / 24
                    Case "MM3/D", "MM3D"
                        Fact = M3_CF / 24 * 1000
                    Case "MMM3/D", "MMM3D"
                        Fact = M3_CF / 24 * 1000000
                    Case "CFM"
                        Fact = 60
                    Case "LITERS/MIN"
                        Fact = 2.1186
                    Case "GPM"
                        Fact = 8.022
                    Case "CCF/MO"       'HUNDRES CUBIC FEET PER MONTH
                        ' A month here is a twelfth of 365.25 days, i.e. 730.5 hours, so 1 CCF/MO
                        ' = 100 / 730.5 ≈ 0.1369 CFH.
                        Fact = (100 / (24 * 365.25 / 12))
                    Case "MCF/MO"       'THOUSAND CUBIC FEET PER MONTH
                        Fact = (1000 / (24 * 365.25 / 12))
                    Case "MM3H", "MM3/H"
                        Fact = 35310
                    Case Else
                        Fact = 1
                End Select
            'VOLUME
            'BASE UNIT = CF
            Case "VOLUS"
                ' Base unit is cubic feet. Labels with no match keep the initial 1, since this
                ' group has no Case Else.
                Select Case s
                    Case "CF"
                        Fact = 1
                    Case "CCF"
                        Fact = 100
                    Case "MCF"
                        Fact = 1000
                    Case "MMCF"
                        Fact = 1000000
                    Case "M3", "M^3"
                        Fact = M3_CF
                    Case "LITERS"
                        Fact = M3_CF / 1000
                    Case "GALLONS"
                        Fact = 0.1337
                    Case "MM3"
                        Fact = M3_CF * 1000
                    Case "MMM3", "MMM^3"
                        Fact = M3_CF * 1000000
                    Case "THERMS"
                        Fact = 100000
                        ' Therms are energy, not volume. The flag lets the step after this Select
                        ' divide the BTU count by HV (BTU per cubic foot): with HV = 1000, 1 therm
                        ' becomes 100000 / 1000 = 100 cf. If HV is left at its default 0, the
                        ' factor stays 100000.
                        Has_HV = 1
                    Case "DTHERMS", "MMBTU", "DECATHERMS"
                        ' Same path as therms: with HV = 1025, 1 MMBTU gives 1000000 / 1025 ≈
                        ' 975.6 cf.
                        Fact = 1000000
                        Has_HV = 1
                End Select
                'DIVIDE BY A REFERENCE HEAT VALUE BTU/CF
                If (Has_HV <> 0) And (HV <> 0) Then Fact = Fact / HV
            'PRESSURES
            'BASE UNIT = PSI
            Case "PUS"
                ' Base unit is psi. Metric units invert a multiple of PSI_MPA: 1 KPA = 1 /
                ' 6.894757 ≈ 0.14504 psi, so 100 kPa ≈ 14.50 psi, and 1 BAR ≈ 14.504 psi. The
                ' "(ABS)" labels share the factor of their plain forms, so absolute versus gauge
                ' is not decided here.
                Select Case s
                    Case "PSI", "PSI (ABS)"
                        Fact = 1
                    Case "OSI"
                        Fact = 1 / 16
                    Case "PASCALS", "PA"
                        Fact = (PSI_MPA * 1000000) ^ -1
                    Case "KPA", "KPA (ABS)"
                        Fact = (PSI_MPA * 1000) ^ -1
                    Case "INCHES H2O", "IN-WC"      'IN WATER
                        Fact = 1 / H2OPSI
                    Case "INCHES HG", "IN-HG"       'IN OF MERCURY
                        Fact = 0.491154
                    Case "BAR", "BAR (ABS)"
                        Fact = (PSI_MPA * 10) ^ -1
                    Case "ATMOSPHERE", "ATM"
                        Fact = 14.7
                    Case "FEET H2O", "FT-WC"
                        Fact = 0.4335
                    Case "GPA"                              'GIGA PASCALS
                        Fact = (PSI_MPA / 1000) ^ -1
                    Case "KG/CM2", "KG/CM^2"               'KG/SQ CENTIMETER
                        Fact = 14.223342
                    Case "KG/M2", "KG/M^2"                 'KG/SQ METER
                        Fact = 0.001422
                    Case "MPA", "MPA (ABS)"
                        Fact = 1 / PSI_MPA
                    Case "MILLIBAR", "MBAR", "MBAR (ABS)"   'MILLI BAR
                        Fact = 1 / (PSI_MPA * 10000)
                    Case "MM-H2O"
                        ' Millimeters of water are taken as 0.03937 inch per mm times the
                        ' inch-of-water factor, about 0.00142 psi per mm.
                        Fact = 1 / H2OPSI * 0.03937
                    Case "MM-HG"
                        Fact = 0.01933673298
                    Case "KSI"
                        Fact = 1000
                    Case "PSF"
                        Fact = 1 / 144

                End Select
            'TEMPERATURES

            'BASE UNIT F    '6-19-2002
            Case "TUS"  'F = RANKINE
                ' Unlike every other group, this returns a code, not a multiplier: 0 Fahrenheit, 1
                ' Celsius, 2 Kelvin, 3 Rankine. An unmatched label keeps the initial 1, the same
                ' code as Celsius. Temperatures need an offset, which Calc_T applies.
                Select Case s
                    Case "FAHRENHEIT", "F"
                        Fact = 0
                    Case "CELSIUS", "C"
                        Fact = 1
                    Case "KELVIN", "K"
                        Fact = 2
                    Case "RANKINE", "R"
                        Fact = 3
                End Select
            'VISCOSITY
            Case "VUS"
                ' Base unit is lbm/ft-sec, and 1 cP is 0.000672 of it. A gas at 0.012 cP therefore
                ' becomes about 0.00000806 lbm/ft-sec.
                Select Case s
                    Case "LBM/FT-SEC"
                        Fact = 1
                    Case "CENTIPOISE", "CP", "CPOISE"
                        Fact = 0.000672
                    Case "MICROPOISE"
                        Fact = 0.0000000672
                    Case "LBF-SEC/FT2", "LBF-SEC/FT^2"
                        Fact = 32.2
                    Case "PASCAL-SEC", "PA-SEC"
                        Fact = 0.672

                End Select
            'HEAT VALUE
            Case "HVUS"
                ' Base unit is BTU per cubic foot. Metric forms divide by BTU_J and by M3_CF: 1
                ' MJ/M3 = 1000000 / 1055.056 / 35.3147 ≈ 26.84, so 37.3 MJ/m3 ≈ 1001 BTU/cf.
                Select Case s
                    'UNITS BTU
                    Case "BTU/CF"
                        Fact = 1
                    Case "JOULES/CF"
                        Fact = 1 / BTU_J
                    Case "KJOULES/CF", "KJ/CF"
                        Fact = 1000 / BTU_J
                    Case "BTU/M3", "BTU/M^3"
                        Fact = 1 / M3_CF
                    Case "JOULES/M3", "JOULES/M^3"
                        Fact = 1 / BTU_J / M3_CF
                    Case "KJOULES/M3", "KJ/M3", "KJ/M^3", "KJOULES/M^3"
                        Fact = 1000 / BTU_J / M3_CF
                    Case "MJOULES/M3", "MJ/M3", "MJ/M^3", "MJOULES/M^3"
                        Fact = 1000000 / BTU_J / M3_CF
                    Case "MBTU/M3", "MBTU/M^3"
                        Fact = 1000 / M3_CF
                    Case "MBTU/CF"
                        Fact = 1000
                End Select
            'VELOCITY
            Case "VELUS"
                ' Base unit is feet per second. 1 MPH = 5280 / 3600 ≈ 1.467 ft/s, and 1 KMH = 1000
                ' / 1097.28 ≈ 0.911 ft/s.
                Select Case s
                    Case "FEET/SEC", "FPS", "FT/SEC"                      'DEFAULT ENGLISH
                        Fact = 1
                    Case "MILES/HR", "MPH"           'CONVERT TO ENGLISH
                        Fact = 5280 / 3600
                    Case "METERS/SEC", "METRES/SEC", "MPS"
                        Fact = 1 / 0.3048
                    Case "KMETERS/HR", "KMH", "KMETRES/HR"
                        Fact = 1000 / (3600 * 0.3048)
                End Select
            'LENGTH RATIOS
            Case "XUS"
                ' A per-Celsius ratio is divided by 1.8 because a Celsius degree spans 1.8
                ' Fahrenheit degrees; the length units cancel.
                Select Case s
                    Case "IN/IN-F"                      'DEFAULT ENGLISH
                        Fact = 1
                    Case "CM/CM-C", "MM/MM-C"           'CONVERT TO ENGLISH
                        Fact = 1 / 1.8
                End Select
            'ENERGY
            Case "ENERGY"
                ' Base unit is BTU. 1 KWH = 3.413 × 1000 = 3413 BTU, and 1 MJOULES ≈ 947.8 BTU.
                ' Unlike VOLUS, THERMS here never uses HV.
                Select Case s
                    Case "BTU"
                        Fact = 1
                    Case "MBTU"
                        Fact = 1000
                    Case "MMBTU"
                        Fact = 1000000
                    Case "HP-HOURS"
                        Fact = 2547
                    Case "JOULES"
                        Fact = 1 / BTU_J
                    Case "KJOULES"
                        Fact = 1000 / BTU_J
                    Case "MJOULES"
                        Fact = 1000000 / BTU_J
                    Case "THERMS"
                        Fact = 100000
                    Case "WATT-HOURS"
                        Fact = 3.413
                    Case "KWATT-HOURS", "KWH"
                        Fact = 3.413 * 1000
                    Case "MWATT-HOURS", "MWH"
                        Fact = 3.413 * 1000 * 1000
                End Select
            'WEIGHT
            Case "WTUS"
                ' Base unit is pound-force. 1 NEWTONS = 1 / 4.448222 ≈ 0.2248 lbf, and 1 KNEWTONS
                ' ≈ 224.8 lbf.
                Select Case s
                    'UNITS LB
                    Case "LBF", "LB - POUNDS" '<<---------------- ADDED 7-9-98
                        Fact = 1
                    Case "KILOGRAMS"
                        Fact = 2.2046
                    Case "KNEWTONS"
                        Fact = 1000 / 4.448222
                    Case "NEWTONS"
                        Fact = 1 / 4.448222
                    Case "TONS"         '2000 LBS
                        Fact = 2000
                    Case "TONS - METRIC", "TONNES"
                        Fact = 2204.6
                End Select
            Case "WT/LUS"
                ' Base unit is KIP/IN. LBF/FT divides by 12 for inches and by 1000 for kips, so
                ' 12000 lbf/ft becomes 1 kip/in.
                Select Case s
                    Case "KIP/IN"
                        Fact = 1
                    Case "LBF/FT"
                        Fact = 1 / 12 / 1000
                    Case "KIP/FT"
                        Fact = 1 / 12
                    Case "KNEWTON/M", "KN/M"
                        Fact = 1 / 175.13
                    Case "NEWTON/M", "N/M"
                        Fact = 1 / 175130
                    Case "KGF/M"
                        Fact = 2.2046 * IN_M / 1000
                End Select
            'WEIGHT PER CC D
            Case "DENSITY"
                ' Base unit is lbm per cubic foot. 1 GM/CC = 1 / 0.01601846 ≈ 62.43, and 1 KGM/M3
                ' ≈ 0.06243.
                Select Case s
                    Case "GM/CC"    ' METRIC
                        Fact = 1 / 0.01601846
                    Case "LBM/CF"    'DEFAULT ENGLISH
                        Fact = 1
                    Case "KGM/M3"
                        Fact = 1 / 16.01846
                End Select


            'WEIGHT PER CC D
            Case "DENSITY_WT"
                ' Same scale as DENSITY, applied to force per volume. N/M3 also divides by 9.80665
                ' to turn newtons into kilogram-force first.
                Select Case s
                    Case "GMF/CC"    ' METRIC
                        Fact = 1 / 0.01601846
                    Case "LBF/CF"    'DEFAULT ENGLISH
                        Fact = 1
                    Case "KGF/M3"
                        Fact = 1 / 16.01846
                    Case "N/M3"
                        Fact = 1 / (16.01846 * 9.80665)
                End Select


            'AREAS
            'BASE UNIT = SQ INCHES
            Case "AUS"
                ' Base unit is square inches: 1 METERS SQ = 1550 sq in and 1 CM SQ = 0.155.
                Select Case s
                    Case "CM SQ"
                        Fact = 0.155
                    Case "FEET SQ"
                        Fact = 144
                    Case "INCHES SQ"
                        Fact = 1
                    Case "METERS SQ", "METRES SQ"
                        Fact = 1550
                    Case "MM SQ"
                        Fact = 0.00155
                End Select
            Case "AUS_LG"
                ' Base unit here is square feet instead. Metric areas go through 30.48 cm per
                ' foot, squared to 929.0304 sq cm: 1 METERS SQ = 10000 / 929.0304 ≈ 10.764 sq ft,
                ' and 1 HECTARES ≈ 107639 sq ft.
                Select Case s
                    Case "ACRES"                'CONVERT TO FEET SQ
                        Fact = 43560
                    Case "CM SQ"                'CONVERT TO ENGLISH
                        Fact = 1 / 30.48 ^ 2
                    Case "FEET SQ"              'DEFAULT ENGLISH
                        Fact = 1
                    Case "HECTARES"             'CONVERT TO ENGLISH
                        Fact = 100000000 / 30.48 ^ 2
                    Case "INCHES SQ"            'CONVERT TO FT/SQ
                        Fact = 1 / 144
                    Case "KM SQ"                'CONVERT TO ENGLISH
                        Fact = 10000000000.0 / 30.48 ^ 2
                    Case "METERS SQ", "METRES SQ"
                        Fact = 10000 / 30.48 ^ 2
                    Case "MILES SQ"
                        Fact = 5280 * 5280  ' SQ FT/MILE
                    Case "MM SQ"                'CONVERT TO ENGLISH
                        Fact = 1 / 100 / 30.48 ^ 2
                End Select

            'POWER
            Case "POWER"
                ' Base unit is horsepower. A value in kW times 1.341 gives HP, so 75 kW ≈ 100.6
                ' HP.
                Select Case s
                    Case "HP"
                        Fact = 1
                    Case "KW"
                        Fact = 1.341
                End Select
            'TIME
            Case "TIMESUS"
                ' Base unit is seconds. The single letter M means minutes here but meters under
                ' LUS, because DTYPE picks the table before the label is read.
                Select Case s
                    'UNITS SEC
                    Case "SECONDS", "S", "SEC"
                        Fact = 1
                    Case "MINUTES", "M", "MIN"
                        Fact = 60
                    Case "HOURS", "H", "HR"
                        Fact = 3600
                    Case "DAYS", "D", "DY"
                        Fact = 86400
                End Select
            Case "TIMEUS"
                ' Base unit is days, with singular labels only. MONTH and YEAR use fixed averages,
                ' so 6 months = 182.63 days.
                Select Case s                    'BASE UNIT DAYS
                    Case "SECOND"
                        Fact = 1 / 86400
                    Case "MINUTE"
                        Fact = 1 / 1440
                    Case "HOUR"
                        Fact = 1 / 24
                    Case "DAY"
                        Fact = 1
                    Case "MONTH"
                        Fact = 30.438
                    Case "YEAR"
                        Fact = 365.256
                End Select


            'FUEL
            Case "FUEL"
                ' Fuel use per horsepower is the base. A per-kW rate is divided by 1.341 HP per
                ' kW.
                Select Case s
                    Case "CFH/HP", "KW/HP", "MCFH/HP", "GPH/HP"
                        Fact = 1
                    Case "CFH/KW", "KW/KW", "MCFH/KW", "GPH/KW"
                        Fact = 1 / 1.341
                End Select
            'PERMEABILITY
            Case "PERMUS"
                Select Case s
                    Case "FT3-MIL/FT2-DAY-ATM", "FT^3-MIL/FT^2-DAY-ATM"         'ENGLISH UNITS
                        Fact = 1
                    Case "CM3-MIL/100IN2-DAY-ATM", "CM^3-MIL/100IN^2-DAY-ATM"   'CONVERTED TO ENGLISH
                        ' 0.03531 / 1000 turns cubic centimeters into cubic feet. Then 144 / 100
                        ' rescales the per-100-square-inch area to per square foot.
                        Fact = 0.03531 / 1000 * 144 / 100
                    Case "CM3-CM/CM2-S-BAR", "CM^3-CM/CM^2-S-BAR"
                        Fact = 1131156
                End Select
            'THERMAL CONDUCTIVITY 9-17-98
            Case "THERM_COND"
                Select Case s
                    Case "BTU/HR-FT-F"
                        Fact = 1
                End Select
            'MOMENT
            Case "MOMENT"
                ' Base unit is FT-LBF. 1 N-M = 1 / (0.3048 × 4.448222) ≈ 0.7376 ft-lbf, and KN-M
                ' is 1000 times that.
                Select Case s
                    Case "FT-LBF"
                        Fact = 1
                    Case "IN-LBF"
                        Fact = 1 / 12
                    Case "FT-KIP"
                        Fact = 1000
                    Case "IN-KIP"
                        Fact = 1000 / 12
                    Case "KN-M"
                        Fact = 1000 / (0.3048 * 4.448222)
                    Case "N-M"
                        Fact = 1 / (0.3048 * 4.448222)
                End Select
            'ENTHALPY
            Case "ENTHALPY"
                ' Base unit is J/KG, and 1 BTU/LBM = 2326 J/kg. ENTHALPY_US below uses the same
                ' 2326 in reverse, with BTU/LBM as base.
                Select Case s
                    Case "J/KG"
                        Fact = 1
                    Case "KJ/KG"
                        Fact = 1000
                    Case "BTU/LBM"
                        Fact = 2326
                End Select
            'ENTROPY
            Case "ENTROPY"
                ' Base unit is J/KG-K, and 1 BTU/LBM-F = 4186.8 J/kg-K.
                Select Case s
                    Case "J/KG-K"
                        Fact = 1
                    Case "KJ/KG-K"
                        Fact = 1000
                    Case "BTU/LBM-F"
                        Fact = 4186.8
                End Select
            Case "ENTHALPY_US"
                Select Case s
                    Case "BTU/LBM"
                        Fact = 1
                    Case "J/KG"
                        Fact = 1 / 2326
                    Case "KJ/KG"
                        Fact = 1000 / 2326
                End Select

            'ENERGY_RATE
            Case "ENERGY_RATE"

                ' Base unit is BTU/HR. It uses the same 3413 BTU per kWh as ENERGY.
                Select Case s
                    Case "BTU/HR"
                        Fact = 1
                    Case "KW"
                        Fact = 3.413 * 1000
                End Select

            'ELECTRICAL
            'CURRENT I
            Case "IUS"
                Select Case s
                    Case "AMPERES"
                        Fact = 1
                    Case "MILLIAMPS"
                        Fact = 1000
                End Select
            'RESISTANCE R
            Case "RESIST"
                ' Base unit is OHM-CM. 1 OHM-FT = 30.48 ohm-cm because a foot is 30.48 cm.
                Select Case s
                    Case "OHM-CM"
                        Fact = 1
                    Case "OHM-M"
                        Fact = 100
                    Case "OHM-FT"
                        Fact = 30.48
                    Case "OHM-IN"
                        Fact = 2.54
                End Select

            'JOULE _THOMPSON  1-10-2002
            Case "JT"
                Select Case s
                    Case "R/PSI"
                        ' Works out to 1.8 × 6.894757 / 1000 ≈ 0.01241. The constants are Decimal,
                        ' and the product is stored in the Double Fact.
                        Fact = FNCT_CALCFACT.RANK_TO_KEL * FNCT_CALCFACT.PSIA_TO_KPA / 1000
                    Case "K/MPA"
                        Fact = 1
                End Select

        End Select


        ' Exactly one value is returned for every DTYPE and label; groups that matched nothing
        ' leave it at 1.
        Calc_Fact = Fact

    End Function
    'THIS FUNCTION WILL CONVERT A TEMPERATURE FROM
    '   FROM_UNIT TO TO_UNIT (F, C, K OR R)
    '
    Public Function Calc_T(ByRef FROM_UNIT As String, ByRef TO_UNIT As String, ByRef T As Double) As Double

        ' Only the first letter of each unit name is read, upper-cased, so "Kelvin", "k" and "K"
        ' all match. If either letter is not F, C, K or R, T comes back unchanged. Example: 212 F
        ' to C gives (212 - 32) / 1.8 = 100, and 100 C to R gives 100 × 1.8 + 32 + 459.67 =
        ' 671.67.
        Dim New_T As Double
        '           Convert the temp from what it is to the requested unit

        New_T = T

        Select Case UCase(Left(FROM_UNIT, 1))
            Case "F"
                Select Case UCase(Left(TO_UNIT, 1))
                    Case "C"
                        New_T = (T - 32) / 1.8
                    Case "F"
                        New_T = T
                    Case "K"
                        New_T = ((T - 32) / 1.8) + 273.15
                    Case "R"
                        New_T = T + BASE_T
                End Select
            Case "C"
                Select Case UCase(Left(TO_UNIT, 1))
                    Case "C"
                        New_T = T
                    Case "F"
                        New_T = (T * 1.8) + 32
                    Case "K"
                        New_T = T + 273.15
                    Case "R"
                        New_T = (T * 1.8) + 32 + BASE_T
                End Select
            Case "K"
                Select Case UCase(Left(TO_UNIT, 1))
                    Case "C"
                        New_T = T - 273.15
                    Case "F"
                        New_T = ((T - 273.15) * 1.8) + 32
                    Case "K"
                        New_T = T
                    Case "R"
                        ' Kelvin and Rankine both start at absolute zero, so only the 1.8 scale
                        ' applies: 300 K = 540 R.
                        New_T = T * 1.8
                End Select
            Case "R"
                Select Case UCase(Left(TO_UNIT, 1))
                    Case "C"
                        ' Rankine to Celsius first drops BASE_T to reach Fahrenheit: 671.67 R
                        ' gives 212 F, then 100 C.
                        New_T = (((T - BASE_T) - 32) / 1.8)
                    Case "F"
                        New_T = (T - BASE_T)
                    Case "K"
                        New_T = T / 1.8
                    Case "R"
                        New_T = T

                End Select
        End Select
        Calc_T = New_T

    End Function

    '------------------------------------------
    '          MODULE LEVEL SUPPORT ROUTINES
    '------------------------------------------
    Public Function Set_Pus_Gage(ByRef PUS_ABS As String) As String 'ADDED 7-09-98
        ' Strips the absolute-pressure marker to give the plain label. The search runs on an
        ' upper-cased copy, so "(Abs)" and "(ABS)" both match, but the cut is taken from the
        ' original text. Example: "KPA (Abs)" finds the marker at 5 and keeps Left 3 = "KPA",
        ' dropping the space as well. A label without the marker comes back as given.
        Dim X As String
        Dim Y As String
        Dim i As Short
        X = PUS_ABS
        Y = UCase(PUS_ABS)
        i = InStr(1, Y, "(ABS)")
        If (i) Then X = Left(PUS_ABS, i - 2)
        Set_Pus_Gage = X
    End Function
    ''' <summary>
    ''' Returns 1 when the label carries "(ABS)" in any letter case, else 0, as a Short flag rather
    ''' than a Boolean.
    ''' </summary>
    Public Function Pus_Is_Abs(ByRef PUS_ABS As String) As Short 'ADDED 7-9-98
        Dim Y As String
        Dim i As Short
        Dim Gage_Is_Ver As Short
        Gage_Is_Ver = 0
        Y = UCase(PUS_ABS)
        i = InStr(1, Y, "(ABS)")
        If (i) Then
            'THE UNITS ARE ABSOLUTE
            Gage_Is_Ver = 1
        End If
        Pus_Is_Abs = Gage_Is_Ver
    End Function
    ''' <summary>
    ''' Adds " (Abs)" when the text "(Abs)" is not found. "KPA" becomes "KPA (Abs)", which
    ''' Set_Pus_Gage strips back and Calc_Fact, after upper-casing, matches as "KPA (ABS)".
    ''' </summary>
    Public Function Set_Pus_Abs(ByRef PUS As String) As String 'ADDED 7-09-98
        Dim Y As String
        Y = MakeStr(PUS)
        If (InStr(1, Y, "(Abs)") = 0) Then Y = Y & " (Abs)"
        Set_Pus_Abs = Y
    End Function
    ''' <summary>
    ''' Maps an area label to the length label shown for pipe sizes, e.g. "MM SQ" to "Millimeters".
    ''' AUS is compared as given, not upper-cased, and any other label, including "ACRES", falls
    ''' back to "Inches".
    ''' </summary>
    Public Function Get_DUS_AUS(ByRef AUS As String) As String '6.3.09

        Dim DUS As String

        '   FOR PIPE  CONVERT FROM AUS TO DUS UNITS DISPLAY SYSTEM
        '
        '   CREATE THE DISPLAY UNITS STRING
        '   INIT THE DISPLAY STRING

        Select Case AUS
            Case "CM SQ"                   'set the index label for AUS = [CM SQ]
                DUS = "cm"
            Case "FEET SQ"
                DUS = "Feet"
            Case "INCHES SQ"
                DUS = "Inches"
            Case "METERS SQ"
                DUS = "Meters"
            Case "METRES SQ"
                DUS = "Metres"
            Case "MM SQ"
                DUS = "Millimeters"
            Case Else
                DUS = "Inches"
        End Select


        Return DUS

    End Function
End Module
