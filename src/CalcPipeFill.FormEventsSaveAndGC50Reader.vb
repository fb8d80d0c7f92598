Option Strict Off
Option Explicit On
Partial Friend Class CalcPipeFill
	Inherits System.Windows.Forms.Form

    Private Sub DAT_PI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PI.KeyPress
        ' Form_Key_Press_Clear returns the key code, and 13 is Enter, so pressing Enter in this
        ' box runs CK_Calc without the Calculate button.
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_T_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_T)
    End Sub

    Private Sub DAT_T_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_TIME_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TIME.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_TIME)
    End Sub

    Private Sub DAT_TIME_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TIME.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_Z)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

	Private Sub CalcPipeFill_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		
		' A nonzero CANCEL_OK or a zero PREF(2) leaves SHARED_PIPE_DATA untouched, so related
		' screens keep whatever was last published.
		If CANCEL_OK <> 0 Then
			Exit Sub
		End If
		If PREF(PREF_IDX_SHARE_DATA) = 0 Then
			Exit Sub
		End If
		
		' Records this form's FORMNO as the source of the shared data before Clear_Share resets
		' it for the form's style.
		SHARED_FORMNO = FORMNO
		SHARED_FORM = Me
		Clear_Share(APPFORM(FORMNO).STYLE)
		With SHARED_PIPE_DATA
			' Only inputs and unit names are published; DAT_PI, DAT_PF and the volume boxes are
			' not copied.
			.EQ = Get_List_Itemdata(LST_EQ)
			.P1 = DAT_P.Text
			.PUS = UNIT_LST_PUS.Text
			.Z1 = DAT_Z.Text
			.ZUS = UNIT_LST_ZUS.Text
			.PA_METHOD = GP.PATM_METHOD
            .T1 = DAT_T.Text
            .TUS = UNIT_LST_TUS.Text
            .P_EFF = DAT_EFF.Text
            .EUS = UNIT_LST_EUS.Text
            .TIME = DAT_TIME.Text
            .TIMEUS = UNIT_LST_TIMEUS.Text
            .VOLUS = UNIT_LST_VOLUS.Text

            Dim I As Short
            ' Slot 0 holds the item count as text and items fill slots 1 to count, so three
            ' components give "3" then three names; an empty list stores "0", which Paint's Val
            ' test treats as nothing to restore.
            .COMP_0(0) = Format(COMP_PIPE.Items.Count, "")
            For I = 1 To COMP_PIPE.Items.Count
                .COMP_0(I) = COMP_PIPE.Items(I - 1).ToString
            Next I

            .COMP_1(0) = Format(COMP_FILL.Items.Count, "")
            For I = 1 To COMP_FILL.Items.Count
                .COMP_1(I) = COMP_FILL.Items(I - 1).ToString
            Next I
        End With
	End Sub
	
    Private Sub CalcPipeFill_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CALC_OK = 0
        BASE_BLOCK = 1
        ZF = 1

        ' Held at 1 until the end of Load so Clear_Form only sets CHANGED while defaults are
        ' applied.
        FORM_LOADING = 1

        CALC_DONE = 0
        ' Starts in the not-calculated state, matching what Clear_Form restores: asterisked
        ' caption and plot disabled.
        CMD_CALC.Text = "*** Ca&lculate ***"
        CMD_PLOT.Enabled = False

        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        Enable_Help_CMD(Me.Name, CMD_HELP)

        ' STYLE is set here and later passed to Clear_Share in Deactivate.
        APPFORM(FORMNO).STYLE = 1

        Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)

        Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Make_List_Units(UNIT_LST_EUS, "EUS", -1)
        Make_List_Units(UNIT_LST_TIMEUS, "TIMESUS", -1)
        Make_List_Units(UNIT_LST_VOLUS, "VOLUS", -1)

        Make_List("EQ", LST_EQ, 1)

        DEC(34).FORMAT_STR = Set_Dec(2)

        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' The three volume output boxes share one background colour.
        DAT_VF.BackColor = Set_VB_Color(8454143)
        DAT_VI.BackColor = Set_VB_Color(8454143)
        DAT_VOL.BackColor = Set_VB_Color(8454143)

        FIRST_PAINT = True

        FORM_LOADING = 0

    End Sub

    Private Sub CalcPipeFill_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' FIRST_PAINT is only cleared here, so later repaints skip the restore and leave
        ' CHANGED as it is.
        If FIRST_PAINT Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                ' Result 0 restores nothing, 2 hands the form to Set_Shared_Form, and any other
                ' value copies SHARED_PIPE_DATA field by field.
                Select Case Ck_Shared_Form(FORMNO)

                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME

                        Set_Shared_Form(Me)

                    Case Else
                        With SHARED_PIPE_DATA
                            If .EQ Then
                                Set_List_Itemdata(LST_EQ, .EQ)
                            End If

                            ' Each value is restored only when non-empty, so a blank shared field
                            ' keeps the form's own text and unit; the pressure and volume unit
                            ' handlers are called directly after their lists are set.
                            If .P1 <> "" Then
                                DAT_P.Text = .P1
                                Set_List(UNIT_LST_PUS, .PUS)
                                UNIT_LST_PUS_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
                            End If

                            If .Z1 <> "" Then
                                ' Set_Patm runs before the elevation text and unit are filled in.
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z1
                                Set_List(UNIT_LST_ZUS, .ZUS)
                            End If

                            If .T1 <> "" Then
                                DAT_T.Text = .T1
                                Set_List(UNIT_LST_TUS, .TUS)
                            End If

                            If .P_EFF <> "" Then
                                DAT_EFF.Text = .P_EFF
                                Set_List(UNIT_LST_EUS, .EUS)
                            End If

                            If .TIMEUS <> "" Then
                                DAT_TIME.Text = .TIME
                                Set_List(UNIT_LST_TIMEUS, .TIMEUS)
                            End If

                            If .VOLUS <> "" Then
                                Set_List(UNIT_LST_VOLUS, .VOLUS)
                                UNIT_LST_VOLUS_SelectedIndexChanged(UNIT_LST_VOLUS, New System.EventArgs())
                            End If

                            ' A count of "0" or blank skips the block and keeps the current list;
                            ' otherwise the list is cleared and refilled from slots 1 to count.
                            If Val(.COMP_0(0)) Then
                                Dim I As Single
                                COMP_PIPE.Items.Clear()
                                For I = 1 To Val(.COMP_0(0))
                                    COMP_PIPE.Items.Add(.COMP_0(I))
                                Next I
                            End If

                            If Val(.COMP_1(0)) Then
                                Dim I As Single
                                COMP_FILL.Items.Clear()
                                For I = 1 To Val(.COMP_1(0))
                                    COMP_FILL.Items.Add(.COMP_1(I))
                                Next I
                            End If
                        End With
                End Select
            End If

            ' Runs on the first paint only, so any change flagged by Clear_Form while loading is
            ' cleared once.
            CHANGED = 0
            FIRST_PAINT = 0
        End If

    End Sub

    Private Sub CalcPipeFill_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Cancelling skips the settings file, but the form's placement is saved either way.
        If CANCEL_OK = 0 Then
            Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If
        Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0
    End Sub


    '********************************************************************************
    '	Save_Data
    '	4/23/2022
    '********************************************************************************
    Public Sub Save_Data(ByRef FILE As String)
        ' A failed open or write closes the file and shows the program's error message.
        On Error GoTo SAVE_ERR

        Dim FNUM As Short
        FNUM = FreeFile()

        ' Output mode replaces any existing file of that name.
        FileOpen(FNUM, FILE, OpenMode.Output)

        PrintLine(FNUM, VER_NO)
        PrintLine(FNUM, PRGM_VER)

        ' Numbers go through CVal and WriteLine as delimited fields, while units, flags and lists
        ' use PrintLine as plain lines; a reader must follow this exact order.
        WriteLine(FNUM, CVal(DAT_P.Text))
        WriteLine(FNUM, CVal(DAT_Z.Text))
        WriteLine(FNUM, CVal(DAT_T.Text))
        WriteLine(FNUM, CVal(DAT_PI.Text))
        WriteLine(FNUM, CVal(DAT_PF.Text))
        WriteLine(FNUM, CVal(DAT_EFF.Text))
        WriteLine(FNUM, CVal(DAT_TIME.Text))

        PrintLine(FNUM, UNIT_LST_PUS.Text)
        PrintLine(FNUM, UNIT_LST_TUS.Text)
        PrintLine(FNUM, UNIT_LST_EUS.Text)
        PrintLine(FNUM, UNIT_LST_TIMEUS.Text)
        PrintLine(FNUM, UNIT_LST_VOLUS.Text)
        PrintLine(FNUM, UNIT_LST_ZUS.Text)

        PrintLine(FNUM, Get_List_Itemdata(LST_EQ))

        PrintLine(FNUM, CK_ATMOP.CheckState)
        PrintLine(FNUM, CK_SUPP.CheckState)

        Dim I As Short

        ' Writes the last index rather than the count, so a reader loops 0 To N; two items write 1
        ' and an empty list writes -1.
        I = COMP_PIPE.Items.Count - 1
        PrintLine(FNUM, I)
        For I = 0 To COMP_PIPE.Items.Count - 1
            PrintLine(FNUM, COMP_PIPE.Items(I).ToString)
        Next I

        I = COMP_FILL.Items.Count - 1
        PrintLine(FNUM, I)
        For I = 0 To COMP_FILL.Items.Count - 1
            PrintLine(FNUM, COMP_FILL.Items(I).ToString)
        Next I

        ' CALC_ITEM, the GP block, the four header strings and the notes close the file.
        PrintLine(FNUM, CALC_ITEM)
        Write_GP(FNUM, GP)
        PrintLine(FNUM, LOCAL_TITLE)
        PrintLine(FNUM, LOCAL_PROJECT)
        PrintLine(FNUM, LOCAL_PREPARED)
        PrintLine(FNUM, LOCAL_REVIEWED)
        PrintLine(FNUM, LOCAL_NOTES)
        FileClose(FNUM)
        CHANGED = 0
        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(FNUM)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    '********************************************************************************
    '	Clear_Form
    '	4/23/2022
    '********************************************************************************
    Public Sub Clear_Form()
        ' CHANGED is set even during loading; only the clearing of results is skipped.
        CHANGED = 1
        If FORM_LOADING Then
            Exit Sub
        End If
        ' Emptying the volume outputs and restoring the Calculate caption marks earlier results as
        ' stale, and plotting stays off until CALC_DONE is set again.
        DAT_VI.Text = ""
        DAT_VF.Text = ""
        DAT_VOL.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        CMD_PLOT.Enabled = False
    End Sub

    '********************************************************************************
    '	Get_GC50
    '	6/29/2022
    '********************************************************************************
    Public Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)
        Dim I, N As Short
        Dim TMP_N As Short
        Dim TEMP As String = ""
        Dim TMP_STR As String = ""
        Dim TMP_DAT As Single
        Dim TMP_CAT As Short
        Dim ZUS As String = ""

        ' Resume Next lets reading continue past a failed field, so a short or malformed file
        ' still runs every later step.
        On Error Resume Next

        CALC_OK = 0
        Dim FNUM As Short
        FNUM = FreeFile()
        FileOpen(FNUM, DATAFILE, OpenMode.Input)

        ' The header is a version tag, a program version line and two counts, whose following
        ' entries are read and discarded.
        Input(FNUM, TEMP) 'VER NO
        TEMP = LineInput(FNUM) ' PROGRAM VERSION
        Input(FNUM, TMP_CAT) 'COMPONENTS PIPE
        Input(FNUM, TMP_N) 'COMPONENTS FIPE
        ' TMP_N+1 strings are skipped, then one per value from 100 to TMP_CAT: 102 skips three
        ' more, and anything below 100 skips none.
        For I = 0 To TMP_N
            Input(FNUM, TMP_STR)
        Next I

        For I = 100 To TMP_CAT
            Input(FNUM, TMP_STR)
        Next I

        ' Seven numbers in fixed order (P, Z, T, PI, PF, EFF, TIME), each shown with up to ten
        ' decimals and no trailing zeros.
        Input(FNUM, TMP_DAT)
        DAT_P.Text = Format(TMP_DAT, "0.##########")
        Input(FNUM, TMP_DAT)
        DAT_Z.Text = Format(TMP_DAT, "0.##########")
        Input(FNUM, TMP_DAT)
        DAT_T.Text = Format(TMP_DAT, "0.##########")
        Input(FNUM, TMP_DAT)
        DAT_PI.Text = Format(TMP_DAT, "0.##########")
        Input(FNUM, TMP_DAT)
        DAT_PF.Text = Format(TMP_DAT, "0.##########")
        Input(FNUM, TMP_DAT)
        DAT_EFF.Text = Format(TMP_DAT, "0.##########")
        Input(FNUM, TMP_DAT)
        DAT_TIME.Text = Format(TMP_DAT, "0.##########")
        ' Units come in the order pressure, elevation, temperature, efficiency, time, volume,
        ' unlike Save_Data's order, so the two layouts are not interchangeable; each passes
        ' through Convert_Legacy_Units.
        Input(FNUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        Set_List(UNIT_LST_PUS, TEMP)
        Input(FNUM, TEMP)
        ' The elevation unit is held in ZUS and selected only after the file is closed and
        ' Set_Patm has run.
        ZUS = Convert_Legacy_Units(TEMP)
        Input(FNUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        Set_List(UNIT_LST_TUS, TEMP)
        Input(FNUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        Set_List(UNIT_LST_EUS, TEMP)
        Input(FNUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        Set_List(UNIT_LST_TIMEUS, TEMP)
        Input(FNUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        Set_List(UNIT_LST_VOLUS, TEMP)
        ' A nonzero VERNO means the equation is stored as a number; otherwise it is a name mapped
        ' by Map_PipeEq_Str.
        If VERNO Then
            Input(FNUM, TMP_DAT)
        Else
            Input(FNUM, TEMP)
            TMP_DAT = Map_PipeEq_Str(TEMP)
        End If
        Set_List_Itemdata(LST_EQ, CShort(TMP_DAT))

        Input(FNUM, TMP_DAT)
        ' Stored check states are numbers assigned straight to CheckState.
        CK_ATMOP.CheckState = TMP_DAT
        Input(FNUM, TMP_DAT)
        CK_SUPP.CheckState = TMP_DAT


        'COMPONENTS
        COMP_PIPE.Items.Clear()
        ' N is the last index, as in Save_Data, so N+1 lines follow and -1 means empty; blank
        ' lines are consumed but not added, others go through Get_Comp_Str_GC5.
        Input(FNUM, N)
        If N >= 0 Then
            For I = 0 To N
                TMP_STR = LineInput(FNUM)
                If TMP_STR <> "" Then
                    COMP_PIPE.Items.Add(Get_Comp_Str_GC5(TMP_STR))
                End If
            Next I
        End If

        COMP_FILL.Items.Clear()
        Input(FNUM, N)
        If N >= 0 Then
            For I = 0 To N
                TMP_STR = LineInput(FNUM)
                If TMP_STR <> "" Then
                    COMP_FILL.Items.Add(Get_Comp_Str_GC5(TMP_STR))
                End If
            Next I
        End If

        ' 5 passes the final-pressure label and box to Calc_Click and 8 the time pair; any other
        ' value calls neither.
        Input(FNUM, CALC_ITEM)
        Select Case CALC_ITEM
            Case 5
                Calc_Click(CALC_LBL_PF, DAT_PF)
            Case 8
                Calc_Click(CALC_LBL_TIME, DAT_TIME)
        End Select

        ' GP is read first so Set_Patm applies the method stored in the file.
        Read_GP_GC60(FNUM, GP, 0)
        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(FNUM)
        LOCAL_PROJECT = LineInput(FNUM)
        LOCAL_PREPARED = LineInput(FNUM)
        LOCAL_REVIEWED = LineInput(FNUM)

        ' CalcNotes.Notes_IO reads the notes from the still-open file number.
        LOCAL_NOTES = CalcNotes.Notes_IO(FNUM)

        FileClose(FNUM)
        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, ZUS)
        ' Clear_Form runs last, marking the form changed and clearing volumes so results from
        ' before the load are not shown.
        Clear_Form()

    End Sub
End Class
