Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks
''' <summary>
''' State moves through globals shared with the calling screen. Load copies PETEMP_VAL_1 and
''' PETEMP_TVAL_1 into read-only boxes, Calculate writes its result to DAT_CALC, and Apply copies
''' DAT_CALC back into PETEMP_VAL_1 before closing.
''' </summary>
Friend Class CalcPeTAdj
    Inherits System.Windows.Forms.Form
    '
    Private LOCAL_NOTES, LOCAL_TITLE As String
    '
    Dim CALC_OK As Short
    ''' <summary>
    ''' Set to 1 only by a successful Calculate and reset to 0 by Clear_Form and Load. Apply refuses
    ''' to run unless it is 1.
    ''' </summary>
    Dim CALC_DONE As Short
    Dim FIRST_PAINT As Short
    Dim FORM_LOADING As Short
    '
    Const VER_NO As String = "GC60_PETADJ"
    ''' <summary>
    ''' Identifies this form to Place_Form and Save_Form.
    ''' </summary>
    Const FORMNO As Short = 20
    '

	Public Sub Calculate()
		'
		Dim PPI_BASE As Single
		Dim X_BASE As Single
		Dim T_TEMP As Single
		Dim T_BASE As Single
		Dim T_INPUT As Single
		Dim T_RANKINE As Single
		Dim Results As Single
		Dim P_FACT As Single
        '
        P_FACT = Calc_Fact("PUS", UNIT_LST_PUS.Text, 0)
        ' The rated value is multiplied by the factor for the selected pressure unit. The result
        ' is later divided by the same factor, so it is shown in the same unit as the rated value.
        X_BASE = CVal(DAT_RATE.Text) * P_FACT
        PPI_BASE = CVal(FNCT_GLOBAL.PETEMP_VAL_2)
        '
        T_BASE = 460 + CVal(DAT_T_RT.Text)
        T_TEMP = 460 + CVal(FNCT_GLOBAL.PETEMP_TVAL_2)
        '
		T_INPUT = Calc_T(UNIT_LST_TUS_O.Text, "R", CVal(DAT_T_OP.Text))
        ' The Calc_T result is shifted by 0.33 (−459.67 + 460) to line up with the 460 offset
        ' above. For example, a Calc_T result of 532.67 becomes 533.00, which equals 460 + 73.
        T_RANKINE = T_INPUT - 459.67 + 460
        '
		If X_BASE <= 0 Then
			Call MsgBox("Unacceptable Rated Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
			Call DAT_RATE.Focus()
        ElseIf T_BASE <= 0 Then
            Call MsgBox("Unacceptable Rated Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            Call DAT_T_RT.Focus()
        ElseIf T_INPUT <= 0 Then
			Call MsgBox("Unacceptable Operating Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
			Call DAT_T_OP.Focus()
		Else
			'
            Select Case PETEMP_STYLE
                '
                Case 0 'AGA PPI
                    ' If PETEMP_STYLE is anything other than 0 or 1, Results stays 0 and 0 is
                    ' displayed.
                    Results = Calc_PPI_Temp_Adj(X_BASE, T_BASE, T_RANKINE)
                Case 1 'BRIRATOR PPI
                    Results = Calc_PPI_Temp_Interpolate(X_BASE, T_BASE, PPI_BASE, T_TEMP, T_RANKINE)
                    '
            End Select
            DAT_CALC.Text = Format(Results / P_FACT, DEC(10).FORMAT_STR)
            '
            CALC_DONE = 1
            CMD_CALC.Text = "Ca&lculate"
			'
		End If
		'
	End Sub

	Private Sub CMD_APPLY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_APPLY.Click
		'
		If CALC_DONE <> 1 Then
			Call MsgBox("Calculation Not Complete.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
			Exit Sub
		End If
		'
		APP_CANCEL = 0
        ' Sends the result text, in the selected pressure unit, to the caller. Setting
        ' PETEMP_INI_OK makes FormClosed save the inputs.
        PETEMP_VAL_1 = DAT_CALC.Text
        PETEMP_INI_OK = 1
        Close()
        '
	End Sub

	''' <summary>
	''' The first click sets CALC_OK. From then on, pressing Enter in an input box reruns the
	''' calculation through CK_Calc instead of only clearing the result.
	''' </summary>
	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		'
        Call Clear_Form()
        '
		CALC_OK = 1
		'
		Call Calculate()
	End Sub

	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		'
        PETEMP_INI_OK = 0
        APP_CANCEL = -1

        Me.Close()
        '
	End Sub

	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        '
        Call Show_Help_PDF(Me.Name)
        '
    End Sub

	Private Sub DAT_RATE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_RATE.Enter
		'
		Call Form_Got_Focus(Me.DAT_RATE)
		'
	End Sub

	''' <summary>
	''' Form_Key_Press_Clear returns the key code, and code 13 (Enter) routes to CK_Calc. The other
	''' input handlers below follow the same pattern.
	''' </summary>
	Private Sub DAT_RATE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_RATE.KeyPress
		'
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		'
		If KeyAscii = 13 Then
			Call CK_Calc()
		End If
		'
	End Sub

	Private Sub DAT_T_OP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T_OP.Enter
		'
		Call Form_Got_Focus(DAT_T_OP)
        '
	End Sub

	Private Sub DAT_T_OP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T_OP.KeyPress
		'
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		'
		If KeyAscii = 13 Then
			Call CK_Calc()
		End If
		'
	End Sub

	Private Sub DAT_T_RT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T_RT.Enter
		'
		Call Form_Got_Focus(DAT_T_RT)
        '
	End Sub

	Private Sub DAT_T_RT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T_RT.KeyPress
		'
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		'
		If KeyAscii = 13 Then
			Call CK_Calc()
		End If
		'
	End Sub
	'
	Private Sub CalcPeTAdj_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'
        CALC_OK = 0
		FORM_LOADING = 1
        PETEMP_INI_OK = 0
		CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        '
        Call Enable_Help_CMD(Me.Name, CMD_HELP)
        '
        Call Make_List_Units(UNIT_LST_PUS, "PUS", 1)
        Call Make_List_Units(UNIT_LST_TUS_R, "TUS", 1)
        Call Make_List_Units(UNIT_LST_TUS_O, "TUS", 1)
        '
        Call Get_GC60(INI_PATH & Me.Name & ".ini")
        '
        DAT_RATE.Text = PETEMP_VAL_1
        DAT_T_RT.Text = PETEMP_TVAL_1
        '
        Call Set_List(UNIT_LST_PUS, PETEMP_UNIT)
        Call Set_List(UNIT_LST_TUS_R, PETEMP_TUNIT)
        '
        DAT_CALC.BackColor = Set_VB_Color(8454143)
        DAT_RATE.BackColor = Set_VB_Color(8454143)
        DAT_T_RT.BackColor = Set_VB_Color(8454143)
        '
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        '
        FORM_LOADING = 0
    End Sub
    ''' <summary>
    ''' Inputs are saved only after Apply has set PETEMP_INI_OK, while Save_Form runs on every
    ''' close.
    ''' </summary>
    Private Sub CalcPeTAdj_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '
        If PETEMP_INI_OK <> 0 Then
            Call Save_Data(INI_PATH & Me.Name & ".ini")
        End If
        '
        Call Save_Form(Me, FORMNO, 0, 1)
        '
    End Sub
    ''' <summary>
    ''' Writes a version line, then three numbers, then three unit names, and Get_GC60 reads them
    ''' back in exactly this order. A failed open or write closes the file and shows the program's
    ''' error message.
    ''' </summary>
    Private Sub Save_Data(ByRef FILENAME As String)
        '
        Dim FNUM As Short
        '
        On Error GoTo SAVE_ERR
        '
        FNUM = FreeFile
        FileOpen(FNUM, FILENAME, OpenMode.Output)
        '

        PrintLine(FNUM, VER_NO)

        WriteLine(FNUM, CVal(DAT_RATE.Text))
        WriteLine(FNUM, CVal(DAT_T_RT.Text))
        WriteLine(FNUM, CVal(DAT_T_OP.Text))

        WriteLine(FNUM, UNIT_LST_PUS.Text)
        WriteLine(FNUM, UNIT_LST_TUS_R.Text)
        WriteLine(FNUM, UNIT_LST_TUS_O.Text)
        '
        FileClose(FNUM)
        '
        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(FNUM)
        MsgBox("Error Saving Calculation File " & FILENAME & ".", MsgBoxStyle.Critical, "LantaNia Error...")
        '
    End Sub

    ''' <summary>
    ''' Unless T_BASE is exactly 533 (a rated temperature entry of 73), this shows a message and
    ''' returns X_BASE unchanged. Otherwise T_TEMP selects a 10-degree band, each band gives a
    ''' multiplier that rises 0.1 per degree above its lower bound, and X_BASE is scaled by that
    ''' multiplier.
    ''' </summary>
    Public Function Calc_PPI_Temp_Adj(ByRef X_BASE As Single, ByRef T_BASE As Single, ByRef T_TEMP As Single) As Single
        '
        Dim base_100 As Single
        '
        Calc_PPI_Temp_Adj = X_BASE
        '
        If T_BASE <> 533 Then
            Call MsgBox("Unacceptable Rating Temperature - Unable To Calculate Adjusted Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
            '
        Else
            '
            Select Case T_TEMP
                ' Neighbouring bands share their end values and Select Case takes the first match,
                ' so 450 falls in this band: (450−440)·0.1 − 0.18 = 0.82. For 475: (475−470)·0.1 +
                ' 0.19 = 0.69, giving X_BASE·0.69. Outside 440–600 no case matches, base_100 stays
                ' 0 and the result is 0.
                Case 440 To 450
                    base_100 = (T_TEMP - 440) * 0.1 + (-0.18000000000000016)
                Case 450 To 460
                    base_100 = (T_TEMP - 450) * 0.1 + (-0.17999999999999972)
                Case 460 To 470
                    base_100 = (T_TEMP - 460) * 0.1 + (0.3599999999999999)
                Case 470 To 480
                    base_100 = (T_TEMP - 470) * 0.1 + (0.18999999999999995)
                Case 480 To 490
                    base_100 = (T_TEMP - 480) * 0.1 + (0.16000000000000014)
                Case 490 To 500
                    base_100 = (T_TEMP - 490) * 0.1 + (0.15999999999999992)
                Case 500 To 510
                    base_100 = (T_TEMP - 500) * 0.1 + (0.16999999999999993)
                Case 510 To 520
                    base_100 = (T_TEMP - 510) * 0.1 + (0.14000000000000012)
                Case 520 To 533
                    base_100 = (T_TEMP - 520) * 0.1 + (0.17999999999999994)
                Case 533 To 540
                    base_100 = (T_TEMP - 533) * 0.1 + (0.06999999999999995)
                Case 540 To 550
                    base_100 = (T_TEMP - 540) * 0.1 + (0.1100000000000001)
                Case 550 To 560
                    base_100 = (T_TEMP - 550) * 0.1 + (0.08999999999999997)
                Case 560 To 570
                    base_100 = (T_TEMP - 560) * 0.1 + (0.08999999999999997)
                Case 570 To 580
                    base_100 = (T_TEMP - 570) * 0.1 + (0.06000000000000005)
                Case 580 To 590
                    base_100 = (T_TEMP - 580) * 0.1 + (0.07999999999999996)
                Case 590 To 600
                    base_100 = (T_TEMP - 590) * 0.1 + (0.07)
            End Select
            Calc_PPI_Temp_Adj = X_BASE * base_100
        End If
        '
    End Function

    Public Sub Clear_Form()
        '
        DAT_CALC.Text = ""
        '
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        '
    End Sub

    ''' <summary>
    ''' Interpolates linearly in reciprocal temperature between the points (TL, SL) and (TH, SH), so
    ''' TT = TL returns SL and TT = TH returns SH. Example: SL=1000, SH=800, TL=500, TH=600, TT=550
    ''' gives a ratio of 0.000182/0.000333 ≈ 0.545, so 1000 − 200·0.545 ≈ 891.
    ''' </summary>
    Public Function Calc_PPI_Temp_Interpolate(ByRef SL As Single, ByRef TL As Single, ByRef SH As Single, ByRef TH As Single, ByRef TT As Single) As Single
        '
        Calc_PPI_Temp_Interpolate = SL
        '
        If TH = 0 Then
            '
        Else
            '
            Calc_PPI_Temp_Interpolate = SL - ((SL - SH) * (1 / TL - 1 / TT) / (1 / TL - 1 / TH))
            '
        End If
        '
    End Function

    ''' <summary>
    ''' Before the first Calculate click, pressing Enter only clears the result; after it, Enter
    ''' reruns the full calculation.
    ''' </summary>
    Public Sub CK_Calc()
        '
        If CALC_OK Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
            Exit Sub
        End If
        '
        Call Clear_Form()
        '
    End Sub

    ''' <summary>
    ''' Changing the pressure unit updates the result's unit label and clears the old result.
    ''' </summary>
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        '
        UNITS_P.Text = UNIT_LST_PUS.Text
        '
        Call Clear_Form()
        '
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        '
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        '
        If KeyAscii = 13 Then
            Call CK_Calc()
        End If
        '
    End Sub

    Private Sub UNIT_LST_TUS_O_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS_O.KeyPress
        '
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        '
        If KeyAscii = 13 Then
            Call CK_Calc()
        End If
        '
    End Sub

    Private Sub UNIT_LST_TUS_R_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS_R.KeyPress
        '
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        '
        If KeyAscii = 13 Then
            Call CK_Calc()
        End If
        '
    End Sub

    ''' <summary>
    ''' The rated value, the rated temperature and the two rated unit names are read only to step
    ''' past them. The version line is not checked, and if the file is missing nothing is changed.
    ''' </summary>
    Public Sub Get_GC60(ByRef FILENAME As String)
        '
        Dim FNUM As Short
        Dim TEMP_STR As String
        Dim TEMP_VAL As Single
        '
        TEMP_STR = ""
        If File_Ck(FILENAME, 0) = False Then
            '
        Else
            '
            On Error Resume Next
            '
            CALC_OK = 0
            '
            FNUM = FreeFile
            ' Errors from here on are ignored, so a short or damaged file leaves whatever values
            ' were read before the failure.
            FileOpen(FNUM, FILENAME, OpenMode.Input)
            '
            'Version
            Input(FNUM, TEMP_STR)
            '
            'Rated Value
            Input(FNUM, TEMP_VAL)

            'Rated Temp
            Input(FNUM, TEMP_VAL)

            'Operating Temp
            Input(FNUM, TEMP_VAL)
            ' Only this value and the last unit name read are applied to the form.
            DAT_T_OP.Text = Format(TEMP_VAL, "0.##########")

            'PUS
            Input(FNUM, TEMP_STR)

            'TUS_R
            Input(FNUM, TEMP_STR)

            'TUS_O
            Input(FNUM, TEMP_STR)
            '
            Call Set_List(UNIT_LST_TUS_O, TEMP_STR)
            '
            FileClose(FNUM)

            ' Clear_Form follows so that no result is treated as current for the restored inputs.
            On Error GoTo 0
            '
            Call Clear_Form()
            '
        End If
        '
    End Sub

    ''' <summary>
    ''' Puts focus on the operating temperature, the only editable text box, once the form is
    ''' visible.
    ''' </summary>
    Private Sub CalcPeTAdj_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '
        DAT_T_OP.Focus()
        '
    End Sub

End Class
