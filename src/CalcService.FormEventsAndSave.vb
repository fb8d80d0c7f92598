Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class CalcService
	Inherits System.Windows.Forms.Form
	
	Private Sub Comp_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COMP_FIT.DoubleClick
		' Any old results are cleared only when Comp_Edit returns 0; for any other return value
		' the compressor list and results are left as they are.
		If FNCT_COMP.Comp_Edit(COMP_FIT, 1, 1) = 0 Then
            Clear_Form()
        End If

	End Sub
	
	Private Sub Comp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_FIT.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub CalcService_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK <> 0 Then
            '.......cancel requested-------
            Exit Sub
        End If

        If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) = 0 Then
            '... sharing not enabled, exit....
            Exit Sub
        End If
        ' FORMNO is the same index this form uses with Place_Form, APPFORM, Ck_Shared_Form
        ' and Save_Form, so the shared data is tagged as coming from here.
        FNCT_SHARED.SHARED_FORMNO = FORMNO
        FNCT_SHARED.SHARED_FORM = Me
        FNCT_SHARED.Clear_Share(FNCT_FORMS.APPFORM(FORMNO).STYLE)

        With FNCT_SHARED.SHARED_PIPE_DATA
            .CODE = DAT_LST_D.Text
            .THICK = ""
            .DUS = UNIT_LST_DUS.Text
            ' The equivalent-length choice is shared by its item data rather than its text, and
            ' Paint restores it with Set_List_Itemdata to match.
            .EQ = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQ)
            .TYPE = DAT_LST_TAP.Text
            .P1 = DAT_PS.Text
            .P2 = DAT_PD.Text
            .PUS = UNIT_LST_PUS.Text
            .Z1 = DAT_ZS.Text
            .Z2 = DAT_ZD.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD


            .T1 = DAT_T.Text
            .TUS = UNIT_LST_TUS.Text
            .P_EFF = DAT_E.Text
            .EUS = UNIT_LST_EUS.Text
            .L = DAT_L.Text
            .LUS = UNIT_LST_LUS.Text
            .VELMAX = DAT_VEL.Text
			.VELUS = UNIT_LST_VELUS.Text
            ' When the material list is hidden, SIZE_GROUP is left untouched, so whatever value is
            ' already in the shared area stays there.
            If LST_MTRL.Visible = True Then
                .SIZE_GROUP = LST_MTRL.Text
			End If
			.Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            Dim I As Short
            ' Slot 0 holds the entry count as text, and slots 1 to N hold the entries. For
            ' example, three compressor lines give Comp_0(0) = "3" and items 0 to 2 in slots 1 to
            ' 3.
            .Comp_0(0) = Format(COMP_FIT.Items.Count)
            For I = 1 To COMP_FIT.Items.Count
                .Comp_0(I) = COMP_FIT.Items(I - 1).ToString
            Next I

        End With

    End Sub

    Private Sub CalcService_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CALC_OK = 0
        BASE_BLOCK = 1

        ' FORM_LOADING stays nonzero until the last line, so any Clear_Form call made while the
        ' lists and saved settings load only marks CHANGED and leaves the result boxes and button
        ' text alone.
        ZF = 1
        FORM_LOADING = 1
        CALC_DONE = 0

        CMD_CALC.Text = "*** Ca&lculate ***"

        Call FNCT_FORMS.Place_Form(Me, FORMNO, 0.5F, 0.5F, 1, 0)

        Call FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = 1

        '-------------Load UNIT controls--------------------
        Call FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        ' The pressure unit combo is filled by two calls on the same control, "PUS" with flag -1
        ' and then "PUS_ABS" with flag 0.
        Call FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_EUS, "EUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_DUS, "DUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_LUS, "LUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
        Call FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        '----------------------------------------------------

        DAT_LST_TAP.Items.Clear()
        ' A "None" entry carrying item data 0 is added before Make_List_Prop fills the remaining
        ' fitting names, so the tap list always offers a no-fitting choice. The EFV and riser
        ' lists below are built the same way.
        DAT_LST_TAP.Items.Add(New FNCT_LIST.LISTITEM("None", 0))
        Call FNCT_LIST.Make_List_Prop(DAT_LST_TAP, "FITTING", 0)
        '----------------------------------------------------
        DAT_LST_EFV.Items.Clear()
        DAT_LST_EFV.Items.Add(New FNCT_LIST.LISTITEM("None", 0))
        Call FNCT_LIST.Make_List_Prop(DAT_LST_EFV, "EFV", 0)
        '----------------------------------------------------

        Call FNCT_LIST.Make_List("EQ", DAT_LST_EQ, -1)

        Call FNCT_LIST.Make_List_Prop(DAT_LST_D, "PIPE", -1)

        With LST_MTRL
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Not Specified", 0))
        End With

        Call FNCT_LIST.Make_List_Pipe(LST_MTRL, "MTRL", 0)

        '----------------------------------------------------
        DAT_LST_RISER.Items.Clear()
        DAT_LST_RISER.Items.Add(New FNCT_LIST.LISTITEM("None", 0))
        Call FNCT_LIST.Make_List_Prop(DAT_LST_RISER, "FITTING", 0)

        '.........reset declarations data..........
        DEC(34).FORMAT_STR = Set_Dec(2)
        ' FRM_INI_PATH, handed over here, is the prefix that FormClosed later joins with the form
        ' name to build the settings file path.
        Call FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' These nine read-only result boxes get a fixed back color. They are the same nine boxes
        ' that Clear_Form empties whenever an input changes.
        DAT_DP.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_EQL.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_LMAX.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_MAXTRIP.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_MINTRIP.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_PIPESIZE.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_QMAX_EFV.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_QMIN_SEV.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_RESET_EFV.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)

        FIRST_PAINT = True
        FORM_LOADING = False

    End Sub

    Private Sub CalcService_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

		' The shared import runs only on the first paint after loading, so later repaints never
		' overwrite what the user has typed.
		If FIRST_PAINT <> 0 Then
            '.......check shared data.......
            If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                ' Ck_Shared_Form decides the direction. On 0 nothing is done, on 2 this form's
                ' data is sent out, and any other result loads this form from SHARED_PIPE_DATA.
                Select Case FNCT_SHARED.Ck_Shared_Form(FORMNO)

                    Case SHARE_FORMNO.NONE
                        'Nothing to share
                    Case SHARE_FORMNO.SAME
                        'send data to shared area.....
                        Call FNCT_SHARED.Set_Shared_Form(Me)

                    Case Else
                        'load data from shared area.....
                        With FNCT_SHARED.SHARED_PIPE_DATA
                            ' Each shared field is applied only when it is non-empty (or nonzero
                            ' for EQ), so values the other form left blank keep whatever this form
                            ' already holds.
                            If FNCT_APP.MakeStr(.CODE) <> "" Then
                                DAT_LST_D.Text = .CODE
                                Call FNCT_LIST.Set_List(UNIT_LST_DUS, .DUS)
                            End If

                            If .EQ <> 0 Then
                                Call FNCT_LIST.Set_List_Itemdata(DAT_LST_EQ, .EQ)
                            End If

                            If .TYPE <> "" Then
                                Call FNCT_LIST.Set_List(DAT_LST_TAP, .TYPE)
                            End If
                            If .L <> "" Then
                                DAT_L.Text = .L
                                Call FNCT_LIST.Set_List(UNIT_LST_LUS, .LUS)
                            End If

                            If .P_EFF <> "" Then
                                DAT_E.Text = .P_EFF
                                Call FNCT_LIST.Set_List(UNIT_LST_EUS, .EUS)
                            End If

                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                                Call FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)
                            End If

                            If .P1 <> "" Then
                                DAT_PS.Text = .P1
                                Call FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)

                                ' The pressure unit change handler is called directly after the
                                ' unit is set, so its work for the new unit happens before the
                                ' discharge pressure is written. If no P2 was shared, discharge
                                ' copies suction. For example, P1 = "50" and P2 = "" gives DAT_PD
                                ' = "50".
                                Call UNIT_LST_PUS_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())

                                If .P2 <> "" Then
                                    DAT_PD.Text = .P2
                                Else
                                    DAT_PD.Text = .P1
                                End If
                            End If

                            If .Z1 <> "" Then
                                ' The atmospheric pressure method is applied before the elevations
                                ' and the elevation unit handler, and only when a suction
                                ' elevation was shared. Z2 falls back to Z1 the same way P2 falls
                                ' back to P1.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_ZS.Text = .Z1
                                Call FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)

                                Call UNIT_LST_ZUS_SelectedIndexChanged(UNIT_LST_ZUS, New System.EventArgs())

                                If .Z2 <> "" Then
                                    DAT_ZD.Text = .Z2
                                Else
                                    DAT_ZD.Text = .Z1
                                End If
                            End If


                            If .T1 <> "" Then
                                DAT_T.Text = .T1
                                Call FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                            End If

                            If .VELMAX <> "" Then
                                DAT_VEL.Text = .VELMAX
                            End If

                            If .VELUS <> "" Then
                                Call FNCT_LIST.Set_List(UNIT_LST_VELUS, .VELUS)
                            End If

                            If .SIZE_GROUP <> "" Then
                                Call FNCT_LIST.Set_List(LST_MTRL, .SIZE_GROUP)
                            End If

                            '.....load compressors.....
                            If VB.Val(.Comp_0(0)) <> 0 Then
                                Dim K As Single
                                Dim NO_COMP As Single
                                COMP_FIT.Items.Clear()
                                NO_COMP = VB.Val(.Comp_0(0))
                                For K = 1 To NO_COMP
                                    COMP_FIT.Items.Add(.Comp_0(K))
                                Next K
                            End If
                        End With
                End Select
            End If
            FIRST_PAINT = False
            CHANGED = False
        End If


	End Sub

    Private Sub CalcService_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The settings file is written only when no cancel is pending, but the form placement is
        ' saved by Save_Form either way.
        If CANCEL_OK = False Then
            Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If

        Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)

        BASE_BLOCK = False

    End Sub

    ''' <summary>
    ''' The file layout is positional: no line carries a name, so inserting, removing or reordering
    ''' a line shifts the meaning of every later line for whatever reads this file back.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        ' A failed open or write closes the file and is reported.
        On Error GoTo SAVE_ERR

        Dim FNO As Short = FreeFile()

        FileOpen(FNO, FILE, OpenMode.Output)

        PrintLine(FNO, VER_NO)
        PrintLine(FNO, PRGM_VER)

        ' The nine numeric inputs go through CVal and WriteLine, while the unit and list texts
        ' below use PrintLine and are written as plain text.
        WriteLine(FNO, CVal(DAT_PS.Text))
        WriteLine(FNO, CVal(DAT_ZS.Text))
        WriteLine(FNO, CVal(DAT_T.Text))
        WriteLine(FNO, CVal(DAT_E.Text))
        WriteLine(FNO, CVal(DAT_L.Text))
        WriteLine(FNO, CVal(DAT_VEL.Text))
        WriteLine(FNO, CVal(DAT_Q.Text))
        WriteLine(FNO, CVal(DAT_PD.Text))
        WriteLine(FNO, CVal(DAT_ZD.Text))

        PrintLine(FNO, UNIT_LST_DUS.Text)
        PrintLine(FNO, UNIT_LST_EUS.Text)
        PrintLine(FNO, UNIT_LST_LUS.Text)
        PrintLine(FNO, UNIT_LST_PUS.Text)
        PrintLine(FNO, UNIT_LST_QUS.Text)
        PrintLine(FNO, UNIT_LST_TUS.Text)
        PrintLine(FNO, UNIT_LST_VELUS.Text)
        PrintLine(FNO, UNIT_LST_ZUS.Text)
        PrintLine(FNO, DAT_LST_D.Text)
        PrintLine(FNO, DAT_LST_EFV.Text)
        PrintLine(FNO, LST_MTRL.Text)
        PrintLine(FNO, DAT_LST_RISER.Text)
        PrintLine(FNO, DAT_LST_TAP.Text)
        PrintLine(FNO, FNCT_LIST.Get_List_Itemdata(DAT_LST_EQ))

        PrintLine(FNO, CK_MULTI.CheckState)

        Dim I As Short
        Dim Max_I As Short
        ' Unlike the shared area, which stores the item count, the file stores the last index.
        ' Three entries write 2, and an empty list writes -1, so the loop writes no entries.
        Max_I = COMP_FIT.Items.Count - 1
        PrintLine(FNO, Max_I)
        For I = 0 To Max_I
            PrintLine(FNO, COMP_FIT.Items(I).ToString)
        Next I

        PrintLine(FNO, CALC_ITEM)
        PrintLine(FNO, CALC_ITEM_2)

        Write_GP(FNO, GP)
        '------save notes and local project data-------
        PrintLine(FNO, LOCAL_TITLE)
        PrintLine(FNO, LOCAL_PROJECT)
        PrintLine(FNO, LOCAL_PREPARED)
        PrintLine(FNO, LOCAL_REVIEWED)
        PrintLine(FNO, LOCAL_NOTES)

        FileClose(FNO)
        CHANGED = False

        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(FNO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    ''' <summary>
    ''' Empties the result boxes, restores the velocity text color and the Calculate caption, and
    ''' clears CALC_DONE. The caption matches the text Load sets.
    ''' </summary>
    Public Sub Clear_Form()
        CHANGED = 1
        ' CHANGED is still set during loading, but the results are not cleared then.
        If FORM_LOADING <> 0 Then
            Exit Sub
        End If
        DAT_DP.Text = ""
        DAT_EQL.Text = ""
        DAT_LMAX.Text = ""
        DAT_MAXTRIP.Text = ""
        DAT_MINTRIP.Text = ""
        DAT_PIPESIZE.Text = ""
        DAT_QMAX_EFV.Text = ""
        DAT_QMIN_SEV.Text = ""
        DAT_RESET_EFV.Text = ""
        DAT_VEL.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.WINDOW_TEXT)
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

End Class
