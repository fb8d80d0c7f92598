Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Friend Class CalcGasProp
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Loads a saved file in the GC53 layout into the form: a version string, a block of values
	''' that are read and thrown away, 24 component percentages, two unit names, a method code, four
	''' result values, five check states, the general-purpose fields, four title lines and the
	''' notes. Each read must stay in this order, because every Input call continues where the
	''' previous one stopped.
	''' </summary>
	Sub Get_GC53(ByRef FILENAME As String)
		Dim FILE_NO, LOOP_A, LOOP_B As Short
		' Reused as a scratch string: it first takes the version tag, then each unit name read
		' later.
		Dim LOCAL_DP_UNIT_LIST As String = ""


		' A failed open or read closes the file and shows a message, so a short
		' or malformed file does not look like a successful load.
		On Error GoTo LOAD_ERR

		CALC_OK = 0

		' FreeFile returns an unused file number, so opening this file does not clash with any
		' other file already open.
		FILE_NO = FreeFile

		FileOpen(FILE_NO, FILENAME, OpenMode.Input)

		'READ THE VERSION NUMBER
		Input(FILE_NO, LOCAL_DP_UNIT_LIST)

		Dim HOLD_SINGLE As Single

		'READ AND IGNORE THIS FROM ANCIENT VERSION
		Dim X As Short
		Dim Y As Short
		' Y and X only give the size of the block to skip. The first loop reads X+1 values (X=3
		' reads four). The second reads Y-99 values (Y=102 reads three) and none when Y is below
		' 100.
		Input(FILE_NO, Y)
		Input(FILE_NO, X)
		Dim DUMMY As Short
		For LOOP_A = 0 To X
			Input(FILE_NO, DUMMY)
		Next LOOP_A
		For LOOP_A = 100 To Y
			Input(FILE_NO, DUMMY)
		Next LOOP_A

		'READ CALCULATION VALUES
		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			' A stored zero leaves the field blank instead of showing 0. Otherwise the value shows
			' with at least one whole digit and up to ten decimals, so 2 shows as "2" and 0.5 as
			' "0.5". The 24 components always come in this fixed order, the same order
			' Calc_Comp_Total uses.
			DAT_METHANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_METHANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_ETHYLENE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_ETHYLENE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_ETHANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_ETHANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_PROPANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_PROPANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			' Setting this text raises TextChanged whenever the value changes, so the component
			' total is worked out again while loading is still in progress.
			DAT_IBUTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_IBUTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_NBUTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_NBUTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_IPENTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_IPENTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_NPENTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_NPENTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HEXANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HEXANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HEPTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HEPTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_OCTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_OCTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_NONANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_NONANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_DECANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_DECANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_AIR.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_AIR.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_WATER.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_WATER.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_ARGON.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_ARGON.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_CMONOXIDE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_CMONOXIDE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_CDIOXIDE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_CDIOXIDE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HSULFIDE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HSULFIDE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HELIUM.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HELIUM.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HYDROGEN.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HYDROGEN.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_NITROGEN.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_NITROGEN.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_OXYGEN.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_OXYGEN.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_OTHER.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_OTHER.Text = ""
		End If

		'READ LIST SETTINGS
		Input(FILE_NO, LOCAL_DP_UNIT_LIST)
		' The stored unit names go through Convert_Legacy_Units before Set_List uses them to
		' choose the list entry.
		LOCAL_DP_UNIT_LIST = Convert_Legacy_Units(LOCAL_DP_UNIT_LIST)
		Set_List(UNIT_LST_HVUS, LOCAL_DP_UNIT_LIST)

		Input(FILE_NO, LOCAL_DP_UNIT_LIST)
		LOCAL_DP_UNIT_LIST = Convert_Legacy_Units(LOCAL_DP_UNIT_LIST)
		Set_List(UNIT_LST_VISUS, LOCAL_DP_UNIT_LIST)

		Input(FILE_NO, LOOP_B)
		' The method is stored as a number and goes to Set_List_Itemdata, not as a list position.
		Set_List_Itemdata(LST_METHOD, LOOP_B)

		'READ AND SET THE CHECK BOX SETTINGS
		Input(FILE_NO, HOLD_SINGLE)
		' The four result values are written even when they are zero, so a zero shows as "0" here
		' rather than as a blank field.
		DAT_HV.Text = Format(HOLD_SINGLE, "0.##########")

		Input(FILE_NO, HOLD_SINGLE)
		DAT_VIS.Text = Format(HOLD_SINGLE, "0.##########")

		Input(FILE_NO, HOLD_SINGLE)
		DAT_SG.Text = Format(HOLD_SINGLE, "0.##########")

		Input(FILE_NO, HOLD_SINGLE)
		DAT_CPCV.Text = Format(HOLD_SINGLE, "0.##########")

		Input(FILE_NO, HOLD_SINGLE)
		' The stored number becomes the CheckState value directly: 0 is unchecked, 1 checked and 2
		' indeterminate.
		CK_HV.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			' The handler is called directly when the box is unchecked. Its unchecked handling
			' then runs even if the box was already clear and setting CheckState raised no event.
			CK_HV_CheckStateChanged(CK_HV, New System.EventArgs())
		End If

		Input(FILE_NO, HOLD_SINGLE)
		CK_VIS.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			CK_VIS_CheckStateChanged(CK_VIS, New System.EventArgs())
		End If

		Input(FILE_NO, HOLD_SINGLE)
		CK_SG.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			CK_SG_CheckStateChanged(CK_SG, New System.EventArgs())
		End If

		Input(FILE_NO, HOLD_SINGLE)
		CK_CPCV.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			CK_CPCV_CheckStateChanged(CK_CPCV, New System.EventArgs())
		End If

		Input(FILE_NO, HOLD_SINGLE)
		CK_REAL.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			CK_REAL_CheckStateChanged(CK_REAL, New System.EventArgs())
		End If

		'READ THE GENERAL PURPOSE FIELDS
		Read_GP_GC60(FILE_NO, GP, 0)

		'READ THE TITLES AND NOTES
		LOCAL_TITLE = LineInput(FILE_NO)
		LOCAL_PROJECT = LineInput(FILE_NO)
		LOCAL_PREPARED = LineInput(FILE_NO)
		LOCAL_REVIEWED = LineInput(FILE_NO)
		' The notes are read only after the four title lines, because CalcNotes.Notes_IO carries
		' on from the current position in the file.
		LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)

		' Reached only when every read succeeded; a failed read closes the file in LOAD_ERR.
		FileClose(FILE_NO)

		On Error GoTo 0
		Exit Sub

LOAD_ERR:
		FileClose(FILE_NO)
		MsgBox("Error Reading Calculation File " & FILENAME & ".", MsgBoxStyle.Critical, "LantaNia Error...")

	End Sub

	Private Sub UNIT_LST_HVUS_SelectedIndexChanged(Eventsender As System.Object, eventArgs As System.EventArgs) Handles UNIT_LST_HVUS.SelectedIndexChanged
		' Changing the heating-value unit calls Clear_Form.
		Clear_Form()
	End Sub


	Private Sub UNIT_LST_HVUS_KeyPress(Eventsender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_HVUS.KeyPress
		' Form_Key_Press_Clear returns 13, the Enter key's character code, when Enter is pressed.
		' That keystroke starts a recalculation.
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			CK_Calc()
		End If
	End Sub

	Private Sub UNIT_LST_VISUS_SelectedIndexChanged(Eventsender As System.Object, eventArgs As System.EventArgs) Handles UNIT_LST_VISUS.SelectedIndexChanged
		' Changing the viscosity unit calls Clear_Form, just as the heating-value list does.
		Clear_Form()
	End Sub

	Private Sub UNIT_LST_VISUS_KeyPress(Eventsender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VISUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			CK_Calc()
		End If
	End Sub

	''' <summary>
	''' Loads the GC60 layout and the current layout. It has no skip block, and it reads a
	''' description line whole and then discards it by overwriting it. From there the order matches
	''' Get_GC53. verno only chooses which form of the general-purpose fields Read_GP_GC60 reads.
	''' </summary>
	Sub Get_GC60(ByRef FILENAME As String, ByVal verno As Short)
		Dim FILE_NO, LOOP_B As Short
		Dim LOCAL_DP_UNIT_LIST As String = ""

		' As in Get_GC53, a failed open or read closes the file and shows a
		' message.
		On Error GoTo LOAD_ERR

		CALC_OK = 0

		FILE_NO = FreeFile

		FileOpen(FILE_NO, FILENAME, OpenMode.Input)


		'READ THE VERSION NUMBER
		Input(FILE_NO, LOCAL_DP_UNIT_LIST)

		'READ THE DESCRIPTION
		LOCAL_DP_UNIT_LIST = LineInput(FILE_NO)

		'READ CALCULATION VALUES
		Dim HOLD_SINGLE As Single

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_METHANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_METHANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_ETHYLENE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_ETHYLENE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_ETHANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_ETHANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_PROPANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_PROPANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_IBUTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_IBUTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_NBUTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_NBUTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_IPENTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_IPENTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_NPENTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_NPENTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HEXANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HEXANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HEPTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HEPTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_OCTANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_OCTANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_NONANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_NONANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_DECANE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_DECANE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_AIR.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_AIR.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_WATER.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_WATER.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_ARGON.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_ARGON.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_CMONOXIDE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_CMONOXIDE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_CDIOXIDE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_CDIOXIDE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HSULFIDE.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HSULFIDE.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HELIUM.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HELIUM.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_HYDROGEN.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_HYDROGEN.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_NITROGEN.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_NITROGEN.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_OXYGEN.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_OXYGEN.Text = ""
		End If

		Input(FILE_NO, HOLD_SINGLE)
		If HOLD_SINGLE <> 0 Then
			DAT_OTHER.Text = Format(HOLD_SINGLE, "0.##########")
		Else
			DAT_OTHER.Text = ""
		End If

		'READ LIST SETTINGS
		Input(FILE_NO, LOCAL_DP_UNIT_LIST)
		' Unlike in Get_GC53, the unit names are passed to Set_List as they were stored, with no
		' legacy conversion.
		Set_List(UNIT_LST_HVUS, LOCAL_DP_UNIT_LIST)

		Input(FILE_NO, LOCAL_DP_UNIT_LIST)
		Set_List(UNIT_LST_VISUS, LOCAL_DP_UNIT_LIST)

		Input(FILE_NO, LOOP_B)
		Set_List_Itemdata(LST_METHOD, LOOP_B)

		'READ AND SET THE CHECK BOX SETTINGS
		Input(FILE_NO, HOLD_SINGLE)
		DAT_HV.Text = Format(HOLD_SINGLE, "0.##########")

		Input(FILE_NO, HOLD_SINGLE)
		DAT_VIS.Text = Format(HOLD_SINGLE, "0.##########")

		Input(FILE_NO, HOLD_SINGLE)
		DAT_SG.Text = Format(HOLD_SINGLE, "0.##########")

		Input(FILE_NO, HOLD_SINGLE)
		DAT_CPCV.Text = Format(HOLD_SINGLE, "0.##########")

		Input(FILE_NO, HOLD_SINGLE)
		CK_HV.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			CK_HV_CheckStateChanged(CK_HV, New System.EventArgs())
		End If

		Input(FILE_NO, HOLD_SINGLE)
		CK_VIS.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			CK_VIS_CheckStateChanged(CK_VIS, New System.EventArgs())
		End If

		Input(FILE_NO, HOLD_SINGLE)
		CK_SG.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			CK_SG_CheckStateChanged(CK_SG, New System.EventArgs())
		End If

		Input(FILE_NO, HOLD_SINGLE)
		CK_CPCV.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			CK_CPCV_CheckStateChanged(CK_CPCV, New System.EventArgs())
		End If

		Input(FILE_NO, HOLD_SINGLE)
		CK_REAL.CheckState = CInt(HOLD_SINGLE)
		If HOLD_SINGLE = 0 Then
			CK_REAL_CheckStateChanged(CK_REAL, New System.EventArgs())
		End If

		'READ THE GENERAL PURPOSE FIELDS
		If verno > 60 Then
			' File_Router passes 61 for the current version, which selects flag 1 here. GC60 files
			' arrive with 60 and take flag 0, the same flag Get_GC53 uses.
			Read_GP_GC60(FILE_NO, GP, 1)
		Else
			Read_GP_GC60(FILE_NO, GP, 0)
		End If

		'READ THE TITLES AND NOTES
		LOCAL_TITLE = LineInput(FILE_NO)
		LOCAL_PROJECT = LineInput(FILE_NO)
		LOCAL_PREPARED = LineInput(FILE_NO)
		LOCAL_REVIEWED = LineInput(FILE_NO)
		LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)

		FileClose(FILE_NO)

		On Error GoTo 0
		Exit Sub

LOAD_ERR:
		FileClose(FILE_NO)
		MsgBox("Error Reading Calculation File " & FILENAME & ".", MsgBoxStyle.Critical, "LantaNia Error...")

	End Sub

	''' <summary>
	''' Each field goes through CVal, the 24 values are summed in the same order the files store
	''' them, and the sum goes to DAT_TOTAL using the format string in FNCT_DEC.DEC(35). For
	''' example, 90 methane, 6 ethane and 4 nitrogen give a total of 100.
	''' </summary>
	Public Sub Calc_Comp_Total()
		' Totals the gas components and displays the total in "Total" field
		Dim SIDX As Short
		Dim TOTAL As Single
		' The array has 24 elements, indexes 0 through 23, one for each component field.
		Dim CURRENT(23) As Single

		' Get component values from form
		CURRENT(0) = CVal(DAT_METHANE.Text)
		CURRENT(1) = CVal(DAT_ETHYLENE.Text)
		CURRENT(2) = CVal(DAT_ETHANE.Text)
		CURRENT(3) = CVal(DAT_PROPANE.Text)
		CURRENT(4) = CVal(DAT_IBUTANE.Text)
		CURRENT(5) = CVal(DAT_NBUTANE.Text)
		CURRENT(6) = CVal(DAT_IPENTANE.Text)
		CURRENT(7) = CVal(DAT_NPENTANE.Text)
		CURRENT(8) = CVal(DAT_HEXANE.Text)
		CURRENT(9) = CVal(DAT_HEPTANE.Text)
		CURRENT(10) = CVal(DAT_OCTANE.Text)
		CURRENT(11) = CVal(DAT_NONANE.Text)
		CURRENT(12) = CVal(DAT_DECANE.Text)
		CURRENT(13) = CVal(DAT_AIR.Text)
		CURRENT(14) = CVal(DAT_WATER.Text)
		CURRENT(15) = CVal(DAT_ARGON.Text)
		CURRENT(16) = CVal(DAT_CMONOXIDE.Text)
		CURRENT(17) = CVal(DAT_CDIOXIDE.Text)
		CURRENT(18) = CVal(DAT_HSULFIDE.Text)
		CURRENT(19) = CVal(DAT_HELIUM.Text)
		CURRENT(20) = CVal(DAT_HYDROGEN.Text)
		CURRENT(21) = CVal(DAT_NITROGEN.Text)
		CURRENT(22) = CVal(DAT_OXYGEN.Text)
		CURRENT(23) = CVal(DAT_OTHER.Text)

		' Total gas components
		TOTAL = 0
		For SIDX = 0 To 23
			TOTAL = TOTAL + CURRENT(SIDX)
		Next SIDX

		' Display total in total field
		DAT_TOTAL.Text = Format(TOTAL, FNCT_DEC.DEC(35).FORMAT_STR)
		' Every total sets CHANGED to 1, including the totals that field edits trigger while a
		' file is loading.
		CHANGED = 1
	End Sub

	''' <summary>
	''' When the box is checked, Set_Calc is called with 0 and the paired text box gets focus. When
	''' it is unchecked, Set_Calc is called with 1 and the form recalculates straight away.
	''' </summary>
	Private Sub CK_Click(ByRef CK As System.Windows.Forms.CheckBox, ByRef DAT As System.Windows.Forms.TextBox)
		If CK.Checked Then
			Set_Calc(DAT, 0, 0, TT)
			'UPGRADE_NOTE: On Error Resume Next ignores any errors. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
			On Error Resume Next
			' Errors are ignored only around the focus request, so a text box that cannot take
			' focus does not stop the click.
			DAT.Focus()
			' Restores normal error handling, so errors from Set_Calc or CK_Calc in the other
			' branch are still raised.
			On Error GoTo 0
		Else
			Set_Calc(DAT, 1, 0, TT)
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_KeyPress(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_HV.KeyPress, DAT_VIS.KeyPress, DAT_SG.KeyPress, DAT_CPCV.KeyPress
		' Works like the unit-list handlers, except that False is passed here where those pass
		' True.
		If Form_Key_Press_Clear(Me, e, False) = 13 Then
			CK_Calc()
		End If
	End Sub

	Private Sub DAT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_HV.Enter, DAT_VIS.Enter, DAT_SG.Enter, DAT_CPCV.Enter
		' All four result boxes send their focus to Form_Got_Focus, along with the box that
		' received it.
		Form_Got_Focus(sender)
	End Sub

	Private Sub CalcGasProp_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		' Shown fires after the form is first displayed, so the focus request reaches methane, the
		' first component field.
		DAT_METHANE.Focus()
	End Sub

	Private Sub DAT_IBUTANE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_IBUTANE.TextChanged
		' Any change to the isobutane text works out the component total again.
		Calc_Comp_Total()
	End Sub

	''' <summary>
	''' Returns 0 when the user cancels, -1 for a version tag it does not recognise, and 1 after a
	''' loader has run. Select Case takes the first case that matches, so VER_NO is only used when
	''' it differs from every earlier tag. A loader that fails to open or read its file shows a message;
	''' a result of 1 only means a loader was called.
	''' </summary>
	Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
		' Open and load file based on version number passed
		File_Router = 0
		Select Case ver_str
			Case "GC40_PRP"
				Get_GC40(filename)
			Case "GC53_PRP"
				Get_GC53(filename)
			Case "GC54_PRP"
				Get_GC54(filename)
			Case "GC60_PRP"
				Get_GC60(filename, 60)
			Case VER_NO
				' The current version uses the GC60 reader with 61, which turns on the newer
				' general-purpose field form.
				Get_GC60(filename, 61)
			Case "CANCEL"
				Exit Function
			Case Else
				File_Router = -1 ' unrecognized file version
				Exit Function
		End Select
		File_Router = 1
	End Function

	Private Sub CMD_CON_MEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
		' Opens the CON_MEN menu from the button that was clicked.
		Show_Context_Menu(CON_MEN, sender)
	End Sub

	Private Sub MENU_OPEN_DUP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
		' A new CalcGasProp instance is created, and Open_Duplicate_Form receives both this form
		' and the new one.
		Dim dupform As New CalcGasProp()
		Open_Duplicate_Form(Me, dupform)
	End Sub

End Class
