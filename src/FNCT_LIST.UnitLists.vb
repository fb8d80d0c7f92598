Partial Module FNCT_LIST

#Region "************* BUILD ALL LISTS *************"

#Region "**********  BUILD UNIT TYPE LIST  *********"

	''' <summary>
	''' Fills the given combo box with the unit names for one physical quantity, chosen by a
	''' list-type code. When CLEAR_FLAG is nonzero, the existing items are removed first. When it is
	''' zero, the new units go after whatever the box already holds, so two calls can build one
	''' combined list. Most cases add LISTITEM objects that pair the unit text with a group number
	''' shared by every unit of that quantity. Other cases add bare strings that carry no group
	''' number. A code that matches no case adds nothing, leaving the box empty or unchanged
	''' depending on the flag.
	''' </summary>
	Public Sub Make_List_Units(ByRef LST As ComboBox,
							   ByRef LIST_TYPE As String,
							   ByRef CLEAR_FLAG As Short)

		'THIS ROUTINE IS USED TO DISPLAY UNITS OF MEASURE.
		Dim INFO_UNTIS As String = ""   'HLPS SHOW ITEMS 


		'CLEAR THE LIST
		If CLEAR_FLAG Then LST.Items.Clear()

		' UCase makes the match ignore case, so "pus", "Pus" and "PUS" all pick the pressure list.
		' LIST_TYPE and CLEAR_FLAG are passed ByRef but are never changed here.
		Select Case UCase(LIST_TYPE)
            'FORMAT UNIT NAME USING LISTBOX.ADD COMMAND -> ADD(LISTITEM(<TOPICPOPNAME>, <TOPICPOPID>))
            'FORMAT IS NAME (TEXT) AND ID (NUMBER) WHERE THE NUMBER IS THE GROUP NUMBER OF THE
            'UNIT TYPE (1900, 1800, 1700, ETC).  THE RESULTING ENTRY DOES NOT GET
            'DISPLAYED BUT IS RETURNED WHEN THE UNIT IS SELECTED AT THE DRLST_ITEM_SELECTED

            Case "AUS"
                '****************  AREA UNITS  ***************
                With LST
                    ' Group 900 is shared with the large-area list below, so the selection handler
                    ' gets the same number whether the area unit came from AUS or AUS_LG.
                    .Items.Add(New LISTITEM("cm sq", 900))
                    .Items.Add(New LISTITEM("Feet sq", 900))
                    .Items.Add(New LISTITEM("Inches sq", 900))
                    .Items.Add(New LISTITEM("Metres sq", 900))
                    .Items.Add(New LISTITEM("mm sq", 900))
                End With

            ' This is a separate code from AUS, but its entries still use group 900. Calling AUS
            ' with the clear flag set and then AUS_LG with it zero gives nine area units, all in
            ' group 900.
            Case "AUS_LG"
                '********** LARGE AREA UNITS  ************
                With LST
                    .Items.Add(New LISTITEM("Acres", 900))
                    .Items.Add(New LISTITEM("Hectares", 900))
                    .Items.Add(New LISTITEM("km sq", 900))
                    .Items.Add(New LISTITEM("Miles sq", 900))
                End With

            ' Mass-density units use group 1000 and the force-per-volume units of DENSITY_WT use
            ' 1300, so gm/cc and gmf/cc return different group numbers.
            Case "DENSITY"
                '********************  DENSITY UNITS   ******************
                With LST
                    .Items.Add(New LISTITEM("gm/cc", 1000))
                    .Items.Add(New LISTITEM("kgm/m3", 1000))
                    .Items.Add(New LISTITEM("Lbm/cf", 1000))
                End With

            ' This list has four entries against three in DENSITY; N/m3 has no mass-based
            ' counterpart there.
            Case "DENSITY_WT"
                '********************  DENSITY what (wt) UNITS   ******************
                With LST
                    .Items.Add(New LISTITEM("gmf/cc", 1300))
                    .Items.Add(New LISTITEM("kgf/m3", 1300))
                    .Items.Add(New LISTITEM("Lbf/cf", 1300))
                    .Items.Add(New LISTITEM("N/m3", 1300))
                End With

            ' Two codes share this one list. The entries are plain strings, not LISTITEM objects,
            ' so there is no group number for the selection handler to return.
            Case "RUS", "DUS"
                '********************  DIAMETER UNITS  ********************
                With LST
                    .Items.Add("Centimetres")
                    .Items.Add("Feet")
                    .Items.Add("Inches")
                    .Items.Add("Metres")
                    .Items.Add("Microns")
                    .Items.Add("mil")
                    .Items.Add("Millimetres")
                End With

            ' The same plain-string diameter list as RUS/DUS without Microns and mil, which leaves
            ' five entries and no group numbers.
            Case "DUS_LUT"
                '********************  LIMITED DIAMETER UNITS  ********************
                With LST
                    .Items.Add("Centimetres")
                    .Items.Add("Feet")
                    .Items.Add("Inches")
                    .Items.Add("Metres")
                    .Items.Add("Millimetres")
                End With

            ' Both rate units use group 1600, the same as ENERGY and ENERGY_VOL. The kW added here
            ' is group 1600, but the kW added by POWER is group 1800, so the number returned for
            ' the same text depends on which code built the list.
            Case "ENERGY_RATE"
                With LST
                    .Items.Add(New LISTITEM("Btu/hr", 1600))
                    .Items.Add(New LISTITEM("kW", 1600))
                End With

            ' Enthalpy and entropy both use group 2000, so the group number alone cannot tell a
            ' per-mass energy unit from a per-mass-per-degree unit.
            Case "ENTHALPY"
                '********************  ENTHALPY UNITS  ********************
                With LST
                    .Items.Add(New LISTITEM("Btu/Lbm", 2000))
                    .Items.Add(New LISTITEM("J/kg", 2000))
                    .Items.Add(New LISTITEM("kJ/kg", 2000))
                End With

            Case "ENTROPY"
                '********************  ENTROPY UNITS  ********************
                With LST
                    .Items.Add(New LISTITEM("Btu/Lbm-F", 2000))
                    .Items.Add(New LISTITEM("J/kg-K", 2000))
                    .Items.Add(New LISTITEM("kJ/kg-K", 2000))
                End With

            ' These are plain strings with no group number. "%", "Percent" and "Percent - %" are
            ' three separate entries, so a caller that matches the selected text must handle each
            ' spelling.
            Case "EUS"
                '********************  EFFICIENCY UNITS  ********************
                With LST
                    .Items.Add("Decimal")
                    .Items.Add("%")
                    .Items.Add("Percent")
                    .Items.Add("Percent - %")
                End With

            ' All eleven energy units are in group 1600, and they mix US and SI bases in one list.
            Case "ENERGY"
                 '****************  ENERGY UNITS ***************
                With LST
                    .Items.Add(New LISTITEM("Btu", 1600))
                    .Items.Add(New LISTITEM("Hp-hours", 1600))
                    .Items.Add(New LISTITEM("Joules", 1600))
                    .Items.Add(New LISTITEM("kJoules", 1600))
                    .Items.Add(New LISTITEM("kWh", 1600))
                    .Items.Add(New LISTITEM("MBtu", 1600))
                    .Items.Add(New LISTITEM("MJoules", 1600))
                    .Items.Add(New LISTITEM("MMBtu", 1600))
                    .Items.Add(New LISTITEM("MWh", 1600))
                    .Items.Add(New LISTITEM("Therms", 1600))
                    .Items.Add(New LISTITEM("Watt-hours", 1600))
                End With

            ' MMBtu and Therms are also in the ENERGY list with the same group 1600. Appending
            ' this list to that one without clearing puts each of them in the box twice.
            Case "ENERGY_VOL"
                '****************  ENERGY_VOL UNITS ***************
                With LST
                    .Items.Add(New LISTITEM("DecaTherms", 1600))
                    .Items.Add(New LISTITEM("MMBtu", 1600))
                    .Items.Add(New LISTITEM("Therms", 1600))
                End With


            ' These are plain strings for fuel use per unit of power output, so selecting one
            ' returns no group number.
            Case "FUEL"
                '****************  FUEL CONSUMPTION UNITS ***************
                With LST
                    .Items.Add("Cfh/hp")
                    .Items.Add("Cfh/kW")
                    .Items.Add("gph/hp")
                    .Items.Add("gph/kW")
                    .Items.Add("kWh/hp")
                    .Items.Add("kWh/kW")
                    .Items.Add("Mcfh/hp")
                    .Items.Add("Mcfh/kW")
                End With


            ' All nine energy-per-volume entries use group 200. This number is lower than any
            ' other group in this routine except the 100 used for lengths.
            Case "HVUS"
                With LST
                    .Items.Add(New LISTITEM("Btu/cf", 200))
                    .Items.Add(New LISTITEM("Btu/m3", 200))
                    .Items.Add(New LISTITEM("Joules/cf", 200))
                    .Items.Add(New LISTITEM("Joules/m3", 200))
                    .Items.Add(New LISTITEM("kJoules/cf", 200))
                    .Items.Add(New LISTITEM("kJoules/m3", 200))
                    .Items.Add(New LISTITEM("MBtu/cf", 200))
                    .Items.Add(New LISTITEM("MBtu/m3", 200))
                    .Items.Add(New LISTITEM("MJoules/m3", 200))
                End With

            ' The two entries give temperature change per pressure in SI and US units, both in
            ' group 1500.
            Case "JTUS"
                '***********************   COEFFICIENT OF JT  ************************
                With LST
                    .Items.Add(New LISTITEM("K/MPa", 1500))
                    .Items.Add(New LISTITEM("R/Psi", 1500))
                End With

            ' Length units use group 100. LUS_EX adds six more units to the same group, so calling
            ' LUS with clearing and then LUS_EX without clearing gives twelve length entries, all
            ' in group 100.
            Case "LUS"
                With LST
                    .Items.Add(New LISTITEM("Centimetres", 100))
                    .Items.Add(New LISTITEM("Feet", 100))
                    .Items.Add(New LISTITEM("Inches", 100))
                    .Items.Add(New LISTITEM("Kilometres", 100))
                    .Items.Add(New LISTITEM("Metres", 100))
                    .Items.Add(New LISTITEM("Miles", 100))
                End With

            ' Millimetres and Microns appear here rather than in LUS, so a caller that needs them
            ' must add this list.
            Case "LUS_EX"
                With LST
                    .Items.Add(New LISTITEM("Chains", 100))
                    .Items.Add(New LISTITEM("Links", 100))
                    .Items.Add(New LISTITEM("Microns", 100))
                    .Items.Add(New LISTITEM("Millimetres", 100))
                    .Items.Add(New LISTITEM("Nautical Miles", 100))
                    .Items.Add(New LISTITEM("Rods", 100))
                End With

            ' These are eighteen pressure units in group 300. None is marked "(Abs)", and that
            ' marking is what sets the PUS_ABS entries apart.
            Case "PUS"
                With LST
                    .Items.Add(New LISTITEM("Atmosphere", 300))
                    .Items.Add(New LISTITEM("Bar", 300))
                    .Items.Add(New LISTITEM("Feet H2O", 300))
                    .Items.Add(New LISTITEM("GPa", 300))
                    .Items.Add(New LISTITEM("Inches H2O", 300))
                    .Items.Add(New LISTITEM("Inches Hg", 300))
                    .Items.Add(New LISTITEM("kg/cm2", 300))
                    .Items.Add(New LISTITEM("kg/m2", 300))
                    .Items.Add(New LISTITEM("kPa", 300))
                    .Items.Add(New LISTITEM("Ksi", 300))
                    .Items.Add(New LISTITEM("Millibar", 300))
                    .Items.Add(New LISTITEM("mm-H2O", 300))
                    .Items.Add(New LISTITEM("mm-Hg", 300))
                    .Items.Add(New LISTITEM("MPa", 300))
                    .Items.Add(New LISTITEM("Osi", 300))
                    .Items.Add(New LISTITEM("Pascals", 300))
                    .Items.Add(New LISTITEM("Psf", 300))
                    .Items.Add(New LISTITEM("Psi", 300))
                End With


            ' Absolute pressures keep group 300, the same as PUS. The group number therefore does
            ' not separate gauge from absolute readings; only the "(Abs)" text in the name does.
            Case "PUS_ABS"
                With LST
                    .Items.Add(New LISTITEM("Bar (Abs)", 300))
                    .Items.Add(New LISTITEM("kPa (Abs)", 300))
                    .Items.Add(New LISTITEM("mBar (Abs)", 300))
                    .Items.Add(New LISTITEM("MPa (Abs)", 300))
                    .Items.Add(New LISTITEM("Psi (Abs)", 300))
                End With

            ' Within this routine, group 1800 is used only by these two power units.
            Case "POWER"
                 '***************************  POWER UNITS ***********************
                With LST
                    .Items.Add(New LISTITEM("Hp", 1800))
                    .Items.Add(New LISTITEM("kW", 1800))
                End With


            ' Volumetric flow rates use group 400, separate from the 500 used by the VOLUS volume
            ' list.
            Case "QUS"
                '********************  CFM UNITS  ********************
                '***************************  VOLUME UNITS ***********************
                With LST
                    .Items.Add(New LISTITEM("Cfd", 400))
                    .Items.Add(New LISTITEM("Cfh", 400))
                    .Items.Add(New LISTITEM("Cfm", 400))
                    .Items.Add(New LISTITEM("Ccf/mo", 400))
                    .Items.Add(New LISTITEM("gpm", 400))
                    .Items.Add(New LISTITEM("Liters/min", 400))
                    ' Several rates appear in two spellings, such as m3d and m3/d, Mm3d and Mm3/d,
                    ' and MMm3d and MMm3/d. Each spelling is its own entry in group 400.
                    .Items.Add(New LISTITEM("m3d", 400))
                    .Items.Add(New LISTITEM("m3/d", 400))
                    .Items.Add(New LISTITEM("m3h", 400))
                    .Items.Add(New LISTITEM("m3/hr", 400))
                    .Items.Add(New LISTITEM("Mcf/mo", 400))
                    .Items.Add(New LISTITEM("Mcfd", 400))
                    .Items.Add(New LISTITEM("Mcfh", 400))
                    .Items.Add(New LISTITEM("Mm3d", 400))
                    .Items.Add(New LISTITEM("Mm3/d", 400))
                    .Items.Add(New LISTITEM("Mm3h", 400))
                    .Items.Add(New LISTITEM("MMcfd", 400))
                    .Items.Add(New LISTITEM("MMcfh", 400))
                    .Items.Add(New LISTITEM("MMm3d", 400))
                    .Items.Add(New LISTITEM("MMm3/d", 400))
                End With

            ' The four temperature scales all use group 700.
            Case "TUS"
                 '****************  TEMPERTURE UNITS ***************
                With LST
                    .Items.Add(New LISTITEM("Celsius", 700))
                    .Items.Add(New LISTITEM("Fahrenheit", 700))
                    .Items.Add(New LISTITEM("Kelvin", 700))
                    .Items.Add(New LISTITEM("Rankine", 700))
                End With

            ' TIMESUS adds plural names and TIMEUS adds singular names, both in group 1400. Only
            ' TIMEUS goes as far as Month and Year.
            Case "TIMESUS"
                '/****************  TIMES UNITS ***************
                With LST
                    .Items.Add(New LISTITEM("Seconds", 1400))
                    .Items.Add(New LISTITEM("Minutes", 1400))
                    .Items.Add(New LISTITEM("Hours", 1400))
                    .Items.Add(New LISTITEM("Days", 1400))
                End With

            Case "TIMEUS"
                '/****************  TIME UNITS ***************
                With LST
                    .Items.Add(New LISTITEM("Second", 1400))
                    .Items.Add(New LISTITEM("Minute", 1400))
                    .Items.Add(New LISTITEM("Hour", 1400))
                    .Items.Add(New LISTITEM("Day", 1400))
                    .Items.Add(New LISTITEM("Month", 1400))
                    .Items.Add(New LISTITEM("Year", 1400))
                End With

            ' Two codes share this five-entry viscosity list, and all of its entries are in group
            ' 600.
            Case "VUS", "MUUS"
                 '****************  VISCOSITY UNITS ***************
                With LST
                    .Items.Add(New LISTITEM("Centipoise", 600))
                    .Items.Add(New LISTITEM("Lbf-sec/ft2", 600))
                    .Items.Add(New LISTITEM("Lbm/ft-sec", 600))
                    .Items.Add(New LISTITEM("Micropoise", 600))
                    .Items.Add(New LISTITEM("Pascal-sec", 600))
                End With

            ' The velocity units use group 800 and mix per-second and per-hour bases.
            Case "VELUS"
                 '****************  VELOCITY UNITS ***************
                With LST
                    .Items.Add(New LISTITEM("Feet/sec", 800))
                    .Items.Add(New LISTITEM("kMetres/hr", 800))
                    .Items.Add(New LISTITEM("Metres/sec", 800))
                    .Items.Add(New LISTITEM("Miles/hr", 800))
                End With

            ' Stored volumes use group 500. The names mirror the bases of the QUS rate units (Cf,
            ' Mcf, m3, Mm3 and so on) but without the time part.
            Case "VOLUS"
                 '****************  VOLUME UNITS ***************
                With LST
                    .Items.Add(New LISTITEM("Cf", 500))
                    .Items.Add(New LISTITEM("Ccf", 500))
                    .Items.Add(New LISTITEM("Gallons", 500))
                    .Items.Add(New LISTITEM("Liters", 500))
                    .Items.Add(New LISTITEM("m3", 500))
                    .Items.Add(New LISTITEM("Mcf", 500))
                    .Items.Add(New LISTITEM("Mm3", 500))
                    .Items.Add(New LISTITEM("MMcf", 500))
                    .Items.Add(New LISTITEM("MMm3", 500))
                End With


            ' Mass units and force units share group 1100 in one list, for example Kilograms
            ' beside Newtons and Lbf. The group number therefore does not tell mass from force.
            Case "WTUS"
                '****************  WEIGHT UNITS - WHAT    ***************
                With LST
                    .Items.Add(New LISTITEM("Kilograms", 1100))
                    .Items.Add(New LISTITEM("kNewtons", 1100))
                    .Items.Add(New LISTITEM("Lb - Pounds", 1100))
                    .Items.Add(New LISTITEM("Lbf", 1100))
                    .Items.Add(New LISTITEM("Newtons", 1100))
                    .Items.Add(New LISTITEM("Tons", 1100))
                    .Items.Add(New LISTITEM("Tons - Metric", 1100))
                    .Items.Add(New LISTITEM("Tonnes", 1100))
                End With


            ' The force-per-length units use group 1200, with both kip and newton forms.
            Case "WT/LUS"
                '****************  WEIGHT per LINEAR UNITS   ***************
                With LST
                    .Items.Add(New LISTITEM("Kip/ft", 1200))
                    .Items.Add(New LISTITEM("Kip/in", 1200))
                    .Items.Add(New LISTITEM("kgf/m", 1200))
                    .Items.Add(New LISTITEM("kN/m", 1200))
                    .Items.Add(New LISTITEM("Lbf/ft", 1200))
                    .Items.Add(New LISTITEM("N/m", 1200))
                End With

            ' The only entries are the plain strings Feet and Metres, with no group number.
            Case "ZUS"
                With LST
                    .Items.Add("Feet")
                    .Items.Add("Metres")
                End With

            ' These three plain-string entries are compound units, so selecting one returns no
            ' group number.
            Case "PERMUS"

                With LST
                    .Items.Add("Cm3-cm/cm2-s-bar")
                    .Items.Add("Cm3-mil/100in2-day-atm")
                    .Items.Add("Ft3-mil/ft2-day-atm")
                End With

            ' The three length-per-length-per-degree units use group 1700.
            Case "XUS"

                '****************  COEFFICIENT OF THERMAL EXPANSION ***************
                With LST
                    .Items.Add(New LISTITEM("cm/cm-C", 1700))
                    .Items.Add(New LISTITEM("In/in-F", 1700))
                    .Items.Add(New LISTITEM("mm/mm-C", 1700))
                End With

            ' These plain-string entries are for page measurements and carry no group number.
            Case "PRINTUS"
                '*********  PRINTER/PLOTTER DISPLAY INCHES, mm, CM  ******
                With LST
                    .Items.Add("Centimetrse")
                    .Items.Add("Inches")
                    .Items.Add("Millimetres")
                End With

            ' A single plain-string entry, so the box offers only Btu/hr-ft-F.
            Case "THERM_COND"
                '*********  THERMAL CONDUCTIVITY UNITS  ******
                With LST
                    .Items.Add("Btu/hr-ft-F")

                End With

            ' The six moment units mix US and SI forms under group 1900. Within this routine, that
            ' number is used only here.
            Case "MOMENT"
                With LST
                    .Items.Add(New LISTITEM("Ft-Lbf", 1900))
                    .Items.Add(New LISTITEM("In-Lbf", 1900))
                    .Items.Add(New LISTITEM("Ft-kip", 1900))
                    .Items.Add(New LISTITEM("In-kip", 1900))
                    .Items.Add(New LISTITEM("kN-m", 1900))
                    .Items.Add(New LISTITEM("N-m", 1900))
                End With

            ' Two plain-string currency names with no group number.
            Case "$US"
                '*********  LIST OF $ (DOLLAR) UNITS ******
                With LST
                    .Items.Add("Dollars")
                    .Items.Add("Pounds")
                End With

            ' Two plain-string current units with no group number.
            Case "IUS"
                '*********  LIST OF CURRENT UNITS ******
                With LST
                    .Items.Add("Amperes")
                    .Items.Add("Milliamps")
                End With

            ' Charge per mass in SI and US bases, added as plain strings.
            Case "ICAP"
                '*********  LIST OF CURRENT CAPACITY UNITS ******
                With LST
                    .Items.Add("A-h/kg")
                    .Items.Add("A-h/lb")
                End With

            ' Mass per current-year in SI and US bases, added as plain strings.
            Case "DISRT"
                '*********  LIST OF DISCHARGE UNITS ******
                With LST
                    .Items.Add("kg/A-yr")
                    .Items.Add("lb/A-yr")
                End With

            ' Four plain-string resistivity units that differ only in their length base.
            Case "RESIST"
                '*********  LIST OF RESISTIVITY UNITS ******
                With LST
                    .Items.Add("ohm-cm")
                    .Items.Add("ohm-ft")
                    .Items.Add("ohm-in")
                    .Items.Add("ohm-m")
                End With

            ' A two-entry subset of WTUS in the same group 1100. Its pound entry reads "Lb -
            ' Pound", while WTUS uses "Lb - Pounds", so any text comparison must allow for both.
            Case "WTUS_LUT"
                '****************  WEIGHT UNITS - WHAT    ***************
                With LST
                    .Items.Add(New LISTITEM("Kilograms", 1100))
                    .Items.Add(New LISTITEM("Lb - Pound", 1100))
                End With


            ' An unrecognised code adds nothing and raises no error. If CLEAR_FLAG was nonzero,
            ' the box is left empty.
            Case Else

        End Select


    End Sub

#End Region


#End Region


End Module
