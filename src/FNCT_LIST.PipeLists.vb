Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Module FNCT_LIST

    ''' <summary>
    ''' Fills one ComboBox with a fixed set of choices, chosen by a list key that is matched without
    ''' regard to case. Most keys add LISTITEM objects, each built from a label and a whole-number
    ''' code. The factor and size lists instead add plain strings that start with the number,
    ''' sometimes followed by a note. The only state touched is the Items collection of the control
    ''' that is passed in. Each call fills one control and keeps no memory between calls, so filling
    ''' two controls with the same key takes two calls.
    ''' </summary>
    Sub Make_List_Pipe(ByRef LST As ComboBox,
                          ByRef LIST_TYPE As String,
                     Optional ByRef CLEAR_FLAG As Int16 = 1)

        Dim Q As String = ""

        ' Int16 converts to Boolean here, so any nonzero value (the default 1) empties the list
        ' first. Passing 0 appends to what is already there, so calling twice with 0 and the same
        ' key shows every entry twice.
        If CLEAR_FLAG Then
            LST.Items.Clear()
        End If

        ' UCase makes "ls", "Ls" and "LS" pick the same list. Some keys contain spaces ("PIPE SPEC
        ' DOT"), so the space must be passed exactly. There is no Case Else, so an unknown key
        ' adds nothing: the list is left empty if it was cleared, or unchanged if it was not.
        Select Case UCase(LIST_TYPE)

            ' Line styles are listed by label, not by code, so a list position is not the code.
            ' For example, Solid is at index 5 but carries code 1. Callers should read the item's
            ' code rather than SelectedIndex.
            Case "LS"

                With LST
                    .Items.Add(New LISTITEM("Invisible", 6))
                    .Items.Add(New LISTITEM("Dashed", 2))
                    .Items.Add(New LISTITEM("Dash-Dot", 4))
                    .Items.Add(New LISTITEM("Dash-Dot-Dot", 5))
                    .Items.Add(New LISTITEM("Dotted", 3))
                    .Items.Add(New LISTITEM("Solid", 1))
                End With

            ' Codes run 0 to 5 with no gaps, but the labels are in alphabetical order. Pipe, with
            ' code 0, sits at index 2.
            Case "HYD_TYPE"
                With LST
                    .Items.Add(New LISTITEM("Compressor", 2))
                    .Items.Add(New LISTITEM("Fitting", 5))
                    .Items.Add(New LISTITEM("Pipe", 0))
                    .Items.Add(New LISTITEM("Regulator", 1))
                    .Items.Add(New LISTITEM("Valve", 3))
                    .Items.Add(New LISTITEM("Well", 4))
                End With

            ' Codes 1 to 14 are used except 4, and Other takes 99 so it stays apart from the
            ' numbered materials. Entries are grouped by material family, so codes are not in
            ' ascending order (CSST, code 14, is second).
            Case "MTRL"
                With LST
                    .Items.Add(New LISTITEM("Copper", 1))
                    .Items.Add(New LISTITEM("CSST - TracPipe", 14))
                    .Items.Add(New LISTITEM("Iron - Cast", 2))
                    .Items.Add(New LISTITEM("Iron - Wrought", 3))
                    .Items.Add(New LISTITEM("Plastic - HDPE", 5))
                    .Items.Add(New LISTITEM("Plastic - MDPE", 6))
                    .Items.Add(New LISTITEM("Plastic - PA-11", 7))
                    .Items.Add(New LISTITEM("Plastic - PE", 11))
                    .Items.Add(New LISTITEM("Plastic - PE80", 12))
                    .Items.Add(New LISTITEM("Plastic - PE100", 13))
                    .Items.Add(New LISTITEM("Plastic - PVC", 8))
                    .Items.Add(New LISTITEM("Steel - Carbon", 9))
                    .Items.Add(New LISTITEM("Steel - Stainless", 10))
                    .Items.Add(New LISTITEM("Other", 99))
                End With

            ' Only this list uses negative codes, and three of them name sources rather than
            ' colours. The entry with code 0 is the one whose label asks for a colour to be
            ' picked.
            Case "PIPECOLOR"
                With LST

                    .Items.Add(New LISTITEM("Default", -1))
                    .Items.Add(New LISTITEM("Facility Table", -3))
                    .Items.Add(New LISTITEM("Pipe Table", -2))
                    .Items.Add(New LISTITEM("Click To Select Color...", 0))
                End With

            ' Ignore takes code 0 but is listed last, after Downstream (1) and Upstream (2).
            Case "PCONTROL"
                With LST
                    .Items.Add(New LISTITEM("Downstream", 1))
                    .Items.Add(New LISTITEM("Upstream", 2))
                    .Items.Add(New LISTITEM("Ignore", 0))
                End With

            ' From here on, several lists add plain strings, not LISTITEMs. The value is the text
            ' before the first space, and anything after " - " is a note. For example, "0.80 -
            ' LPG, Propane < 30psig" stands for 0.80. Steps are 0.10, from 0.10 to 1.00.
            Case "API_AF"
                With LST
                    .Items.Add("0.10")
                    .Items.Add("0.20")
                    .Items.Add("0.30")
                    .Items.Add("0.40")
                    .Items.Add("0.50 - Wet HC Gases")
                    .Items.Add("0.60")
                    .Items.Add("0.70")
                    .Items.Add("0.80 - LPG, Propane < 30psig")
                    .Items.Add("0.90")
                    .Items.Add("1.00 - Non Regulated Dry Gases")
                End With

            ' Holds the same ten steps as API_AF. The only difference is that 0.80 carries no note
            ' here.
            Case "PPI_AF"
                With LST
                    .Items.Add("0.10")
                    .Items.Add("0.20")
                    .Items.Add("0.30")
                    .Items.Add("0.40")
                    .Items.Add("0.50 - Wet HC Gases")
                    .Items.Add("0.60")
                    .Items.Add("0.70")
                    .Items.Add("0.80")
                    .Items.Add("0.90")
                    .Items.Add("1.00 - Non Regulated Dry Gases")
                End With

            ' Factors fall from 1.25 to 0.78 as temperature rises, with 1.00 at 73F. Each Celsius
            ' figure is (F - 32) × 5/9. For example, (100 - 32) × 5/9 = 37.8, which matches the
            ' 0.78 entry. Unlabelled values sit between the labelled ones.
            Case "PPI_FT"
                With LST
                    .Items.Add("1.25 - 40F / 4.4C")
                    .Items.Add("1.20")
                    .Items.Add("1.17 - 50F / 10.0C")
                    .Items.Add("1.15")
                    .Items.Add("1.10 - 60F / 15.6C")
                    .Items.Add("1.05")
                    .Items.Add("1.00 - 73F / 22.8C")
                    .Items.Add("0.95")
                    .Items.Add("0.94 - 80F / 26.7C")
                    .Items.Add("0.90")
                    .Items.Add("0.86 - 90F / 32.2C")
                    .Items.Add("0.85")
                    .Items.Add("0.80")
                    .Items.Add("0.78 - 100F / 37.8C")
                End With

            ' DR values are in ascending order, from 7 to 32.5. Whole numbers and decimals are
            ' mixed, so a caller parsing them needs a decimal type, not an integer.
            Case "DR"
                With LST
                    .Items.Add("7")
                    .Items.Add("7.3")
                    .Items.Add("9")
                    .Items.Add("9.3")
                    .Items.Add("11")
                    .Items.Add("11.5")
                    .Items.Add("13.5")
                    .Items.Add("15.5")
                    .Items.Add("17")
                    .Items.Add("21")
                    .Items.Add("26")
                    .Items.Add("32.5")
                End With

            ' Three entries share the value 1.0 and differ only in their notes. So the number
            ' alone cannot tell them apart; the selected index or full text must be used for that.
            ' Below them, values fall by 0.1 down to 0.1.
            Case "API_FSF"
                With LST
                    .Items.Add("1.0 - Water Containing < 2% HCL")
                    .Items.Add("1.0 - Dry Gas Gathering")
                    .Items.Add("1.0 - Dry Gas Gathering - Canadian")
                    .Items.Add("0.9")
                    .Items.Add("0.8")
                    .Items.Add("0.7")
                    .Items.Add("0.6")
                    .Items.Add("0.5 - Multiphase, Wet Gas, HCL")
                    .Items.Add("0.4")
                    .Items.Add("0.3")
                    .Items.Add("0.2")
                    .Items.Add("0.1")
                End With

            ' These strings use a space, not " - ", between the factor and the note. The note
            ' gives the upper end of a temperature band. For example, "0.90 81 <= 90F / 32C"
            ' covers 81F to 90F. So the number is still the text before the first space, while
            ' splitting on " - " would find nothing. The first two entries both give 1.00.
            Case "API_TSF"
                With LST
                    .Items.Add("1.00 HDS Compensated")
                    .Items.Add("1.00 <= 80F / 27C")
                    .Items.Add("0.90 81 <= 90F / 32C")
                    .Items.Add("0.78 91 <= 100F / 38C")
                    .Items.Add("0.75 101 <= 110F / 43C")
                    .Items.Add("0.63 111 <= 120F / 49C")
                    .Items.Add("0.60 121 <= 130F / 54C")
                    .Items.Add("0.50 131 <= 140F / 60C")
                End With

            ' Values rise from 500 to 1600, and only two carry notes. Those notes give 1250 and
            ' 1600 at 73F, the same numbers that PIPE_GRADE_PLASTIC gives MDPE and HDPE. The entry
            ' 1250 - MDPE @ 73F must be read by its leading token, because the whole string is not
            ' numeric.
            Case "P_HDB_PSI"
                With LST
                    .Items.Add("500")
                    .Items.Add("600")
                    .Items.Add("630")
                    .Items.Add("700")
                    .Items.Add("800")
                    .Items.Add("900")
                    .Items.Add("1000")
                    .Items.Add("1100")
                    .Items.Add("1164")
                    .Items.Add("1200")
                    .Items.Add("1250 - MDPE @ 73F")
                    .Items.Add("1300")
                    .Items.Add("1400")
                    .Items.Add("1500")
                    .Items.Add("1600 - HDPE @ 73F")
                End With

            ' Temperatures rise in steps of 20 from 100 to 200. The list starts at 73, the
            ' temperature named in the P_HDB_PSI notes.
            Case "P_HDB_F"
                With LST
                    .Items.Add("73")
                    .Items.Add("100")
                    .Items.Add("120")
                    .Items.Add("140")
                    .Items.Add("160")
                    .Items.Add("180")
                    .Items.Add("200")
                End With

            ' Only two choices, with codes 0 and 1 in listed order. Here position and code agree.
            Case "B318_PTYPE"
                With LST
                    .Items.Add(New LISTITEM("Thermoplastic", 0))
                    .Items.Add(New LISTITEM("Thermosetting", 1))
                End With

            ' In the pipe specification lists, each code is a whole number (100, 80 or 60), not a
            ' fraction. An entry with 80 carries a value four fifths that of one with 100.
            Case "PIPE SPEC B318"
                With LST
                    .Items.Add(New LISTITEM("API 5L - Electric Flash Welded", 100))
                    .Items.Add(New LISTITEM("API 5L - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("API 5L - Furnace Butt Welded", 60))
                    .Items.Add(New LISTITEM("API 5L - Seamless", 100))
                    .Items.Add(New LISTITEM("API 5L - Submerged Arc Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53 - Furnace Butt Welded - Continuous Weld", 60))
                    .Items.Add(New LISTITEM("ASTM A53 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A106 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A134 - Electric Fusion Arc Welded", 80))
                    .Items.Add(New LISTITEM("ASTM A135 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A139 - Electric Fusion Arc Welded", 80))
                    .Items.Add(New LISTITEM("ASTM A211 - Spiral Welded Steel Pipe", 80))
                    .Items.Add(New LISTITEM("ASTM A333 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A333 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A381 - Double Submerged-Arc-Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A671 - EFW Class 12, 22, 32, 42, 52", 100))
                    .Items.Add(New LISTITEM("ASTM A671 - EFW Class 13, 23, 33, 43, 53", 80))
                    ' A671 and A672 entries are split by EFW class. Classes ending in 2 carry 100,
                    ' and classes ending in 3 carry 80.
                    .Items.Add(New LISTITEM("ASTM A672 - EFW Class 12, 22, 32, 42, 52", 100))
                    .Items.Add(New LISTITEM("ASTM A672 - EFW Class 13, 23, 33, 43, 53", 80))
                End With

            ' Adds A53M, A333A/A333M, A691 and two size-based Other rows. It has no A134, A135,
            ' A139 or A211 rows, and its A671 and A672 rows carry no class split.
            Case "PIPE SPEC DOT"
                With LST
                    .Items.Add(New LISTITEM("API 5L - Electric Flash Welded", 100))
                    .Items.Add(New LISTITEM("API 5L - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("API 5L - Furnace Butt Welded", 60))
                    .Items.Add(New LISTITEM("API 5L - Seamless", 100))
                    .Items.Add(New LISTITEM("API 5L - Submerged Arc Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53 - Furance Butt Welded", 60))
                    .Items.Add(New LISTITEM("ASTM A53 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A53M - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53M - Furance Butt Welded", 60))
                    .Items.Add(New LISTITEM("ASTM A53M - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A106 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A333A - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A333A - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A333M - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A333M - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A381 - Double Submerged Arc Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A671 - Electric Fusion Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A672 - Electric Fusion Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A691 - Electric Fusion Welded", 100))
                    ' The Other rows are chosen by size. Pipe of 4 inches (102 mm) or less carries
                    ' 60, and larger pipe carries 80.
                    .Items.Add(New LISTITEM("Other - Pipe 4 Inches (102 mm) Or Less", 60))
                    .Items.Add(New LISTITEM("Other - Pipe Over 4 Inches (102 mm)", 80))
                End With

            ' Holds the same specifications and codes, in the same order, as PIPE SPEC B318.
            Case "PIPE SPEC API1102"
                With LST
                    .Items.Add(New LISTITEM("API 5L - Electric Flash Welded", 100))
                    .Items.Add(New LISTITEM("API 5L - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("API 5L - Furnace Butt Welded", 60))
                    .Items.Add(New LISTITEM("API 5L - Seamless", 100))
                    .Items.Add(New LISTITEM("API 5L - Submerged Arc Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53 - Furance Butt Welded - Continuous Weld", 60))
                    .Items.Add(New LISTITEM("ASTM A53 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A106 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A134 - Electric Fusion Arc Welded", 80))
                    .Items.Add(New LISTITEM("ASTM A135 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A139 - Electric Fusion Arc Welded", 80))
                    .Items.Add(New LISTITEM("ASTM A211 - Spiral Welded Steel Pipe", 80))
                    .Items.Add(New LISTITEM("ASTM A333 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A333 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A381 - Double Submerged-Arc-Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A671 - EFW Class 12, 22, 32, 42, 52", 100))
                    .Items.Add(New LISTITEM("ASTM A671 - EFW Class 13, 23, 33, 43, 53", 80))
                    .Items.Add(New LISTITEM("ASTM A672 - EFW Class 12, 22, 32, 42, 52", 100))
                    .Items.Add(New LISTITEM("ASTM A672 - EFW Class 13, 23, 33, 43, 53", 80))
                End With

            ' Lists every PIPE SPEC B318 entry plus DOT's A53M rows, its A691 row and its two
            ' size-based Other rows. It keeps B318's class-split A671 and A672 rows, not DOT's
            ' unsplit ones. DOT's A333A and A333M rows do not appear.
            Case "PIPE SPEC ALL"
                With LST
                    .Items.Add(New LISTITEM("API 5L - Electric Flash Welded", 100))
                    .Items.Add(New LISTITEM("API 5L - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("API 5L - Furnace Butt Welded", 60))
                    .Items.Add(New LISTITEM("API 5L - Seamless", 100))
                    .Items.Add(New LISTITEM("API 5L - Submerged Arc Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53 - Furnace Butt Welded - Continuous Weld", 60))
                    .Items.Add(New LISTITEM("ASTM A53 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A53M - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A53M - Furance Butt Welded", 60))
                    .Items.Add(New LISTITEM("ASTM A53M - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A106 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A134 - Electric Fusion Arc Welded", 80))
                    .Items.Add(New LISTITEM("ASTM A135 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A139 - Electric Fusion Arc Welded", 80))
                    .Items.Add(New LISTITEM("ASTM A211 - Spiral Welded Steel Pipe", 80))
                    .Items.Add(New LISTITEM("ASTM A333 - Electric Resistance Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A333 - Seamless", 100))
                    .Items.Add(New LISTITEM("ASTM A381 - Double Submerged-Arc-Welded", 100))
                    .Items.Add(New LISTITEM("ASTM A671 - EFW Class 12, 22, 32, 42, 52", 100))
                    .Items.Add(New LISTITEM("ASTM A671 - EFW Class 13, 23, 33, 43, 53", 80))
                    .Items.Add(New LISTITEM("ASTM A672 - EFW Class 12, 22, 32, 42, 52", 100))
                    .Items.Add(New LISTITEM("ASTM A672 - EFW Class 13, 23, 33, 43, 53", 80))
                    .Items.Add(New LISTITEM("ASTM A691 - Electric Fusion Welded", 100))
                    .Items.Add(New LISTITEM("Other - Pipe 4 Inches (102 mm) Or Less", 60))
                    .Items.Add(New LISTITEM("Other - Pipe Over 4 Inches (102 mm)", 80))
                End With

            ' For X grades, the code is the number after X times 1000. For example, X52 gives
            ' 52000. A25 follows the same rule with 25000, while A and B carry 30000 and 35000.
            Case "PIPE_GRADE_API"
                With LST
                    .Items.Add(New LISTITEM("API 5L - Grade A", 30000))
                    .Items.Add(New LISTITEM("API 5L - Grade A25", 25000))
                    .Items.Add(New LISTITEM("API 5L - Grade B", 35000))
                    .Items.Add(New LISTITEM("API 5L - Grade X42", 42000))
                    .Items.Add(New LISTITEM("API 5L - Grade X46", 46000))
                    .Items.Add(New LISTITEM("API 5L - Grade X52", 52000))
                    .Items.Add(New LISTITEM("API 5L - Grade X56", 56000))
                    .Items.Add(New LISTITEM("API 5L - Grade X60", 60000))
                    .Items.Add(New LISTITEM("API 5L - Grade X65", 65000))
                    .Items.Add(New LISTITEM("API 5L - Grade X70", 70000))
                    .Items.Add(New LISTITEM("API 5L - Grade X80", 80000))
                End With

            ' Grades A and B here carry the same codes (30000 and 35000) as API 5L Grades A and B.
            ' So a calculation that uses only the code gives the same result for either family.
            Case "PIPE_GRADE_ASTM"
                With LST
                    .Items.Add(New LISTITEM("ASTM A53 - Grade A", 30000))
                    .Items.Add(New LISTITEM("ASTM A53L - Grade B", 35000))
                    .Items.Add(New LISTITEM("ASTM A106 - Grade A", 30000))
                    .Items.Add(New LISTITEM("ASTM A106 - Grade B", 35000))
                    .Items.Add(New LISTITEM("ASTM A106 - Grade C", 40000))
                    .Items.Add(New LISTITEM("ASTM A139 - Grade A", 30000))
                    .Items.Add(New LISTITEM("ASTM A139 - Grade B", 35000))
                    .Items.Add(New LISTITEM("ASTM A139 - Grade C", 42000))
                    .Items.Add(New LISTITEM("ASTM A139 - Grade D", 46000))
                    .Items.Add(New LISTITEM("ASTM A139 - Grade E", 52000))
                End With

            ' HDPE (1600) and MDPE (1250) match the noted entries in P_HDB_PSI. PA11's 2500 is
            ' above the highest value that list offers.
            Case "PIPE_GRADE_PLASTIC"
                With LST
                    .Items.Add(New LISTITEM("ASTM D2513 - HDPE", 1600))
                    .Items.Add(New LISTITEM("ASTM D2513 - MDPE", 1250))
                    .Items.Add(New LISTITEM("ASTM F2945 - PA11", 2500))
                End With

            ' Codes 0 to 2 follow the alphabetical order of the labels, so here the index and the
            ' code agree.
            Case "MAOP_MTRL"
                With LST
                    .Items.Add(New LISTITEM("Cast Iron", 0))
                    .Items.Add(New LISTITEM("Plastic", 1))
                    .Items.Add(New LISTITEM("Steel", 2))
                End With

            ' The first entry has an empty label and code 0, so a fitting can be left without a
            ' type. Codes skip 2, 5, 9 and 11, and Other takes 99.
            Case "FITTING_TYPE"
                With LST
                    .Items.Add(New LISTITEM("", 0))
                    .Items.Add(New LISTITEM("Elbow", 1))
                    .Items.Add(New LISTITEM("Excess Flow Valve", 3))
                    .Items.Add(New LISTITEM("Reducer", 4))
                    .Items.Add(New LISTITEM("Riser", 6))
                    .Items.Add(New LISTITEM("Tap", 7))
                    .Items.Add(New LISTITEM("Tee - Branch", 8))
                    .Items.Add(New LISTITEM("Tee - Header", 10))
                    .Items.Add(New LISTITEM("Valve", 12))
                    .Items.Add(New LISTITEM("Other", 99))
                End With

            ' Each code from ANSI 300 up is the class number times 2.4. For example, 600 × 2.4 =
            ' 1440 and 2500 × 2.4 = 6000. ANSI 150 breaks the pattern with 275 instead of 360.
            Case "FITTING_RATING_ANSI"
                With LST
                    .Items.Add(New LISTITEM("ANSI 150", 275))
                    .Items.Add(New LISTITEM("ANSI 300", 720))
                    .Items.Add(New LISTITEM("ANSI 400", 960))
                    .Items.Add(New LISTITEM("ANSI 600", 1440))
                    .Items.Add(New LISTITEM("ANSI 900", 2160))
                    .Items.Add(New LISTITEM("ANSI 1500", 3600))
                    .Items.Add(New LISTITEM("ANSI 2500", 6000))
                End With

            ' The doubled quote in each literal puts one inch mark in the label, so it shows as
            ' Class 125 <= 12". For each class, the 12-inch-or-smaller entry carries the higher
            ' code: 175 against 150, and 400 against 300.
            Case "FITTING_RATING_CLASS"
                With LST
                    .Items.Add(New LISTITEM("Class 125 <= 12""", 175))
                    .Items.Add(New LISTITEM("Class 125 > 12""", 150))
                    .Items.Add(New LISTITEM("Class 250 <= 12""", 400))
                    .Items.Add(New LISTITEM("Class 250 > 12""", 300))
                End With

            ' Each material appears twice, once per fluid, with a different value each time.
            ' Polyamide is lower with methanol, while polyethylene and PVC are lower with
            ' hydrocarbons. So the full label, not the material alone, picks the value.
            Case "CSA_FC"
                With LST
                    .Items.Add("1.0 - N/A - No Liquids Present")
                    .Items.Add("1.0 - Polyamide w/ Hydrocarbons")
                    .Items.Add("0.65 - Polyamide w/ Methanol")
                    .Items.Add("0.5 - Polyethylene w/ Hydrocarbons")
                    .Items.Add("1.0 - Polyethylene w/ Methanol")
                    .Items.Add("0.5 - PVC w/ Hydrocarbons")
                    .Items.Add("1.0 - PVC w/ Methanol")
                End With

            ' Only dry gas gathering gets 1.00, and the other three services share 0.50. As in the
            ' other string lists, the value is the text before the first space.
            Case "CSA_SF"
                With LST
                    .Items.Add("1.00 - Dry Gas Gathering")
                    .Items.Add("0.50 - LVP Liquid Hydrocarbons")
                    .Items.Add("0.50 - Multiphase")
                    .Items.Add("0.50 - Wet Gas Gathering")
                End With

        End Select

    End Sub

End Module
