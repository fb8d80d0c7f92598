Option Strict Off
Option Explicit On

''' <summary>
''' Converts the value in DAT_KNOWN from the unit picked in UNIT_LST_KNOWN to the unit picked in
''' UNIT_LST_CONV. It recalculates whenever the text or either list changes, or when Enter is
''' pressed, and it keeps the value and both unit names in a per-form .ini file that the Get_GC
''' readers parse back according to its format tag.
''' </summary>
Friend Class CalcUnits
	Inherits System.Windows.Forms.Form
	
	
	'***this form must be loaded to deal with unit conversions
	Const VER_NO As String = "GC60_UNT"
	''' <summary>
	''' Form number handed to Place_Form on load and to Save_Form on close, so both calls address
	''' the same saved window placement.
	''' </summary>
	Private Const FORMNO As Short = 68
	
	''' <summary>
	''' Zero while Load is still filling lists and restoring state. The TextChanged and
	''' SelectedIndexChanged handlers only call Calculate once it is nonzero, so the half-built form
	''' is never computed. Load sets it to -1 and then calls Calculate itself.
	''' </summary>
	Dim FIRST_PAINT As Short
	''' <summary>
	''' Group name of the current known unit; the known-list handler compares the old and new values
	''' and rebuilds the target list only when the group changes.
	''' </summary>
	Dim GROUP_1 As String
	
	'*** file names
	Dim FRM_INI_PATH As String
	
	''' <summary>
	''' Reads the item data of each list to pick a factor group, then computes value * TA1 / TA2, or
	''' hands temperatures to Calc_T because they are not a plain ratio. For example, with TA1 = 12,
	''' TA2 = 1 and an input of 2, CF = 24; equal factors on both sides give the input back
	''' unchanged.
	''' </summary>
	Private Sub Calculate()
		
		Dim CF As Single
		Dim TA1 As Single
		Dim TA2 As Single
		
		Dim BOOL_K As Short
		Dim UNIT_K As String
		Dim UNIT_C As String
		
		Dim DEC_VAL As String
		Dim DEC_POS As Short
		Dim S_FORM As String
		Dim FORMAT_DEC As Short
		
		UNIT_K = ""
		UNIT_C = ""
		
		' BOOL_K stays 0 unless a list is in group 700; -1 switches the final step from the factor
		' ratio to Calc_T.
		BOOL_K = 0
		
		
		'*** No Longer Need To Deal With SI Units
		'*** the deal with the known units
		
		Select Case FNCT_LIST.Get_List_Itemdata(UNIT_LST_KNOWN)
			
			Case 900
				'longitude units
				TA1 = FNCT_CALCFACT.Calc_Fact("AUS_LG", UNIT_LST_KNOWN.Text, 0)
			Case 100
				TA1 = FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_KNOWN.Text, 0)
			Case 200
				'*** heating value
				
				TA1 = FNCT_CALCFACT.Calc_Fact("HVUS", UNIT_LST_KNOWN.Text, 0)
			Case 300
				'*** pressure
				
				TA1 = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_KNOWN.Text, 0)
			Case 400
				'*** flow rate
				
				TA1 = FNCT_CALCFACT.Calc_Fact("QUS", UNIT_LST_KNOWN.Text, 0)
			Case 500
				TA1 = FNCT_CALCFACT.Calc_Fact("VOLUS", UNIT_LST_KNOWN.Text, 0)
			Case 600
				'*** volume
				
				TA1 = FNCT_CALCFACT.Calc_Fact("VUS", UNIT_LST_KNOWN.Text, 0)
			Case 700
				'*** Temperature
				
				UNIT_K = UNIT_LST_KNOWN.Text
				' Temperature takes no factor: only the unit name is kept for Calc_T, and TA1 is
				' left at its default of 0.
				BOOL_K = - 1
				
			Case 800
				' velocity
				
				TA1 = FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_KNOWN.Text, 0)
			Case 1100
				'*** weight
				
				TA1 = FNCT_CALCFACT.Calc_Fact("WTUS", UNIT_LST_KNOWN.Text, 0)
			Case 1200
				'*** specific wt
				
				TA1 = FNCT_CALCFACT.Calc_Fact("WT/LUS", UNIT_LST_KNOWN.Text, 0)
			Case 1700
				'*** x value
				
				TA1 = FNCT_CALCFACT.Calc_Fact("XUS", UNIT_LST_KNOWN.Text, 0)
			Case 1600
				'*** energy
				
				TA1 = FNCT_CALCFACT.Calc_Fact("ENERGY", UNIT_LST_KNOWN.Text, 0)
			Case 1000
				'*** density
				TA1 = FNCT_CALCFACT.Calc_Fact("DENSITY", UNIT_LST_KNOWN.Text, 0)
			Case 1300
				TA1 = FNCT_CALCFACT.Calc_Fact("DENSITY_WT", UNIT_LST_KNOWN.Text, 0)
				
			Case 1800
				TA1 = FNCT_CALCFACT.Calc_Fact("POWER", UNIT_LST_KNOWN.Text, 0)
			Case 1900
				TA1 = FNCT_CALCFACT.Calc_Fact("MOMENT", UNIT_LST_KNOWN.Text, 0)
				
				
			Case 1400
				'*** time
				
				TA1 = FNCT_CALCFACT.Calc_Fact("TIMESUS", UNIT_LST_KNOWN.Text, 0)
			' Item data outside the listed codes gives a factor of 1, so the value is scaled only
			' by the other side's factor.
			Case Else
				TA1 = 1
		End Select
		'*** dealt with the known units
		
		' deal with the conversion units
		Select Case FNCT_LIST.Get_List_Itemdata(UNIT_LST_CONV)
			Case 900
				'longitude units
				TA2 = FNCT_CALCFACT.Calc_Fact("AUS_LG", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = - 1
			Case 100
				TA2 = FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(9).CNT
			Case 200
				'*** heating value
				
				TA2 = FNCT_CALCFACT.Calc_Fact("HVUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(8).CNT
			Case 300
				'*** pressure
				
				TA2 = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(10).CNT
			Case 400
				'*** flow rate
				
				TA2 = FNCT_CALCFACT.Calc_Fact("QUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(6).CNT
			Case 500
				TA2 = FNCT_CALCFACT.Calc_Fact("VOLUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(16).CNT
			Case 600
				'*** volume
				
				TA2 = FNCT_CALCFACT.Calc_Fact("VUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(15).CNT
			Case 700
				'*** Temperature
				
				UNIT_C = UNIT_LST_CONV.Text
				BOOL_K = - 1
				
				FORMAT_DEC = FNCT_DEC.DEC(13).CNT
			Case 800
				' velocity
				
				TA2 = FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(14).CNT
			Case 1100
				'*** weight
				
				TA2 = FNCT_CALCFACT.Calc_Fact("WTUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(17).CNT
			Case 1200
				'*** specific wt
				
				TA2 = FNCT_CALCFACT.Calc_Fact("WT/LUS", UNIT_LST_CONV.Text, 0)
				
				'* added
				FORMAT_DEC = FNCT_DEC.DEC(17).CNT
			Case 1700
				'*** x value
				
				TA2 = FNCT_CALCFACT.Calc_Fact("XUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(5).CNT
			Case 1600
				'*** energy
				
				TA2 = FNCT_CALCFACT.Calc_Fact("ENERGY", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = FNCT_DEC.DEC(4).CNT
			Case 1000
				'*** density
				TA2 = FNCT_CALCFACT.Calc_Fact("DENSITY", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = - 1
			Case 1300
				TA2 = FNCT_CALCFACT.Calc_Fact("DENSITY_WT", UNIT_LST_CONV.Text, 0)
				
				'* added
				FORMAT_DEC = - 1
				
			Case 1800
				'*** Power
				
				TA2 = FNCT_CALCFACT.Calc_Fact("POWER", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = - 1
			Case 1900
				'*** moment
				
				TA2 = FNCT_CALCFACT.Calc_Fact("MOMENT", UNIT_LST_CONV.Text, 0)
				'*** added
				FORMAT_DEC = - 1
				
				
			Case 1400
				'*** time
				
				TA2 = FNCT_CALCFACT.Calc_Fact("TIMESUS", UNIT_LST_CONV.Text, 0)
				
				'*** added
				FORMAT_DEC = - 1
				
			Case Else
				TA2 = 1
				FORMAT_DEC = - 1
		End Select
		' dealt with the conversion units
		
		If BOOL_K = 0 Then
			'*** calculate conversion factor
			CF = FNCT_CVAL.CVal(DAT_KNOWN.Text) * TA1 / TA2
		Else
			' Calc_T receives both unit names and the numeric input. The target list is always
			' rebuilt from the known unit's group, so when the known unit is a temperature the
			' target is one too.
			CF = FNCT_CALCFACT.Calc_T(UNIT_K, UNIT_C, FNCT_CVAL.CVal(DAT_KNOWN.Text))
		End If
		' added to create the output format string
		DEC_VAL = FNCT_CVAL.Cval_Str(DAT_KNOWN.Text)
		' InStr is 1-based and returns 0 when there is no point, so DEC_POS also serves as the
		' test below. For "12.345", DEC_POS = 3 and Len - DEC_POS = 3, which gives the pattern
		' "0.000"; the result shows as many decimals as were typed.
		DEC_POS = InStr(1, DEC_VAL, ".")
		'*** format for the amount of decimal places
		If DEC_POS Then
			'format the decimal places for the output string
			S_FORM = "0." & New String("0", Len(DEC_VAL) - DEC_POS)
		Else
			' With no decimal point the result is rounded to a whole number, so a converted value
			' of 2.54 shows as "3".
			S_FORM = "0"
		End If
		
		' CF is a Single, so only about seven significant digits are meaningful even when the
		' pattern asks for more.
		DAT_CONV.Text = Format(CF, S_FORM)
		
	End Sub
	''' <summary>
	''' Order matters here: the known list is filled, the state is restored by Form_Initialize, the
	''' result field is tinted, and only then is FIRST_PAINT set and the first result computed.
	''' </summary>
	Private Sub CalcUnits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'*** put the form in the correct screen location
		Call FNCT_FORMS.Place_Form(((Me)), (FORMNO), 0.5!, 0.5!, 1, 0)
		
		'*** enable the help command button, if help exists
		FNCT_HELP.Enable_Help_CMD((Me.Name), (CMD_HELP))
		
		' Clearing the group means the first selection in the known list always counts as a group
		' change, so the target list gets filled.
		GROUP_1 = ""
		
		' All groups share one sorted known list, and the item data each entry carries is what
		' Calculate and the group handler switch on. The first call passes -1 and the later ones
		' 0, the same pattern used when the target list is rebuilt.
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "LUS", - 1)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "PUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "QUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "TUS", 0)
		
		
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "HVUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "VUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "VOLUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "VELUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "AUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "AUS_LG", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "DENSITY", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "DENSITY_WT", 0)
		
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "WTUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "WT/LUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "XUS", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "LUS_EX", 0)
		
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "MOMENT", 0)
		FNCT_LIST.Make_List_Units(UNIT_LST_KNOWN, "TIMESUS", 0)
		
		FIRST_PAINT = 0
		
		'***get the form ini properties
		Call FNCT_FORMS.Form_Initialize((Me), (VER_NO), FRM_INI_PATH)
		
		'***format some items on the screen
		DAT_CONV.BackColor = FNCT_COLOR.Set_VB_Color((&H80FFFF))
		
		'***done formatting - time to draw the form
		FIRST_PAINT = - 1
		
		'***calculate the results
		Call Calculate()
		
	End Sub
	
	Private Sub CalcUnits_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		' Writes the current value and units to this form's .ini file under INI_PATH before
		' Save_Form records the window placement.
		Call Save_Data(FNCT_GLOBAL.INI_PATH & Me.Name & ".ini")
		
		Call FNCT_FORMS.Save_Form((Me), FORMNO, 0, 1)
		
	End Sub
	
	''' <summary>
	''' Writes five lines in the order Get_GC60 reads them: the format tag, the program version, the
	''' input value, the known unit name and the target unit name. A failed open or write closes the
	''' file and is reported.
	''' </summary>
	Public Sub Save_Data(ByRef FILE As String)
		On Error GoTo SAVE_ERR
		Dim FILE_NO As Short
		
		FILE_NO = FreeFile
		FileOpen(FILE_NO, FILE, OpenMode.Output)
		
		'***Version Number - used to check proper .ini file
		PrintLine(FILE_NO, VER_NO)
		
		'*** save the program version number used to build this file
		PrintLine(FILE_NO, (FNCT_GLOBAL.PRGM_VER))
		
		'*** save current info
		PrintLine(FILE_NO, (FNCT_CVAL.Cval_Str(DAT_KNOWN.Text)))
		' Units are stored by their display text rather than by item data, and the readers select
		' them again by that text.
		PrintLine(FILE_NO, (UNIT_LST_KNOWN.Text))
		PrintLine(FILE_NO, (UNIT_LST_CONV.Text))
		
		
		FileClose((FILE_NO))
		On Error GoTo 0
		Exit Sub
SAVE_ERR:
		FileClose(FILE_NO)
		MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
	End Sub
	''' <summary>
	''' Reads the oldest layout with Input, which splits on commas as well as line ends. One leading
	''' field is discarded, then the value and both unit names follow, and each unit name goes
	''' through Convert_Legacy_Units before it is selected. Read errors are skipped, so a short file
	''' does not raise an error to the caller.
	''' </summary>
	Public Sub Get_GC40(ByRef DATAFILE As String)
		
		Dim FILE_NO As Short
		Dim TEMP_VAL As String
		
		
		
		TEMP_VAL = ""
		
		On Error Resume Next
		FILE_NO = FreeFile
		FileOpen(FILE_NO, DATAFILE, OpenMode.Input)
		
		
		Input(FILE_NO, TEMP_VAL)
		
		
		Input(FILE_NO, TEMP_VAL)
		
		' Setting the text fires TextChanged, which recalculates only if FIRST_PAINT is already
		' nonzero.
		DAT_KNOWN.Text = TEMP_VAL
		
		Input(FILE_NO, TEMP_VAL)
		
		TEMP_VAL = FNCT_UNITS.Convert_Legacy_Units(TEMP_VAL)
		
		' The known unit is selected first so that its SelectedIndexChanged handler rebuilds the
		' target list for that group before the target unit is looked up in it.
		Call FNCT_LIST.Set_List(UNIT_LST_KNOWN, TEMP_VAL)
		
		Input(FILE_NO, TEMP_VAL)
		
		TEMP_VAL = FNCT_UNITS.Convert_Legacy_Units(TEMP_VAL)
		
		Call FNCT_LIST.Set_List(UNIT_LST_CONV, TEMP_VAL)
		
		
		FileClose((FILE_NO))
		On Error GoTo 0
	End Sub
	
	''' <summary>
	''' Same fields as the oldest layout, but it first drops two whole header lines and then skips a
	''' block of stored decimal settings whose size is given by two leading counts.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String)
		
		Dim FILE_NO As Short
		Dim TEMP_VAL As String
		
		Dim LINE_IN As String
		Dim INDEX As Short
		
		Dim FIRST_DEC As Short
		Dim LAST_DEC As Short
		
		'*** open the data file
		On Error Resume Next
		FILE_NO = FreeFile
		FileOpen(FILE_NO, DATAFILE, OpenMode.Input)
		
		LINE_IN = LineInput((FILE_NO)) 'version number
		LINE_IN = LineInput((FILE_NO)) 'program version number
		
		'*** added
		Input(FILE_NO, FIRST_DEC) 'first and last decimal values
		Input(FILE_NO, LAST_DEC)
		' Skips LAST_DEC + 1 fields and then FIRST_DEC - 99 more. For example, LAST_DEC = 3 and
		' FIRST_DEC = 102 skip 4 fields and then 3; if FIRST_DEC is below 100 the second loop does
		' not run.
		For INDEX = 0 To LAST_DEC
			Input(FILE_NO, TEMP_VAL) 'dimension count
		Next INDEX
		For INDEX = 100 To FIRST_DEC
			Input(FILE_NO, TEMP_VAL) 'dimension count
		Next INDEX
		'**end added
		
		Input(FILE_NO, TEMP_VAL)
		
		DAT_KNOWN.Text = TEMP_VAL
		
		Input(FILE_NO, TEMP_VAL)
		
		TEMP_VAL = FNCT_UNITS.Convert_Legacy_Units(TEMP_VAL)
		
		Call FNCT_LIST.Set_List(UNIT_LST_KNOWN, TEMP_VAL)
		
		Input(FILE_NO, TEMP_VAL)
		
		TEMP_VAL = FNCT_UNITS.Convert_Legacy_Units(TEMP_VAL)
		
		Call FNCT_LIST.Set_List(UNIT_LST_CONV, TEMP_VAL)
		
		
		FileClose((FILE_NO))
		On Error GoTo 0
	End Sub
	
	Private Sub Calculate_OLD()
		
		Dim CF As Single
		Dim TA1 As Single
		Dim TA2 As Single
		
		Dim BOOL_K As Short
		Dim UNIT_K As String
		Dim UNIT_C As String
		Dim CONV_FORMAT As String
		
		UNIT_K = ""
		UNIT_C = ""
		
		CONV_FORMAT = ""
		
		
		BOOL_K = 0
		
		
		'***Disable SI Units
		'*** the deal with the known units
		
		Select Case FNCT_LIST.Get_List_Itemdata(UNIT_LST_KNOWN)
			
			Case 900
				'longitude units
				TA1 = FNCT_CALCFACT.Calc_Fact("AUS_LG", UNIT_LST_KNOWN.Text, 0)
			Case 100
				TA1 = FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_KNOWN.Text, 0)
			Case 200
				'*** heating value
				
				TA1 = FNCT_CALCFACT.Calc_Fact("HVUS", UNIT_LST_KNOWN.Text, 0)
			Case 300
				'*** pressure
				
				TA1 = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_KNOWN.Text, 0)
			Case 400
				'*** flow rate
				
				TA1 = FNCT_CALCFACT.Calc_Fact("QUS", UNIT_LST_KNOWN.Text, 0)
			Case 500
				TA1 = FNCT_CALCFACT.Calc_Fact("VOLUS", UNIT_LST_KNOWN.Text, 0)
			Case 600
				'*** volume
				
				TA1 = FNCT_CALCFACT.Calc_Fact("VUS", UNIT_LST_KNOWN.Text, 0)
			Case 700
				'*** Temperature
				
				UNIT_K = UNIT_LST_KNOWN.Text
				BOOL_K = - 1
				
			Case 800
				' velocity
				
				TA1 = FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_KNOWN.Text, 0)
			Case 1100
				'*** weight
				
				TA1 = FNCT_CALCFACT.Calc_Fact("WTUS", UNIT_LST_KNOWN.Text, 0)
			Case 1200
				'*** specific wt
				
				TA1 = FNCT_CALCFACT.Calc_Fact("WT/LUS", UNIT_LST_KNOWN.Text, 0)
			Case 1700
				'*** x value
				
				TA1 = FNCT_CALCFACT.Calc_Fact("XUS", UNIT_LST_KNOWN.Text, 0)
			Case 1600
				'*** energy
				TA1 = FNCT_CALCFACT.Calc_Fact("ENERGY", UNIT_LST_KNOWN.Text, 0)
			Case 1000
				'*** density
				TA1 = FNCT_CALCFACT.Calc_Fact("DENSITY", UNIT_LST_KNOWN.Text, 0)
			Case 1300
				TA1 = FNCT_CALCFACT.Calc_Fact("DENSITY_WT", UNIT_LST_KNOWN.Text, 0)
				
			Case 1800
				TA1 = FNCT_CALCFACT.Calc_Fact("POWER", UNIT_LST_KNOWN.Text, 0)
			Case 1900
				TA1 = FNCT_CALCFACT.Calc_Fact("MOMENT", UNIT_LST_KNOWN.Text, 0)
				
			Case 1400
				'*** time
				
				TA1 = FNCT_CALCFACT.Calc_Fact("TIMEUS", UNIT_LST_KNOWN.Text, 0)
			Case Else
				TA1 = 1
		End Select
		'*** dealt with the known units
		
		' deal with the conversion units
		Select Case FNCT_LIST.Get_List_Itemdata(UNIT_LST_CONV)
			Case 900
				'longitude units
				
				TA2 = FNCT_CALCFACT.Calc_Fact("AUS_LG", UNIT_LST_CONV.Text, 0)
			Case 100
				TA2 = FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_CONV.Text, 0)
			Case 200
				'*** heating value
				
				TA2 = FNCT_CALCFACT.Calc_Fact("HVUS", UNIT_LST_CONV.Text, 0)
			Case 300
				'*** pressure
				
				TA2 = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_CONV.Text, 0)
			Case 400
				'*** flow rate
				
				TA2 = FNCT_CALCFACT.Calc_Fact("QUS", UNIT_LST_CONV.Text, 0)
			Case 500
				TA2 = FNCT_CALCFACT.Calc_Fact("VOLUS", UNIT_LST_CONV.Text, 0)
			Case 600
				'*** volume
				
				TA2 = FNCT_CALCFACT.Calc_Fact("VUS", UNIT_LST_CONV.Text, 0)
			Case 700
				'*** Temperature
				
				UNIT_C = UNIT_LST_CONV.Text
				BOOL_K = - 1
				
			Case 800
				' velocity
				
				TA2 = FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_CONV.Text, 0)
			Case 1100
				'*** weight
				
				TA2 = FNCT_CALCFACT.Calc_Fact("WTUS", UNIT_LST_CONV.Text, 0)
			Case 1200
				'*** specific wt
				
				TA2 = FNCT_CALCFACT.Calc_Fact("WT/LUS", UNIT_LST_CONV.Text, 0)
			Case 1700
				'*** x value
				
				TA2 = FNCT_CALCFACT.Calc_Fact("XUS", UNIT_LST_CONV.Text, 0)
			Case 1600
				'*** energy
				TA2 = FNCT_CALCFACT.Calc_Fact("ENERGY", UNIT_LST_CONV.Text, 0)
			Case 1000
				'*** density
				TA2 = FNCT_CALCFACT.Calc_Fact("DENSITY", UNIT_LST_CONV.Text, 0)
			Case 1300
				TA2 = FNCT_CALCFACT.Calc_Fact("DENSITY_WT", UNIT_LST_CONV.Text, 0)
				
			Case 1800
				'*** Power
				TA2 = FNCT_CALCFACT.Calc_Fact("POWER", UNIT_LST_CONV.Text, 0)
			Case 1900
				'*** moment
				TA2 = FNCT_CALCFACT.Calc_Fact("MOMENT", UNIT_LST_CONV.Text, 0)
				
			Case 1400
				'*** time
				TA2 = FNCT_CALCFACT.Calc_Fact("TIMEUS", UNIT_LST_CONV.Text, 0)
			Case Else
				TA2 = 1
		End Select
		' dealt with the conversion units
		
		If BOOL_K = 0 Then
			'*** calculate conversion factor
			CF = FNCT_CVAL.CVal(DAT_KNOWN.Text) * TA1 / TA2
		Else
			CF = FNCT_CALCFACT.Calc_T(UNIT_K, UNIT_C, FNCT_CVAL.CVal(DAT_KNOWN.Text))
		End If
		DAT_CONV.Text = Format(CF, CONV_FORMAT)
		
	End Sub
	
	''' <summary>
	''' Reads the current layout written by Save_Data. LineInput drops the tag and program version
	''' lines whole, then Input reads the value and both unit names, which are selected without
	''' legacy conversion.
	''' </summary>
	Public Sub Get_GC60(ByRef DATAFILE As String)
		
		Dim FILE_NO As Short
		Dim TEMP_VAL As String
		
		Dim LINE_IN As String
		
		TEMP_VAL = ""
		
		On Error Resume Next
		FILE_NO = FreeFile
		FileOpen(FILE_NO, DATAFILE, OpenMode.Input)
		
		LINE_IN = LineInput((FILE_NO)) 'version number
		LINE_IN = LineInput((FILE_NO)) 'program version number
		
		Input(FILE_NO, TEMP_VAL)
		
		DAT_KNOWN.Text = TEMP_VAL
		
		Input(FILE_NO, TEMP_VAL)
		
		' Known unit before target unit, so the target list already holds the right group when the
		' saved target name is selected.
		Call FNCT_LIST.Set_List(UNIT_LST_KNOWN, TEMP_VAL)
		
		Input(FILE_NO, TEMP_VAL)
		
		Call FNCT_LIST.Set_List(UNIT_LST_CONV, TEMP_VAL)
		
		
		FileClose((FILE_NO))
		On Error GoTo 0
	End Sub
	
	Private Sub DAT_KNOWN_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_KNOWN.Enter
		Call FNCT_FORMS.Form_Got_Focus(sender)
	End Sub
	Private Sub DAT_KNOWN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_KNOWN.KeyPress
		' The return of Form_Key_Press_Clear is compared with 13, the carriage-return code, so
		' pressing Enter in the value box or in either list forces a recalculation.
		If FNCT_FORMS.Form_Key_Press_Clear(Me, e, False) = 13 Then
			Call Calculate()
		End If
	End Sub
	Private Sub UNIT_LST_CONV_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_CONV.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, e, False) = 13 Then
			Call Calculate()
		End If
	End Sub
	Private Sub UNIT_LST_KNOWN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_KNOWN.KeyPress
		If FNCT_FORMS.Form_Key_Press_Clear(Me, e, False) = 13 Then
			Call Calculate()
		End If
	End Sub
	Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
		'***display the online help file
		Call FNCT_HELP.Show_Help_PDF((Me.Name))
	End Sub
	
	Private Sub CMD_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click
		'***close the form
		Me.Close()
	End Sub
	
	''' <summary>
	''' Recalculates on every edit of the value once loading has finished.
	''' </summary>
	Private Sub DAT_KNOWN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_KNOWN.TextChanged
		If FIRST_PAINT Then
			'***redraw the form
			Call Calculate()
		End If
	End Sub
	
	''' <summary>
	''' Maps the known unit's item data to its group name. Codes not listed leave GROUP_1 as it was,
	''' so no rebuild happens for them.
	''' </summary>
	Private Sub UNIT_LST_KNOWN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_KNOWN.SelectedIndexChanged
		
		Dim TEMP_GROUP As String
		
		
		TEMP_GROUP = GROUP_1
		
		Select Case FNCT_LIST.Get_List_Itemdata(UNIT_LST_KNOWN)
			
			Case 100
				GROUP_1 = "LUS"
			Case 200
				GROUP_1 = "HVUS"
			Case 300
				GROUP_1 = "PUS"
			Case 400
				GROUP_1 = "QUS"
			Case 500
				GROUP_1 = "VOLUS" 
			Case 600
				GROUP_1 = "VUS"
			Case 700
				GROUP_1 = "TUS"
			Case 800
				GROUP_1 = "VELUS"
			Case 900
				GROUP_1 = "AUS"
			Case 1000
				GROUP_1 = "DENSITY"
			Case 1300
				GROUP_1 = "DENSITY_WT"
				
			Case 1100
				GROUP_1 = "WTUS"
			Case 1200
				GROUP_1 = "WT/LUS"
			Case 1600
				GROUP_1 = "ENERGY"
				
			Case 1700
				GROUP_1 = "XUS"
			Case 1800
				GROUP_1 = "POWER"
			Case 1900
				GROUP_1 = "MOMENT"
			Case 1400
				GROUP_1 = "TIMESUS"
				
		End Select
		
		' On a group change the target list is refilled with the group's units, plus the LUS_EX
		' entries for LUS and the AUS_LG entries for AUS. It is then set to the known unit's name,
		' so the target starts on the same unit where that name is in the list.
		If TEMP_GROUP <> GROUP_1 Then
			Call FNCT_LIST.Make_List_Units(UNIT_LST_CONV, GROUP_1, - 1)
			
			Select Case GROUP_1
				Case "LUS"
					Call FNCT_LIST.Make_List_Units(UNIT_LST_CONV, "LUS_EX", 0)
				Case "AUS"
					Call FNCT_LIST.Make_List_Units(UNIT_LST_CONV, "AUS_LG", 0)
			End Select
			
			Call FNCT_LIST.Set_List(UNIT_LST_CONV, UNIT_LST_KNOWN.Text)
		End If
		
		' recalculate
		If FIRST_PAINT Then
			'***redraw the form
			Call Calculate()
		End If
		
	End Sub
	
	''' <summary>
	''' Changing the target cannot change the group, so only a recalculation is needed here.
	''' </summary>
	Private Sub UNIT_LST_CONV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_CONV.SelectedIndexChanged
		If FIRST_PAINT Then
			'***redraw the form
			Call Calculate()
		End If
	End Sub
	''' <summary>
	''' Focus is set in Shown rather than in Load because a control cannot take focus before its
	''' form is visible.
	''' </summary>
	Private Sub CalcUnits_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
		DAT_KNOWN.Focus()
	End Sub
	
	''' <summary>
	''' Dispatches on the format tag passed in. The GC40 tag, the GC50 tag and VER_NO each run the
	''' matching reader and return 1; "CANCEL" returns 0 with nothing read; any other tag returns
	''' -1.
	''' </summary>
	Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
		
		Dim RET_VAL As Short
		
		RET_VAL = 0
		
		Select Case ver_str
			Case "GC40_UNT"
				Call Get_GC40(filename)
				RET_VAL = 1
			Case "GC50_UNT"
				Call Get_GC50(filename)
				RET_VAL = 1
			Case VER_NO
				Call Get_GC60(filename)
				RET_VAL = 1
			Case "CANCEL"
				' do nothing
			Case Else
				' file error
				RET_VAL = - 1
		End Select
		
		File_Router = RET_VAL
	End Function
	
	Private Sub CMD_CON_MEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
		
		'***display the context menu
		Call FNCT_FORMS.Show_Context_Menu((CON_MEN), (sender))
	End Sub
	Private Sub MENU_OPEN_DUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
		
		' The new form's constructor already sets the main LantaNia window as its MDI parent and
		' shows that window.
		Dim FORM_B As New CalcUnits
		
		
		' Open_Duplicate_Form receives both this form and the new copy.
		Call FNCT_FORMS.Open_Duplicate_Form((Me), FORM_B)
		
		
	End Sub
End Class
