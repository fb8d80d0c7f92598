Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcExternal
	Inherits System.Windows.Forms.Form

	'''''''''''''''''
	'NOTES Variables
	'''''''''''''''''''''''''''''''''''
	'Current Calculation Parameters

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Marks one label/input pair as the result. All six calc labels and inputs are first set back
    ''' to flag 0, then only the pair passed in is set to 1, so at most one field is marked at a
    ''' time. LBL and DAT are late-bound (Option Strict Off), so any control with a Tag and Focused
    ''' will do.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)
		
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_DEPTH, 0)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_LOAD, 0)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_OD, 0)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_PMAX, 0)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_STRESS, 0)
		FNCT_FORMS.Set_Font_Underline(CALC_LBL_WIDTH, 0)
		FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_OD, 0, TT)
		FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_PMAX, 0, TT)
		FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_WIDTH, 0, TT)
		FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_DEPTH, 0, TT)
		FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_LOAD, 0, TT)
		FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_STRESS, 0, TT)
		
		FNCT_FORMS.Set_Calc(DAT_LST_OD, 0, 4, TT)
		FNCT_FORMS.Set_Calc(DAT_P, 0, 0, TT)
		FNCT_FORMS.Set_Calc(DAT_WIDTH, 0, 0, TT)
		FNCT_FORMS.Set_Calc(DAT_DEPTH, 0, 0, TT)
		FNCT_FORMS.Set_Calc(DAT_LOAD, 0, 3, TT)
		FNCT_FORMS.Set_Calc(DAT_COMBINE, 0, 0, TT)
		
		' Only methods 0, 1 and 5 use the label's Tag to decide which buttons are enabled. Every
		' other method leaves CALC_ITEM as it was and enables all three buttons.
		Select Case CALC_METHOD
			Case 0, 1, 5
				CALC_ITEM = LBL.Tag
				
				Select Case CALC_ITEM
					' A tag of 0 turns off both pipe buttons and leaves the load button on. A tag
					' of 13 turns off only the load button. Any other tag enables all three.
					Case 0
						CMD_SEL_PIPE.Enabled = False
						CMD_PIPE_INFO.Enabled = False
						CMD_LOAD.Enabled = True
					Case 13
						CMD_SEL_PIPE.Enabled = True
						CMD_PIPE_INFO.Enabled = True
						CMD_LOAD.Enabled = False
					Case Else
						CMD_SEL_PIPE.Enabled = True
						CMD_PIPE_INFO.Enabled = True
						CMD_LOAD.Enabled = True
				End Select
			Case Else
				CMD_SEL_PIPE.Enabled = True
				CMD_PIPE_INFO.Enabled = True
				CMD_LOAD.Enabled = True
		End Select
		
		' Set after the reset loop above, so the chosen label keeps its mark.
		FNCT_FORMS.Set_Font_Underline(LBL, 1)
		FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
		
		FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
		' The wall-thickness state is rebuilt each time the result field changes.
		Set_Wall_T()
		
		' Moves focus forward in tab order, tab stops only, into nested controls and wrapping at
		' the end. This keeps the caret out of the field that was just marked.
		If DAT.Focused Then Me.SelectNextControl(DAT, True, True, True, True)
		
		Clear_Form()
	End Sub
	
	''' <summary>
	''' Loads a saved calculation. Each read must match the writer's order exactly, because every
	''' Input and LineInput takes the next item with no keys. Some values are read into locals and
	''' applied only after the file is closed and the option handlers and Calc_Click have run. This
	''' way, the saved values replace anything those calls put into the same controls.
	''' </summary>
	Public Sub Get_GC60(ByRef DATAFILE As String)
		Dim FILE_NUM As Short
		Dim T_OUT As Short
		Dim RADIO_TEMP As Single
		Dim DAT_LOAD2 As String
		Dim TEMP_S As String
		Dim TEMP_T As String
		Dim TEMP_I As String
		Dim TEMP_GU As String
		Dim TEMP_FA As Single
		Dim TEMP_ML As Short
		
		Dim T As String = ""
		
		' A missing file or a bad or short read does not stop the load. The failing statement is
		' skipped, the next one runs, and controls that are not reached keep their current
		' contents.
		On Error Resume Next
		CALC_OK = 0
		
		FILE_NUM = FreeFile
		FileOpen(FILE_NUM, DATAFILE, OpenMode.Input)
		' The first item is read and the rest of that line is discarded.
		Input(FILE_NUM, T)
		T = LineInput(FILE_NUM)
		
		' Fifteen numbers follow in fixed order: thickness, CYS, MOE, pressure, SMYS, width,
		' depth, fill 1, distance, load, water, NSM, fill 2, area, combined stress. The format
		' keeps at least one integer digit and up to ten decimals without trailing zeros, so 0.25
		' shows as "0.25" and 12 as "12".
		Input(FILE_NUM, RADIO_TEMP)
		DAT_THICK.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_CYS.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_MOE.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_P.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_SMYS.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_WIDTH.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_DEPTH.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_FILL1.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_DIST.Text = Format(RADIO_TEMP, "0.##########")
		
		Input(FILE_NUM, RADIO_TEMP)
		' The load is held back here and written to DAT_LOAD after the file is closed.
		DAT_LOAD2 = Format(RADIO_TEMP, "0.##########")
		
		Input(FILE_NUM, RADIO_TEMP)
		DAT_WATER.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_NSM.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_FILL2.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_AREA.Text = Format(RADIO_TEMP, "0.##########")
		Input(FILE_NUM, RADIO_TEMP)
		DAT_COMBINE.Text = Format(RADIO_TEMP, "0.##########")
		' The stored factor and method value. The factor is shown only for some methods (see
		' below).
		Input(FILE_NUM, TEMP_FA)
		Input(FILE_NUM, TEMP_ML)
		FNCT_LIST.Set_List_Itemdata(LST_METHOD, TEMP_ML)
		
		T = LineInput(FILE_NUM)
		' The OD is written as raw text into the combo box. Spec and grade go through Set_List
		' instead.
		DAT_LST_OD.Text = T
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(LST_SPEC, T)
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(LST_GRADE, T)
		
		' The factor, fill and impact selections are read now but applied only after the road/rail
		' handlers and Calc_Click have run.
		TEMP_T = LineInput(FILE_NUM)
		TEMP_S = LineInput(FILE_NUM)
		TEMP_I = LineInput(FILE_NUM)
		
		T = LineInput(FILE_NUM)
		' A unit list whose selection changes here fires its SelectedIndexChanged handler. That
		' updates the linked labels and calls Clear_Form during the load.
		FNCT_LIST.Set_List(UNIT_LST_DUS, T)
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(UNIT_LST_PUS, T)
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(UNIT_LST_SMYS, T)
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(UNIT_LST_WIDTH, T)
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(UNIT_LST_DEPTH, T)
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(UNIT_LST_FILL1, T)
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(UNIT_LST_LOAD, T)
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(UNIT_LST_WATER, T)
		' The fill 2 unit sits between the water and area units in the file. Like the saved load,
		' it is applied later.
		TEMP_GU = LineInput(FILE_NUM)
		T = LineInput(FILE_NUM)
		FNCT_LIST.Set_List(UNIT_LST_AREA, T)
		
		' A nonzero value selects bore, and zero selects trench.
		Input(FILE_NUM, T_OUT)
		If T_OUT Then
			OPT_BORE.Checked = True
		Else
			OPT_TRENCH.Checked = True
		End If
		
		Input(FILE_NUM, T_OUT)
		If T_OUT Then
			OPT_ROAD.Checked = True
			' The handler is called directly because CheckedChanged does not fire when the option
			' was already checked. This way, the road or rail setup always runs.
			OPT_ROAD_CheckedChanged(OPT_ROAD, New System.EventArgs())
		Else
			OPT_RAIL.Checked = True
			OPT_RAIL_CheckedChanged(OPT_RAIL, New System.EventArgs())
		End If

        ' 0 = OD, 1 = thickness, 4 = pressure, 6 = width, 7 = depth, 13 = load, 100 = combined
        ' stress. The values 2, 3 and 5 select no label, so the current result marking stays as it
        ' is.
        Input(FILE_NUM, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 4
                Calc_Click(CALC_LBL_PMAX, DAT_P)
            Case 6
                Calc_Click(CALC_LBL_WIDTH, DAT_WIDTH)
            Case 7
                Calc_Click(CALC_LBL_DEPTH, DAT_DEPTH)
            Case 13
                Calc_Click(CALC_LBL_LOAD, DAT_LOAD)
            Case 100
                Calc_Click(CALC_LBL_STRESS, DAT_COMBINE)
            Case 2
            Case 3
            Case 5
        End Select
		
		LOCAL_TITLE = LineInput(FILE_NUM)
		LOCAL_PROJECT = LineInput(FILE_NUM)
		LOCAL_PREPARED = LineInput(FILE_NUM)
		LOCAL_REVIEWED = LineInput(FILE_NUM)
		' The notes come last and are read by CalcNotes.Notes_IO from the still-open file, so they
		' must stay before FileClose.
		LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NUM)
		
		FileClose(FILE_NUM)
		
		' The combined-stress unit follows the pressure unit, as it does in
		' UNIT_LST_PUS_SelectedIndexChanged.
		UNITS_COMBINE.Text = UNIT_LST_PUS.Text
		DAT_LOAD.Text = DAT_LOAD2
		FNCT_LIST.Set_List(LST_FACT, TEMP_T)
		FNCT_LIST.Set_List(LST_FILL, TEMP_S)
		FNCT_LIST.Set_List(LST_IMPACT, TEMP_I)
		FNCT_LIST.Set_List(UNIT_LST_FILL2, TEMP_GU)
		
        ' The saved factor fills DAT_PSMYS only for method values 2, 3 and 4. Any other method
        ' leaves DAT_PSMYS untouched.
        Select Case TEMP_ML
            Case 2, 3, 4
                DAT_PSMYS.Text = Format(TEMP_FA, "0.##########")
        End Select

        ' Normal error raising comes back here, so a failure in Set_Wall_T or Clear_Form is no
        ' longer ignored.
        On Error GoTo 0
		
		Set_Wall_T()
		Clear_Form()

    End Sub

    Private Sub UNIT_LST_AREA_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_AREA.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_AREA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_AREA.KeyPress
        ' Form_Key_Press_Clear returns the key code. 13 (Enter) starts CK_Calc. Every unit list
        ' below uses this same pattern.
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_DEPTH_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DEPTH.SelectedIndexChanged
        ' The distance label and both PPI labels all use the depth unit.
        UNITS_DIST.Text = UNIT_LST_DEPTH.Text
        UNITS_PPI_WD.Text = UNIT_LST_DEPTH.Text
        UNITS_PPI_LEN.Text = UNIT_LST_DEPTH.Text
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_DEPTH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DEPTH.KeyPress
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        ' The thickness label follows this unit, and Set_Wall_T runs again before the form is
        ' cleared.
        UNITS_THICK.Text = UNIT_LST_DUS.Text
        Set_Wall_T()
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_FILL1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_FILL1.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_FILL1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_FILL1.KeyPress
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_FILL2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_FILL2.SelectedIndexChanged
        ' The NSM label takes its unit from the fill 2 unit list.
        UNITS_NSM.Text = UNIT_LST_FILL2.Text
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_FILL2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_FILL2.KeyPress
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_LOAD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_LOAD.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_LOAD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_LOAD.KeyPress
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        UNITS_COMBINE.Text = UNIT_LST_PUS.Text
        With GRD
            ' The grid columns are renamed to carry the pressure unit. If the list shows "psi",
            ' the columns become "Value, psi" and "Limit Value, psi".
            .Columns(1).Name = "Value, " & UNIT_LST_PUS.Text
            .Columns(2).Name = "Limit Value, " & UNIT_LST_PUS.Text
        End With
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_SMYS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_SMYS.SelectedIndexChanged
        ' CYS and MOE are labelled with the SMYS unit.
        UNITS_CYS.Text = UNIT_LST_SMYS.Text
        UNITS_MOE.Text = UNIT_LST_SMYS.Text
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_SMYS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_SMYS.KeyPress
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_WATER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_WATER.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_WATER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_WATER.KeyPress
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_WIDTH_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_WIDTH.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_WIDTH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_WIDTH.KeyPress
        Dim KeyAscii As Integer = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    Private Sub CalcExternal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The method list gets focus each time the form is first shown.
        LST_METHOD.Focus()
    End Sub
End Class
