Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Converts an amount of energy given as a quantity of one fuel or energy type in one unit into the
''' matching quantity of another type and unit. Calculate turns the known quantity into a common
''' energy amount with Get_Fact, then divides by the factor for the converted side, and formats the
''' result with as many decimals as were typed. Choosing a fuel rebuilds that side's unit list by
''' category and keeps the old unit when it still exists. The FIRST_PAINT field gates every
''' event-driven recalculation, so restoring saved inputs during Load does not calculate until Load
''' sets it. Save_Data writes the inputs on close, and File_Router picks Get_GC60, Get_GC50 or
''' Get_GC40 by a saved version tag.
''' </summary>
Friend Class CalcEnergy
	Inherits System.Windows.Forms.Form
	
	' GAS CALCULATOR (GC40_ENG) - ENERGY CONVERSIONS
	' SEPTEMBER, 1990
	
	Dim FIRST_PAINT As Short
	Dim FRM_INI_PATH As String
    ''' <summary>
    ''' Save_Data writes this tag as the first line, and File_Router matches it to pick Get_GC60;
    ''' changing it would send files saved under the old tag to the Case Else path, which returns
    ''' -1.
    ''' </summary>
    Const VER_NO As String = "GC60_ENG"
	''' <summary>
	''' Identifies this form to Place_Form in Load and Save_Form on close.
	''' </summary>
	Const FORMNO As Short = 35
	
	
	'------------------------------------------------------------------------------------
	' Perform (each press of the <Calculate> CommandButton click event):
	'------------------------------------------------------------------------------------
	Private Sub Calculate()
		
		Dim i, IN_VAL, Facti, OUT_VAL, Facto As Double
		' Get_Fact returns Single, so each factor keeps only about seven significant digits before
		' it is used in the Double arithmetic below.
		Dim IN_FACT, OUT_FACT As Single
        Dim LOOP_TEMP As Short
        Dim TEMP_VAL As String
        Dim TEMP_DEC As String

        ' Energy held by one known unit of the known fuel; zero when the fuel name is not one of
        ' Get_Fact's cases.
        IN_FACT = Get_Fact(FUEL_LST_KNOWN, UNIT_LST_KNOWN)

        ' Converts the typed quantity to the common energy amount, e.g. 10 units at a factor of
        ' 1000 gives 10000. A zero known factor gives 0 here rather than N/A.
        IN_VAL = Cval(DAT_KNOWN.Text) * IN_FACT

        OUT_FACT = Get_Fact(FUEL_LST_CONV, UNIT_LST_CONV)

        ' A zero converted factor comes from Get_Fact's Case Else, which includes names the fuel
        ' handlers list but Get_Fact does not, such as "COAL - BITUMINOUS B" or the methane
        ' variants. Showing N/A avoids dividing by zero.
        If OUT_FACT = 0 Then

            DAT_CONV.Text = " N/A"

        Else

            ' With equal unit factors on both sides, 10 of "NATURAL GAS - 1000 BTU/CF" converted
            ' to "METHANE" gives 10 × 1000 / 1006 ≈ 9.94.
            OUT_VAL = IN_VAL / OUT_FACT

            TEMP_VAL = Cval_Str(DAT_KNOWN.Text)
            ' Position of the decimal point in the typed value, or 0 when there is none, which the
            ' If below treats as false.
            LOOP_TEMP = InStr(1, TEMP_VAL, ".")


            If LOOP_TEMP Then
                ' One zero is added for each digit after the point, e.g. "12.50" has length 5 with
                ' the point at 3, which gives the pattern "0.00", so the result shows two
                ' decimals.
                TEMP_DEC = "0." & New String("0"c, Len(TEMP_VAL) - LOOP_TEMP)
            Else
                ' With no decimal point typed, the result is rounded to a whole number.
                TEMP_DEC = "0"
            End If


            DAT_CONV.Text = Format(OUT_VAL, TEMP_DEC)

        End If

	End Sub
	
	''' <summary>
	''' Closing raises FormClosed, which saves the inputs, so the Close button and the window's own
	''' close both save.
	''' </summary>
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		Me.Close()
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        ' The form's Name picks the help document, the same key Load uses to enable this button.
        Call Show_Help_PDF(Me.Name)
	End Sub
	
	''' <summary>
	''' Fires for every keystroke and for text set while restoring; before Load finishes,
	''' FIRST_PAINT is zero and nothing is calculated.
	''' </summary>
	Private Sub DAT_KNOWN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_KNOWN.TextChanged

		If FIRST_PAINT Then Calculate()
		
	End Sub

    Private Sub DAT_KNOWN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_KNOWN.Enter
        Call Form_Got_Focus(DAT_KNOWN)
    End Sub

    Private Sub DAT_KNOWN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_KNOWN.KeyPress
        ' Form_Key_Press_Clear returns the key as a Short; 13, the Enter key, forces a
        ' recalculation even when the text has not changed.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, False)

        If KeyAscii = 13 Then Call Calculate()
    End Sub

    Private Sub CalcEnergy_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Places the form with this form number before the lists are filled or the saved inputs
        ' are restored.
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        Call Enable_Help_CMD(Me.Name, CMD_HELP)
        ' Both fuel lists must be filled before Form_Initialize runs, since the saved readers
        ' select fuels by their text with Set_List.
        Call Make_List("FUEL", FUEL_LST_KNOWN, -1)
        Call Make_List("FUEL", FUEL_LST_CONV, -1)
        ' Keeps the restore steps from calculating through the change handlers while the lists are
        ' only partly set.
        FIRST_PAINT = 0
        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' Replaces the Yellow back color from the designer with the color Set_VB_Color builds from
        ' this value.
        DAT_CONV.BackColor = Set_VB_Color(&H80FFFF)

        ' True is stored in the Short as -1, which If treats as nonzero, so the change handlers
        ' start calculating from here on.
        FIRST_PAINT = True

        ' One explicit calculation shows a result for the restored inputs, since none ran while
        ' the gate was closed.
        Call Calculate()
    End Sub

    Private Sub CalcEnergy_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim PATH As String
        ' The file name comes only from the form's Name, so a duplicate window saves to the same
        ' file, and whichever closes last sets what the next session restores.
        PATH = INI_PATH & Me.Name & ".ini"

        Call Save_Data(PATH)
        Call Save_Form(Me, FORMNO, 0, 1)
    End Sub

    '------------------------------------------------------------------------------------
    ' Function Save_Data():
    '
    ' This function saves or prints data on the screen for LANTANIA.
    '------------------------------------------------------------------------------------
    Sub Save_Data(ByRef FILE As String)

        ' Any failure, such as a missing folder, stops the save, closes the file and is reported.
        On Error GoTo SAVE_ERR

        Dim FILENO As Short = FreeFile()

        FileOpen(CShort(FILENO), FILE, OpenMode.Output)

        ' The line order here is the order Get_GC60 reads back: tag, program version, quantity,
        ' known fuel, converted fuel, known unit, converted unit. Both must change together.
        PrintLine(FILENO, VER_NO)
        PrintLine(FILENO, PRGM_VER)
        PrintLine(FILENO, Cval_Str(DAT_KNOWN.Text))
        PrintLine(FILENO, FUEL_LST_KNOWN.Text)
        PrintLine(FILENO, FUEL_LST_CONV.Text)
        PrintLine(FILENO, UNIT_LST_KNOWN.Text)
        PrintLine(FILENO, UNIT_LST_CONV.Text)
        FileClose(FILENO)

        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(FILENO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    '------------------------------------------------------------------------------------
    ' Subroutine Get_GC40():
    '
    ' SUBROUTINE TO READ FILE FROM DATAFILE.
    '------------------------------------------------------------------------------------
    Sub Get_GC40(ByRef DATAFILE As String)

        Dim FILENO As Short
        Dim CNTR As Short
        Dim FILEINPUT As String = ""
        Dim TEMP_UNIT As String = ""
        Dim TEMP_ULIST As String = ""

        On Error Resume Next

        Err.Clear()

        FILENO = FreeFile()

        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        ' The first field is a header that is read and thrown away; the second holds the quantity.
        Input(FILENO, FILEINPUT)
        Input(FILENO, FILEINPUT)
        DAT_KNOWN.Text = FILEINPUT
        Input(FILENO, FILEINPUT)
        ' In this format both units come before the fuels. They are held in temporaries and passed
        ' through Convert_Legacy_Units, because setting a fuel rebuilds that side's unit list.
        TEMP_UNIT = Convert_Legacy_Units(FILEINPUT)
        Input(FILENO, FILEINPUT)
        TEMP_ULIST = Convert_Legacy_Units(FILEINPUT)
        Input(FILENO, FILEINPUT)
        Call Set_List(FUEL_LST_KNOWN, FILEINPUT)
        Input(FILENO, FILEINPUT)
        Call Set_List(FUEL_LST_CONV, FILEINPUT)

        ' Units are applied only after both fuels, so they are looked up in the rebuilt lists;
        ' setting them earlier would be lost when the fuel handlers replace the list.
        Call Set_List(UNIT_LST_KNOWN, TEMP_UNIT)
        Call Set_List(UNIT_LST_CONV, TEMP_ULIST)

        FileClose(FILENO)

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Returns the energy in one selected unit of the chosen fuel: a fixed heating value times the
    ''' Calc_Fact factor for the unit's category (weight, volume or energy). A fuel name with no
    ''' case gives 0, which Calculate shows as N/A on the converted side.
    ''' </summary>
    Function Get_Fact(ByRef FUEL_LST As ComboBox, ByRef UNIT_LST As ComboBox) As Single

        Dim CONV_FACT As Double

        ' The fuel name is compared in upper case, but the unit text is passed to Calc_Fact and
        ' compared with "Chord" exactly as shown.
        Select Case UCase(FUEL_LST.Text)

            Case "BAGASSE"

                ' 8500 BTU/LB
                CONV_FACT = 8500.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)

            Case "BUTANE - GAS"

                ' 3241 BTU/SCF
                CONV_FACT = 3241.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "BUTANE - LIQUID"

                ' 763141 BTU/SCF
                CONV_FACT = 763141.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "CHARCOAL"

                ' 11000 BTU/LB
                CONV_FACT = 11000.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)

            Case "COAL - ANTHRACITE"

                ' 13000 BTU/LB
                CONV_FACT = 13000.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)

            Case "COAL - BITUMINOUS A"

                ' 13000 BTU/LB
                CONV_FACT = 13000.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)

            Case "COAL - BITUMINOUS C"

                ' 10000 BTU/LB
                CONV_FACT = 10000.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)

            Case "COAL - LIGNITE"

                ' 6900 BTU/LB
                CONV_FACT = 6900.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)

            Case "DIESEL FUEL - 35 API"

                ' 1.035901 E+6 BTU / GAL
                CONV_FACT = 1.035901 * 10 ^ 6 * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "ELECTRICITY"

                ' 3412 BTU / KW-HR
                CONV_FACT = Calc_Fact("ENERGY", UNIT_LST.Text, 0)

            Case "FUEL OIL - 1"

                ' 1.003772 E6 BTU / GAL
                CONV_FACT = 1.003772 * 10 ^ 6 * Calc_Fact("VOLUS", UNIT_LST.Text, 0)


            Case "FUEL OIL - 2"

                ' 1.03777 E+6 BTU/Gal
                CONV_FACT = 1.03777 * 10 ^ 6 * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "FUEL OIL - 6"

                ' 1.101937 E+6 BTU/GAL
                CONV_FACT = 1.101937 * 10 ^ 6 * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "GASOLINE - 60 API"

                ' 0.964847 E6 BTU/GAL
                CONV_FACT = 0.964847 * 10 ^ 6 * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "GENERIC ENERGY"

                ' 1.0 BTU/SCF
                CONV_FACT = Calc_Fact("ENERGY", UNIT_LST.Text, 0)


            Case "KEROSENE - 42 API"

                ' 1.009723 E6 BTU/GAL
                CONV_FACT = 1.009723 * 10 ^ 6 * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "METHANE"

                '1006 BTU/SCF
                CONV_FACT = 1006.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "NATURAL GAS - 800 BTU/CF"

                '800 BTU / SCF
                CONV_FACT = 800.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "NATURAL GAS - 1000 BTU/CF"

                ' 1000 BTU / SCF
                CONV_FACT = 1000.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "NATURAL GAS - 1200 BTU/CF"

                ' 1200 BTU / SCF
                CONV_FACT = 1200.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "PEAT"

                ' 9000 BTU/LB
                CONV_FACT = 9000.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)

            Case "PROPANE - GAS"

                ' 2507 BTU / SCF
                CONV_FACT = 2507.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)

            Case "PROPANE - LIQUID"

                ' 685789 BTU / SCF
                CONV_FACT = 685789.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)


            Case "PROPANE/AIR - 40/60"

                ' 1003 BTU / SCF
                CONV_FACT = 1003.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)


            Case "PROPANE/AIR - 50/50"

                ' 1254 BTU / SCF
                CONV_FACT = 1254.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)


            Case "PROPANE/AIR - 60/40"

                ' 1504 BTU / SCF
                CONV_FACT = 1504.0# * Calc_Fact("VOLUS", UNIT_LST.Text, 0)


            Case "SAWDUST - PINE"

                ' 9000 BTU / LB
                CONV_FACT = 9000.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)


            Case "WOOD - HOGGED"

                ' 9000 BTU / LB
                CONV_FACT = 9000.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)


            ' "Chord" is only added to the unit list for the two wood cases, by the fuel handlers,
            ' and it uses a fixed energy per chord instead of a weight-based factor.
            Case "WOOD - OAK (12% MOISTURE)"

                ' DO SPECIALS HERE
                If Not UNIT_LST.Text = "Chord" Then

                    ' 15000 BTU / LB
                    CONV_FACT = 15000.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)

                Else

                    'Unique units to Wood - Oak (12 Moisture)
                    '1 CHORD -- 1.2 ton -- 2.28E7 ENERGY UNITS -- 600 CF/CHORD.
                    CONV_FACT = 2.28E+07

                End If


            Case "WOOD - YELLOW PINE (12%)"

                ' DO SPECIALS HERE
                If Not UNIT_LST.Text = "Chord" Then

                    ' 13000 BTU / LB
                    CONV_FACT = 13000.0# * Calc_Fact("WTUS", UNIT_LST.Text, 0)

                Else

                    'Unique units to Wood - Yellow Pine (12)
                    '1 CHORD -- 1.1 ton -- 2.2E7 ENERGY UNITS -- 600 CF/CHORD.
                    CONV_FACT = 2.2E+07

                End If


            Case Else

                ' INCORRECT TYPE PASSED IN
                CONV_FACT = 0

        End Select

        ' Narrows the Double result to Single.
        Get_Fact = CONV_FACT


    End Function
    '------------------------------------------------------------------------------------
    ' Subroutine Get_GC50():
    '
    ' SUBROUTINE TO READ FILE FROM DATAFILE.
    '------------------------------------------------------------------------------------
    Sub Get_GC50(ByRef DATAFILE As String)

        ' Reads the older format: two header lines, then two counts that say how many option
        ' fields to skip before the same five fields Get_GC40 reads.
        Dim FILENO As Short
        Dim CNTR As Short
        Dim FILEINPUT As String
        Dim TEMP_UNIT As String
        Dim TEMP_ULIST As String
        Dim CNT_OPT100 As Short
        Dim CNT_OPT As Short

        On Error Resume Next

        Err.Clear()

        FILENO = FreeFile()

        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        FILEINPUT = LineInput(FILENO)
        FILEINPUT = LineInput(FILENO)

        Call Input(FILENO, CNT_OPT100)
        Call Input(FILENO, CNT_OPT)

        ' Skips CNT_OPT + 1 fields, since the loop includes 0; e.g. 2 skips three fields.
        For CNTR = 0 To CNT_OPT

            Input(FILENO, FILEINPUT)

        Next CNTR

        ' Skips CNT_OPT100 − 99 fields; e.g. 101 skips two, and any count below 100 skips none.
        For CNTR = 100 To CNT_OPT100

            Input(FILENO, FILEINPUT)

        Next CNTR

        Input(FILENO, FILEINPUT)
        DAT_KNOWN.Text = FILEINPUT
        Input(FILENO, FILEINPUT)
        ' As in Get_GC40, units are converted and held until the fuels are set and their unit
        ' lists rebuilt.
        TEMP_UNIT = Convert_Legacy_Units(FILEINPUT)
        Input(FILENO, FILEINPUT)
        TEMP_ULIST = Convert_Legacy_Units(FILEINPUT)
        Input(FILENO, FILEINPUT)
        Call Set_List(FUEL_LST_KNOWN, FILEINPUT)
        Input(FILENO, FILEINPUT)
        Call Set_List(FUEL_LST_CONV, FILEINPUT)

        Call Set_List(UNIT_LST_KNOWN, TEMP_UNIT)
        Call Set_List(UNIT_LST_CONV, TEMP_ULIST)

        FileClose(FILENO)

        On Error GoTo 0

    End Sub

    Private Sub FUEL_LST_CONV_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FUEL_LST_CONV.SelectedIndexChanged

        Dim TEMP_UNIT As String
        ' The current unit is remembered before the list is rebuilt, so a unit that is valid for
        ' the new fuel stays selected.
        TEMP_UNIT = UNIT_LST_CONV.Text

        Dim RET_VAL As Short

        ' A fuel with no case here leaves the unit list unchanged.
        Select Case UCase(FUEL_LST_CONV.Text)

            Case "BAGASSE"

                ' WT UNITS
                Call Make_List_Units(UNIT_LST_CONV, "WTUS", -1)

            Case "BUTANE - GAS", "BUTANE - LIQUID"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "CHARCOAL"

                Call Make_List_Units(UNIT_LST_CONV, "WTUS", -1)

            Case "COAL - ANTHRACITE", "COAL - BITUMINOUS A", "COAL - BITUMINOUS B", "COAL - LIGNITE", "COAL - BITUMINOUS C"

                Call Make_List_Units(UNIT_LST_CONV, "WTUS", -1)

            Case "DIESEL FUEL - 35 API"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "ELECTRICITY"

                Call Make_List_Units(UNIT_LST_CONV, "ENERGY", -1)

            Case "FUEL OIL - 1"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "FUEL OIL - 2"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "FUEL OIL - 6"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "GASOLINE - 60 API"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "GENERIC ENERGY"

                Call Make_List_Units(UNIT_LST_CONV, "ENERGY", -1)

            Case "KEROSENE - 42 API"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "METHANE", "METHANE - COAL BEAD", "METHANE - LANDFILL", "METHANE - WASTEWATER"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "NATURAL GAS - 800 BTU/CF", "NATURAL GAS - 1000 BTU/CF", "NATURAL GAS - 1200 BTU/CF"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "PEAT"

                Call Make_List_Units(UNIT_LST_CONV, "WTUS", -1)

            Case "PROPANE - GAS", "PROPANE - LIQUID"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "PROPANE/AIR - 40/60", "PROPANE/AIR - 50/50", "PROPANE/AIR - 60/40"

                Call Make_List_Units(UNIT_LST_CONV, "VOLUS", -1)

            Case "SAWDUST - PINE"

                Call Make_List_Units(UNIT_LST_CONV, "WTUS", -1)

            Case "WOOD - HOGGED"

                Call Make_List_Units(UNIT_LST_CONV, "WTUS", -1)

            Case "WOOD - OAK (12% MOISTURE)", "WOOD - YELLOW PINE (12%)"

                Call Make_List_Units(UNIT_LST_CONV, "WTUS", -1)
                ' "Chord" is appended after the weight units and matches the exact text Get_Fact
                ' compares.
                UNIT_LST_CONV.Items.Add("Chord")

        End Select

        ' A negative return is treated as the old unit not being in the new list; e.g. going from
        ' a volume fuel to "CHARCOAL" falls back to the first weight unit.
        RET_VAL = Set_List(UNIT_LST_CONV, TEMP_UNIT)
        ' Setting SelectedIndex raises the unit list's own change event, which also calculates
        ' once the gate is open.
        If RET_VAL < 0 Then UNIT_LST_CONV.SelectedIndex = 0

        ' Recalculates again even when the unit did not change, since the factor depends on the
        ' fuel.
        If FIRST_PAINT Then Calculate()

    End Sub

    Private Sub FUEL_LST_CONV_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FUEL_LST_CONV.KeyPress
        ' Enter in the list recalculates without changing the selection.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, False)

        If KeyAscii = 13 Then Call Calculate()
    End Sub

    Private Sub FUEL_LST_KNOWN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FUEL_LST_KNOWN.SelectedIndexChanged

        Dim TEMP_UNIT As String
        TEMP_UNIT = UNIT_LST_KNOWN.Text

        Dim RET_VAL As Short

        Select Case UCase(FUEL_LST_KNOWN.Text)

            Case "BAGASSE"

                ' 8500 BTU/LB
                Call Make_List_Units(UNIT_LST_KNOWN, "WTUS", -1)

            Case "BUTANE - GAS", "BUTANE - LIQUID"

                ' 3241 BTU/SCF
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "CHARCOAL"

                ' 11000 BTU/LB
                Call Make_List_Units(UNIT_LST_KNOWN, "WTUS", -1)

            Case "COAL - ANTHRACITE", "COAL - BITUMINOUS A", "COAL - BITUMINOUS B", "COAL - LIGNITE", "COAL - BITUMINOUS C"

                ' 13000 BTU/LB
                Call Make_List_Units(UNIT_LST_KNOWN, "WTUS", -1)

            Case "DIESEL FUEL - 35 API"

                ' 1.035901 E+6 BTU / GAL
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "ELECTRICITY"

                ' 3412 BTU / KW-HR
                Call Make_List_Units(UNIT_LST_KNOWN, "ENERGY", -1)

            Case "FUEL OIL - 1"

                ' 1.003772 E6 BTU / GAL
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "FUEL OIL - 2"

                ' 1.03777 E+6 BTU/Gal
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "FUEL OIL - 6"

                ' 1.101937 E+6 BTU/GAL
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "GASOLINE - 60 API"

                ' 0.964847 E6 BTU/GAL
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "GENERIC ENERGY"

                ' 1.0 BTU/SCF
                Call Make_List_Units(UNIT_LST_KNOWN, "ENERGY", -1)

            Case "KEROSENE - 42 API"

                ' 1.009723 E6 BTU/GAL
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "METHANE", "METHANE - COAL BEAD", "METHANE - LANDFILL", "METHANE - WASTEWATER"

                '1006 BTU/SCF
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "NATURAL GAS - 800 BTU/CF", "NATURAL GAS - 1000 BTU/CF", "NATURAL GAS - 1200 BTU/CF"

                '800 BTU / SCF
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "PEAT"

                ' 9000 BTU/LB
                Call Make_List_Units(UNIT_LST_KNOWN, "WTUS", -1)

            Case "PROPANE - GAS", "PROPANE - LIQUID"

                ' 2507 BTU / SCF
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "PROPANE/AIR - 40/60", "PROPANE/AIR - 50/50", "PROPANE/AIR - 60/40"

                ' 1003 BTU / SCF
                Call Make_List_Units(UNIT_LST_KNOWN, "VOLUS", -1)

            Case "SAWDUST - PINE"

                ' 9000 BTU / LB
                Call Make_List_Units(UNIT_LST_KNOWN, "WTUS", -1)

            Case "WOOD - HOGGED"

                ' 9000 BTU / LB
                Call Make_List_Units(UNIT_LST_KNOWN, "WTUS", -1)

            Case "WOOD - OAK (12% MOISTURE)", "WOOD - YELLOW PINE (12%)"

                Call Make_List_Units(UNIT_LST_KNOWN, "WTUS", -1)
                ' Same as the converted side: the wood fuels get "Chord" after the weight units.
                UNIT_LST_KNOWN.Items.Add("Chord")

        End Select

        ' Restores the previous known unit, or falls back to index 0 when it is not in the rebuilt
        ' list.
        RET_VAL = Set_List(UNIT_LST_KNOWN, TEMP_UNIT)
        If RET_VAL < 0 Then UNIT_LST_KNOWN.SelectedIndex = 0

        If FIRST_PAINT Then Calculate()

    End Sub

    Private Sub FUEL_LST_KNOWN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FUEL_LST_KNOWN.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, False)
        If KeyAscii = 13 Then Call Calculate()
    End Sub

    Private Sub UNIT_LST_CONV_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_CONV.SelectedIndexChanged

        ' Unit changes alter only the factor, so they recalculate directly without rebuilding any
        ' list.
        If FIRST_PAINT Then Calculate()

    End Sub

    Private Sub UNIT_LST_CONV_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_CONV.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, False)
        If KeyAscii = 13 Then Call Calculate()
    End Sub

    Private Sub UNIT_LST_KNOWN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_KNOWN.SelectedIndexChanged

        If FIRST_PAINT Then Calculate()

    End Sub

    Private Sub UNIT_LST_KNOWN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_KNOWN.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, False)
        If KeyAscii = 13 Then Call Calculate()
    End Sub

    ''' <summary>
    ''' Reads the current format written by Save_Data: two header lines skipped with LineInput, then
    ''' quantity, both fuels, and both units, with no legacy unit conversion.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String)

        On Error Resume Next

        Err.Clear()
        Dim FILENO As Short = FreeFile()
        Dim FILEINPUT As String = ""
        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        FILEINPUT = LineInput(FILENO)
        FILEINPUT = LineInput(FILENO)
        Input(FILENO, FILEINPUT)
        DAT_KNOWN.Text = FILEINPUT
        Input(FILENO, FILEINPUT)
        Call Set_List(FUEL_LST_KNOWN, FILEINPUT)
        Input(FILENO, FILEINPUT)
        Call Set_List(FUEL_LST_CONV, FILEINPUT)
        Input(FILENO, FILEINPUT)
        ' Units are set after the fuels for the same reason as in the older readers.
        Call Set_List(UNIT_LST_KNOWN, FILEINPUT)
        Input(FILENO, FILEINPUT)
        Call Set_List(UNIT_LST_CONV, FILEINPUT)

        FileClose(FILENO)

        On Error GoTo 0
    End Sub

    Private Sub CalcEnergy_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Runs once the form is first shown, after Load, so focus starts on the known fuel list.
        FUEL_LST_KNOWN.Focus()

    End Sub

    ''' <summary>
    ''' Returns 1 when a reader was called, 0 for the "CANCEL" tag, and -1 for an unknown tag; the
    ''' older tags route to their own readers.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = 0

        Select Case ver_str

            Case Is = VER_NO
                Call Get_GC60(filename)
            Case Is = "GC50_ENG"
                Call Get_GC50(filename)
            Case Is = "GC40_ENG"
                Call Get_GC40(filename)
            Case Is = "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function
        End Select

        File_Router = 1
    End Function

    Private Sub CMD_CON_MEN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CMD_CON_MEN.Click

        ' Opens the menu from the button that was clicked, so the only choice shown is Open
        ' Duplicate Calculation.
        Call Show_Context_Menu(CON_MEN, sender)

    End Sub

    Private Sub MENU_OPEN_DUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MENU_OPEN_DUP.Click

        ' The new instance's constructor makes it an MDI child of LantaNia, as this one is, before
        ' Open_Duplicate_Form receives it together with this form.
        Dim NEW_CALC As New CalcEnergy

        Call Open_Duplicate_Form(Me, NEW_CALC)

    End Sub


End Class
