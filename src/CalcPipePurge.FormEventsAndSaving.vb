Partial Friend Class CalcPipePurge
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form_Key_Press_Clear returns the key code as a Short; 13 is the carriage return, so pressing
    ''' Enter in this box runs CK_Calc. Every other DAT_ key handler below repeats this pattern, so
    ''' Enter in any input box starts the same check-and-calculate step.
    ''' </summary>
    Private Sub DAT_DEFF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DEFF.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Each Enter handler passes its own text box to Form_Got_Focus, so all input boxes get the
    ''' same focus behaviour. A new input box needs a matching pair of Enter and KeyPress handlers
    ''' wired with Handles.
    ''' </summary>
    Private Sub DAT_EPIPE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_EPIPE.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_EPIPE)
    End Sub

    ''' <summary>
    ''' DAT_NUM and its label are hidden in Load. These handlers still run if the box is shown and
    ''' focused, and its text is saved and shared either way.
    ''' </summary>
    Private Sub DAT_NUM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NUM.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_NUM)
    End Sub

    Private Sub DAT_NUM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_NUM.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_POUT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_POUT.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_POUT)
    End Sub

    Private Sub DAT_POUT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_POUT.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_EPIPE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_EPIPE.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_SLUG_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SLUG.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_SLUG)
    End Sub

    Private Sub DAT_SLUG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SLUG.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_PSUP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PSUP.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_PSUP)
    End Sub

    Private Sub DAT_PSUP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PSUP.KeyPress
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

    Private Sub DAT_EVENT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_EVENT.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_EVENT)
    End Sub

    Private Sub DAT_EVENT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_EVENT.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_VEL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VEL.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_VEL)
    End Sub

    Private Sub DAT_VEL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VEL.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_VOLEX_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VOLEX.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_VOLEX)
    End Sub

    Private Sub DAT_VOLEX_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VOLEX.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_VSF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VSF.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_VSF)
    End Sub

    Private Sub DAT_VSF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VSF.KeyPress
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

    ''' <summary>
    ''' Runs each time the window loses activation. If sharing is on (PREF(2) nonzero) and the form
    ''' is not cancelled, it copies the current entries into SHARED_PIPE_DATA so that other windows
    ''' can read them. The Paint handler performs the reverse copy.
    ''' </summary>
    Private Sub CalcPipePurge_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK <> 0 Then
            Exit Sub
        End If
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then
            Exit Sub
        End If

        Dim I As Short

        ' FORMNO is the index this form uses throughout: in Place_Form, APPFORM, Ck_Shared_Form and
        ' Save_Form.
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)

        With SHARED_PIPE_DATA
            ' The equation is shared as the selected item's data, not its text. Paint restores it
            ' with Set_List_Itemdata, and only when it is nonzero.
            .EQ = System.Convert.ToInt16(Get_List_Itemdata(LST_EQ))
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text

            'METHOD
            .PA_METHOD = GP.PATM_METHOD

            .T1 = DAT_T.Text
            .TUS = UNIT_LST_TUS.Text

            .P2 = DAT_POUT.Text
            .PUS = UNIT_LST_PUS.Text

            ' The supply pressure is copied only while its box is enabled. Otherwise .P1 keeps
            ' whatever value was shared earlier.
            If DAT_PSUP.Enabled = True Then
                .P1 = DAT_PSUP.Text

            End If

            .P_EFF = DAT_EPIPE.Text
            .V_EFF = DAT_EVENT.Text
            .EUS = UNIT_LST_EUS.Text

            .VENTS = DAT_NUM.Text
            .LUS = UNIT_LST_LUS.Text
            .VOLUS = UNIT_LST_VOLUS.Text
            .QUS = UNIT_LST_QUS.Text
            .VELUS = UNIT_LST_VELUS.Text
            .TIMEUS = UNIT_LST_TIMEUS.Text
            ' Slot 0 holds the item count as text, and items go into slots 1 to N. For example,
            ' two segments give COMP_0(0) = "2", COMP_0(1) = item 0 and COMP_0(2) = item 1. Paint
            ' reads the count back with Val.
            .COMP_0(0) = (Format(COMP_SEG.Items.Count))
            For I = 1 To COMP_SEG.Items.Count
                .COMP_0(I) = COMP_SEG.Items.Item(I - 1).ToString()
            Next
            .COMP_1(0) = (Format(COMP_VENT.Items.Count))
            For I = 1 To COMP_VENT.Items.Count
                .COMP_1(I) = COMP_VENT.Items.Item(I - 1).ToString()
            Next I

        End With

        CHANGED = 0

    End Sub

    ''' <summary>
    ''' Prepares the window before it is shown. It sets the flags, positions the form, fills every
    ''' unit list and the method list, and sets the decimal formats. Form_Initialize is called only
    ''' after all the lists have been built.
    ''' </summary>
    Private Sub CalcPipePurge_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = 0
        ' Set to 1 here and back to 0 in FormClosed, so it stays at 1 while this window is open.
        BASE_BLOCK = 1
        ZF = 1.0#
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        ' center the form
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        Enable_Help_CMD(Me.Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = 1

        ' Number input and its label start hidden. Their values are still saved by Save_Data and
        ' shared by Deactivate.
        DAT_NUM.Visible = False
        LBL_NUM.Visible = False
        Make_List_Units(UNIT_LST_ZUS, "ZUS", True)
        Make_List_Units(UNIT_LST_TUS, "TUS", True)
        Make_List_Units(UNIT_LST_PUS, "PUS", True)
        Make_List_Units(UNIT_LST_EUS, "EUS", True)
        Make_List_Units(UNIT_LST_LUS, "LUS", True)
        Make_List_Units(UNIT_LST_VOLUS, "VOLUS", True)
        Make_List_Units(UNIT_LST_QUS, "QUS", True)
        Make_List_Units(UNIT_LST_VELUS, "VELUS", True)
        ' The time list is built with the key "TIMESUS", while every other list uses its control
        ' suffix as the key.
        Make_List_Units(UNIT_LST_TIMEUS, "TIMESUS", True)
        Make_List("EQ", LST_EQ, 1)

        ' Each entry carries an item-data code that does not follow list order. The codes are 0,
        ' 5, 2, 4 and 3 for positions 0 to 4, so the selected index and the item data differ for
        ' every entry except the first. Save_Data stores the method by its text.
        With LST_METHOD
            .Items.Clear()
            .Items.Add(New LISTITEM("Minimum Purge Velocity Based On Stratification Velocity", 0))
            .Items.Add(New LISTITEM("Fixed Purge Velocity Of 200 Feet Per Minute (3.33 Ft/Sec) Criteria", 5))
            .Items.Add(New LISTITEM("Fixed Purge Velocity Of 2 Minutes Per Mile (44 Ft/Sec) Criteria", 2))
            .Items.Add(New LISTITEM("Fixed/Entered Purge Velocity", 4))
            .Items.Add(New LISTITEM("Fixed/Entered Supply Pressure", 3))

        End With

        With DEC(34)
            .FORMAT_STR = Set_Dec(2)
        End With
        With DEC(35)
            .FORMAT_STR = Set_Dec(2)
        End With
        With DEC(39)
            .FORMAT_STR = Set_Dec(3)
        End With

        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        DAT_CALC.BackColor = Set_VB_Color(8454143)


        FIRST_PAINT = -1
        FORM_LOADING = 0
    End Sub

    ''' <summary>
    ''' Pulls shared inputs into the form once, on the first paint after Load. Ck_Shared_Form(FORMNO)
    ''' picks the case: 0 changes nothing, 2 hands the form to Set_Shared_Form, and any other value
    ''' copies SHARED_PIPE_DATA field by field. It runs only when PREF(2) is nonzero.
    ''' </summary>
    Private Sub CalcPipePurge_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        If FIRST_PAINT = 0 Then
            Exit Sub
        End If
        If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
            ' check if this form has been updated - otherwise use form's current values
            Select Case Ck_Shared_Form(FORMNO)
                Case SHARE_FORMNO.NONE
                Case SHARE_FORMNO.SAME
                    Set_Shared_Form(Me)
                Case Else
                    Dim X1 As Single

                    With SHARED_PIPE_DATA
                        ' Empty shared fields are skipped, so values this form already holds are
                        ' kept wherever the other window left a field blank.
                        If .EQ <> 0 Then
                            Set_List_Itemdata(LST_EQ, .EQ)
                        End If
                        If .Z1 <> "" Then
                            ' The pressure method is applied before the elevation text and unit
                            ' are set, and only when an elevation was shared.
                            GP.PATM_METHOD = .PA_METHOD
                            Set_Patm(.PA_METHOD)
                            DAT_Z.Text = .Z1
                            Set_List(UNIT_LST_ZUS, .ZUS)
                        End If

                        If .T1 <> "" Then
                            DAT_T.Text = .T1
                            Set_List(UNIT_LST_TUS, .TUS)
                        End If
                        If .P1 <> "" Then
                            DAT_PSUP.Text = .P1
                            ' Outlet pressure is overwritten only while CK_ATMOP is unchecked. If
                            ' no outlet pressure was shared, the supply pressure is copied into it
                            ' instead. For example, P1 = "50" with P2 = "" gives 50 in both boxes.
                            If CK_ATMOP.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                                If .P2 <> "" Then DAT_POUT.Text = .P2 Else DAT_POUT.Text = .P1
                            End If
                            Set_List(UNIT_LST_PUS, .PUS)
                            ' The handler is called directly after Set_List, so its work runs for
                            ' the restored pressure unit.
                            UNIT_LST_PUS_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
                        End If

                        If .P_EFF <> "" Then DAT_EPIPE.Text = .P_EFF
                        ' Unlike the neighbouring fields, the efficiency unit is set even when
                        ' .EUS is empty.
                        Set_List(UNIT_LST_EUS, .EUS)
                        If .V_EFF <> "" Then DAT_EVENT.Text = .V_EFF
                        If .VENTS <> "" Then DAT_NUM.Text = .VENTS
                        If .LUS <> "" Then Set_List(UNIT_LST_LUS, .LUS)
                        If .VOLUS <> "" Then Set_List(UNIT_LST_VOLUS, .VOLUS)
                        If .QUS <> "" Then Set_List(UNIT_LST_QUS, .QUS)
                        If .VELUS <> "" Then
                            Set_List(UNIT_LST_VELUS, .VELUS)
                            UNIT_LST_VELUS_SelectedIndexChanged(UNIT_LST_VELUS, New System.EventArgs())
                        End If
                        If .TIMEUS <> "" Then Set_List(UNIT_LST_TIMEUS, .TIMEUS)

                        ' Uses the count-in-slot-0 layout written by Deactivate. The list is
                        ' cleared and refilled only when the count is nonzero, so a zero count
                        ' keeps the current items. X1 is a Single loop counter, converted with
                        ' CInt for indexing.
                        If Val(.COMP_0(0)) <> 0 Then
                            COMP_SEG.Items.Clear()
                            For X1 = 1 To Val(.COMP_0(0))
                                COMP_SEG.Items.Add((.COMP_0(CInt(X1))))
                            Next X1
                        End If
                        If Val(.COMP_1(0)) <> 0 Then
                            COMP_VENT.Items.Clear()
                            For X1 = 1 To Val(.COMP_1(0))
                                COMP_VENT.Items.Add((.COMP_1(CInt(X1))))
                            Next X1
                        End If

                    End With
            End Select
        End If
        ' Cleared after the Select as well, so cases 0 and 2 also stop any later paint from
        ' repeating this step.
        FIRST_PAINT = 0
    End Sub

    ''' <summary>
    ''' Writes the settings file unless the form was cancelled. Save_Form and the BASE_BLOCK reset
    ''' happen on every close.
    ''' </summary>
    Private Sub CalcPipePurge_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If CANCEL_OK = 0 Then
            Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If
        Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0
    End Sub
    ''' <summary>
    ''' Writes the form state as sequential text in a fixed order. This order is: version tags,
    ''' thirteen numeric inputs, nine unit names, equation item data, method text, checkbox state,
    ''' option codes, both lists, Write_GP output, and then the five report text fields. Any reader
    ''' of this file depends on that order, so new fields belong at the end.
    ''' </summary>
    Function Save_Data(ByRef FILE As String) As Boolean

        Dim V As Short
        Dim X As Single
        ' Any failing open or write closes the file and is reported; the result tells the caller
        ' whether the file was written.
        On Error GoTo SAVE_ERR

        ' FreeFile supplies an unused file number, which every following call uses until
        ' FileClose.
        V = FreeFile()
        FileOpen(V, FILE, OpenMode.Output)
        PrintLine(V, VER_NO)
        PrintLine(V, PRGM_VER)
        ' CVal converts each text box before writing, so numbers are stored rather than raw text.
        WriteLine(V, CVal(DAT_NUM.Text))
        WriteLine(V, CVal(DAT_Z.Text))
        WriteLine(V, CVal(DAT_T.Text))
        WriteLine(V, CVal(DAT_POUT.Text))
        WriteLine(V, CVal(DAT_PSUP.Text))
        WriteLine(V, CVal(DAT_VEL.Text))
        WriteLine(V, CVal(DAT_EPIPE.Text))
        WriteLine(V, CVal(DAT_VOLEX.Text))
        WriteLine(V, CVal(DAT_TIME.Text))
        WriteLine(V, CVal(DAT_VSF.Text))
        WriteLine(V, CVal(DAT_DEFF.Text))
        WriteLine(V, CVal(DAT_SLUG.Text))
        WriteLine(V, CVal(DAT_EVENT.Text))
        PrintLine(V, UNIT_LST_TUS.Text)
        PrintLine(V, UNIT_LST_PUS.Text)
        PrintLine(V, UNIT_LST_EUS.Text)
        PrintLine(V, UNIT_LST_LUS.Text)
        PrintLine(V, UNIT_LST_VOLUS.Text)
        PrintLine(V, UNIT_LST_QUS.Text)
        PrintLine(V, UNIT_LST_VELUS.Text)
        PrintLine(V, UNIT_LST_TIMEUS.Text)
        PrintLine(V, UNIT_LST_ZUS.Text)
        ' The equation is stored by item data, matching how Deactivate shares it, while the method
        ' is stored by its visible text.
        PrintLine(V, Get_List_Itemdata(LST_EQ))
        PrintLine(V, LST_METHOD.Text)
        PrintLine(V, CK_ATMOP.CheckState)
        ' One line is written for each group of options: the checked option's code (0 to 5, 7 or
        ' 8; code 6 is never written), or -1 for a group with none checked, so the reader's three
        ' lines always line up.
        If OPT_AIRI.Checked = True Then PrintLine(V, 0)
        If OPT_GASI.Checked = True Then PrintLine(V, 1)
        If OPT_NI.Checked = True Then PrintLine(V, 2)
        If Not (OPT_AIRI.Checked Or OPT_GASI.Checked Or OPT_NI.Checked) Then PrintLine(V, -1)
        If OPT_AIRP.Checked = True Then PrintLine(V, 3)
        If OPT_GASP.Checked = True Then PrintLine(V, 4)
        If OPT_NP.Checked = True Then PrintLine(V, 5)
        If Not (OPT_AIRP.Checked Or OPT_GASP.Checked Or OPT_NP.Checked) Then PrintLine(V, -1)
        If OPT_VOLEX.Checked = True Then PrintLine(V, 7)
        If OPT_TIME.Checked = True Then PrintLine(V, 8)
        If Not (OPT_VOLEX.Checked Or OPT_TIME.Checked) Then PrintLine(V, -1)
        ' Here the count line holds the item count minus one, unlike the shared arrays, which hold
        ' the count itself. Three items write 2 followed by three lines, and an empty list writes
        ' -1 with no item lines.
        X = COMP_SEG.Items.Count - 1
        PrintLine(V, X)
        For X = 0 To COMP_SEG.Items.Count - 1
            PrintLine(V, COMP_SEG.Items.Item(CInt(X)).ToString())
        Next X
        X = COMP_VENT.Items.Count - 1
        PrintLine(V, X)
        For X = 0 To COMP_VENT.Items.Count - 1
            PrintLine(V, COMP_VENT.Items.Item(CInt(X)).ToString())
        Next X

        Write_GP(V, GP)
        PrintLine(V, LOCAL_TITLE)
        PrintLine(V, LOCAL_PROJECT)
        PrintLine(V, LOCAL_PREPARED)
        PrintLine(V, LOCAL_REVIEWED)
        PrintLine(V, LOCAL_NOTES)

        FileClose(V)
        On Error GoTo 0
        Save_Data = True
        Exit Function
SAVE_ERR:
        FileClose(V)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Function
    ''' <summary>
    ''' Called when an input changes. It marks the form as changed and, outside loading, clears the
    ''' result box and resets the calculate caption to the text set in Load, so an old result is not
    ''' shown next to new inputs.
    ''' </summary>
    Sub Clear_Form()
        CHANGED = 1
        If FORM_LOADING <> 0 Then
            Exit Sub
        End If
        DAT_CALC.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

End Class
