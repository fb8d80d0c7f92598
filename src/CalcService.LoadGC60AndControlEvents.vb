Partial Friend Class CalcService
	Inherits System.Windows.Forms.Form
    'Private Variables
    'Constants

    ''' <summary>
    ''' Reads a calculation saved in the older sequential format and fills the whole form. Each
    ''' Input or LineInput call consumes the next field or line, so the order of the calls below
    ''' must match the file layout exactly. Moving, adding or removing a read shifts every value
    ''' after it.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, verno As Short)
        'LantaNia 6.0 Specific
        '======================================================================================================================================
        Dim UNU, H, I As Short
        Dim TEMP As String = ""
        Dim XLINE As String
        Dim X As Single
        Dim UNITS As String = ""

        ' A failed open or read jumps to READ_ERR, which closes the file and reports the error.
        On Error GoTo READ_ERR
        CALC_OK = 0
        ' FreeFile supplies an unused file number, and every read below must use that same number
        ' until FileClose.
        UNU = FreeFile()
        FileOpen(UNU, DATAFILE, OpenMode.Input)
        ' The first field and the rest of its line are both read into TEMP and then overwritten,
        ' so this header is skipped.
        Input(UNU, TEMP)
        TEMP = LineInput(UNU)
        Input(UNU, X)
        ' The format shows up to ten decimals with no trailing zeros, so 12.5 appears as "12.5"
        ' and 3 appears as "3".
        DAT_PS.Text = Format(X, "0.##########")
        Input(UNU, X)
        DAT_ZS.Text = Format(X, "0.##########")
        Input(UNU, X)
        DAT_T.Text = Format(X, "0.##########")
        Input(UNU, X)
        DAT_E.Text = Format(X, "0.##########")
        Input(UNU, X)
        DAT_L.Text = Format(X, "0.##########")
        Input(UNU, X)
        DAT_VEL.Text = Format(X, "0.##########")
        Input(UNU, X)
        DAT_Q.Text = Format(X, "0.##########")
        Input(UNU, X)
        DAT_PD.Text = Format(X, "0.##########")
        Input(UNU, X)
        DAT_ZD.Text = Format(X, "0.##########")
        '===============================================================
        Input(UNU, TEMP)
        ' Unit lists are restored from their stored text in the order diameter, roughness, length,
        ' pressure, flow, temperature, velocity.
        FNCT_LIST.Set_List(UNIT_LST_DUS, TEMP)
        Input(UNU, TEMP)
        FNCT_LIST.Set_List(UNIT_LST_EUS, TEMP)
        Input(UNU, TEMP)
        FNCT_LIST.Set_List(UNIT_LST_LUS, TEMP)
        Input(UNU, TEMP)
        ' Selecting the pressure unit here raises UNIT_LST_PUS_SelectedIndexChanged while the file
        ' is still being read.
        FNCT_LIST.Set_List(UNIT_LST_PUS, TEMP)
        Input(UNU, TEMP)
        FNCT_LIST.Set_List(UNIT_LST_QUS, TEMP)
        Input(UNU, TEMP)
        FNCT_LIST.Set_List(UNIT_LST_TUS, TEMP)
        Input(UNU, TEMP)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, TEMP)
        ' Elevation units are only held in UNITS at this point and are applied after the file is
        ' closed.
        Input(UNU, UNITS)
        '===============================================================
        Input(UNU, TEMP)
        ' Diameter is assigned straight to the combo's Text instead of being matched through
        ' Set_List like the other lists.
        DAT_LST_D.Text = TEMP
        Input(UNU, TEMP)
        FNCT_LIST.Set_List(DAT_LST_EFV, TEMP)
        Input(UNU, TEMP)
        FNCT_LIST.Set_List(LST_MTRL, TEMP)
        Input(UNU, TEMP)
        FNCT_LIST.Set_List(DAT_LST_RISER, TEMP)
        Input(UNU, TEMP)
        FNCT_LIST.Set_List(DAT_LST_TAP, TEMP)
        Input(UNU, X)
        ' The equation choice is stored as item data, so it is matched by that number rather than
        ' by display text.
        FNCT_LIST.Set_List_Itemdata(DAT_LST_EQ, X)
        Input(UNU, X)
        ' The stored number becomes the check state directly, so 0 leaves the box unchecked and 1
        ' checks it.
        CK_MULTI.CheckState = X
        '===============================================================
        COMP_FIT.Items.Clear()
        ' H is the highest index, so H + 1 lines follow. For example, H = 2 reads three lines and
        ' H = -1 reads none. Blank lines are still consumed, which keeps later reads aligned, but
        ' they are not added to the list.
        Input(UNU, H)
        If H >= 0 Then
            For I = 0 To H
                XLINE = LineInput(UNU)
                If XLINE <> "" Then
                    COMP_FIT.Items.Add(XLINE)
                End If
            Next I
        End If
        '===============================================================
        Input(UNU, CALC_ITEM)
        ' The stored item number chooses which label and field pair is passed to Calc_Click. Items
        ' 9 and 10, and any number not listed, leave the form as it is.
        Select Case CALC_ITEM
            Case 1 : Calc_Click(CALC_LBL_PS, DAT_PS)
            Case 7 : Calc_Click(CALC_LBL_D, DAT_LST_D)
            Case 8 : Calc_Click(CALC_LBL_L, DAT_L)
            Case 11 : Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 12 : Calc_Click(CALC_LBL_PD, DAT_PD)
            Case 9, 10 'do nothing
        End Select
        '===============================================================
        Input(UNU, CALC_ITEM_2)
        ' Any nonzero Short counts as True here, so for example 1 and -1 both take the first
        ' branch.
        If CALC_ITEM_2 Then
            Set_Font_Underline(CALC_LBL_VEL, 1)
            Set_Calc_Tip_(CALC_LBL_VEL, 1, TT)
            Set_Calc(DAT_VEL, 1, 0, TT)
        Else
            Set_Font_Underline(CALC_LBL_VEL, False)
            Set_Calc_Tip_(CALC_LBL_VEL, False, TT)
            Set_Calc(DAT_VEL, False, False, TT)
        End If
        '===============================================================
        If verno > 60 Then
            Read_GP_GC60(UNU, GP, 1)
        Else
            Read_GP_GC60(UNU, GP, 0)
        End If
        ' Set_Patm must follow Read_GP_GC60 because it uses the PATM_METHOD value just read into
        ' GP.
        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(UNU)
        LOCAL_PROJECT = LineInput(UNU)
        LOCAL_PREPARED = LineInput(UNU)
        LOCAL_REVIEWED = LineInput(UNU)
        ' Notes_IO reads the rest of the notes from the same open file number, so it must run
        ' before FileClose.
        LOCAL_NOTES = CalcNotes.Notes_IO(UNU)
        FileClose(UNU)
        ' Normal error raising resumes from here, so an error in the lines below does not go to
        ' READ_ERR.
        On Error GoTo 0
        '===============================================================
        FNCT_LIST.Set_List(UNIT_LST_ZUS, UNITS)
        Call Clear_Form()
        Exit Sub

READ_ERR:
        FileClose(UNU)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    'Calculation Subroutines
    '=====================================================================================================

    Private Sub CMD_CALC_Click(sender As Object, e As EventArgs) Handles CMD_CALC.Click
        Call Clear_Form()
        CALC_OK = 1

        Calculate()

    End Sub
    ''' <summary>
    ''' Closes the form without any save prompt, leaving CANCEL_OK at 1.
    ''' </summary>
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub
    ''' <summary>
    ''' Offers to save only when a file is loaded and CHANGED is nonzero. Cancel keeps the form
    ''' open, Yes saves to FILENAME first, and any other answer closes without saving.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        Dim MSG As MsgBoxResult
        If FILENAME <> "" And CHANGED <> 0 Then
            MSG = MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "LantaNia Message...")
            If MSG = MsgBoxResult.Cancel Then Exit Sub
            If MSG = MsgBoxResult.Yes Then Call Save_Data(FILENAME)
        End If
        CANCEL_OK = False
        Me.Close()
    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        ' The form's Name is what selects the help document shown.
        Call Show_Help_PDF(Name)
    End Sub
    ''' <summary>
    ''' Get_Pipe_Idx turns the diameter text into a pipe index; -1 means no entry was found, so a
    ''' warning is shown instead of the device dialog.
    ''' </summary>
    Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click
        Dim INSTR As String
        Dim CODE As Short
        INSTR = DAT_LST_D.Text
        CODE = Get_Pipe_Idx(INSTR)
        If CODE <> -1 Then
            Show_Device(0, 0, CODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' The caption is updated only when Get_File reports success; for example, FILENAME
        ' "JOB1.SRV" gives "Service Line Sizing - job1.srv...".
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = False
            Call Clear_Form()
            CHANGED = False
            Me.Text = "Service Line Sizing - " & LCase(FILENAME) & "..."
        End If
    End Sub
    ''' <summary>
    ''' The selection dialog works through the shared PIPE_SELECT_LAST_CODE: it is seeded with the
    ''' current diameter text and read back only if APP_CANCEL is False after the dialog.
    ''' </summary>
    Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
        PIPE_SELECT_LAST_CODE = DAT_LST_D.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL = False Then
            FNCT_LIST.Set_List(DAT_LST_D, PIPE_SELECT_LAST_CODE)
        End If
    End Sub
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        ' SetPrint reports cancellation through the shared APP_CANCEL, and any nonzero value skips
        ' printing.
        SetPrint.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub
        Call Print_Calc(Me)
    End Sub
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the dialog is dismissed; any other result saves to
        ' FILENAME and updates the caption.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(FILENAME)
            Me.Text = "Service Line Sizing - " & LCase(FILENAME) & "..."
        End If
    End Sub
    Private Sub CMD_BCOND_Click(sender As Object, e As EventArgs) Handles CMD_BASE.Click
        ' The base-conditions dialog edits GP. Only when it is accepted are the values copied back
        ' with Get_Base_Props, followed by Set_Patm and Clear_Form in that order.
        Call Set_Base_Props(0, GP)
        If APP_CANCEL = False Then
            Call Get_Base_Props(0, GP)
            Set_Patm(GP.PATM_METHOD)
            Clear_Form()
        End If
    End Sub
    Private Sub CMD_ADD_Click(sender As Object, e As EventArgs) Handles CMD_ADD.Click
        ' A return of 0 from Comp_Add triggers Clear_Form; any other value leaves the form as it
        ' is. The delete, insert and edit handlers below follow the same pattern.
        If Comp_Add(COMP_FIT, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub
    Private Sub CMD_DEL_Click(sender As Object, e As EventArgs) Handles CMD_DEL.Click
        If Comp_Del(COMP_FIT) = 0 Then
            Clear_Form()
        End If
    End Sub
    Private Sub CMD_CLR_Click(sender As Object, e As EventArgs) Handles CMD_CLR.Click
        ' Removes every fitting without asking for confirmation, then calls Clear_Form.
        COMP_FIT.Items.Clear()
        Clear_Form()
    End Sub
    Private Sub CMD_INS_Click(sender As Object, e As EventArgs) Handles CMD_INS.Click
        If Comp_Insert(COMP_FIT, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub
    Private Sub CMD_SEL_TAP_Click(sender As Object, e As EventArgs) Handles CMD_SEL_TAP.Click
        ' Tap and riser selection both use the shared FITTING_SELECT_LAST_CODE and SelectFitting,
        ' seeding the code from their own list and writing back only when APP_CANCEL is False.
        FITTING_SELECT_LAST_CODE = DAT_LST_TAP.Text
        SelectFitting.ShowDialog()
        If APP_CANCEL = False Then
            FNCT_LIST.Set_List(DAT_LST_TAP, FITTING_SELECT_LAST_CODE)
        End If
    End Sub
    Private Sub CMD_TAP_INFO_Click(sender As Object, e As EventArgs) Handles CMD_TAP_INFO.Click
        ' The code comes from the selected item's data rather than its text; -1 shows the warning
        ' instead of the device dialog. Tap and riser both pass 5 to Show_Device.
        Dim CODE As Short = FNCT_LIST.Get_List_Itemdata(DAT_LST_TAP)
        If CODE <> -1 Then
            Show_Device(5, 0, CODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub
    Private Sub CMD_SEL_RISER_Click(sender As Object, e As EventArgs) Handles CMD_SEL_RISER.Click
        FITTING_SELECT_LAST_CODE = DAT_LST_RISER.Text
        SelectFitting.ShowDialog()
        If APP_CANCEL = False Then
            FNCT_LIST.Set_List(DAT_LST_RISER, FITTING_SELECT_LAST_CODE)
        End If
    End Sub
    Private Sub CMD_RISER_INFO_Click(sender As Object, e As EventArgs) Handles CMD_RISER_INFO.Click
        Dim CODE As Short = FNCT_LIST.Get_List_Itemdata(DAT_LST_RISER)
        If CODE <> -1 Then
            Show_Device(5, 0, CODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub
    Private Sub CMD_EFV_INFO_Click(sender As Object, e As EventArgs) Handles CMD_EFV_INFO.Click
        Dim CODE As Short = FNCT_LIST.Get_List_Itemdata(DAT_LST_EFV)
        If CODE <> -1 Then
            ' The excess flow valve list passes 8 to Show_Device, where the pipe button passes 0.
            Show_Device(8, 0, CODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub
    Private Sub CMD_SEL_EFV_Click(sender As Object, e As EventArgs) Handles CMD_SEL_EFV.Click
        ' EFV selection uses its own shared EFV_SELECT_LAST_CODE, following the same
        ' seed-then-read-back pattern as the pipe and fitting dialogs.
        EFV_SELECT_LAST_CODE = DAT_LST_EFV.Text
        SelectEFV.ShowDialog()
        If APP_CANCEL = False Then
            FNCT_LIST.Set_List(DAT_LST_EFV, EFV_SELECT_LAST_CODE)
        End If
    End Sub
    Private Sub COMP_FIT_DoubleClick(sender As Object, e As EventArgs) Handles COMP_FIT.DoubleClick
        ' Comp_Edit returning 0 triggers Clear_Form, the same as the add, insert and delete
        ' buttons.
        Dim ITEM_ID As Short = Comp_Edit(COMP_FIT, 1, 1)
        If ITEM_ID = 0 Then Call Clear_Form()
    End Sub
    Private Sub DAT_LST_D_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_D.KeyPress
        ' Form_Key_Press_Clear returns the key code, and Enter (13) runs CK_Calc. Every input
        ' field, unit list and the fittings list below uses this same pattern.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_LST_D_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_D.SelectedIndexChanged
        ' A new list selection runs CK_Calc at once, without waiting for Enter.
        Call CK_Calc()
    End Sub
    Private Sub DAT_LST_EFV_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_EFV.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_LST_EFV_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_EFV.SelectedIndexChanged
        Call CK_Calc()
    End Sub
    Private Sub DAT_LST_EQ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_EQ.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_LST_EQ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_EQ.SelectedIndexChanged
        Call CK_Calc()
    End Sub
    Private Sub DAT_LST_GRP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_MTRL.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_LST_GRP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_MTRL.SelectedIndexChanged
        Call CK_Calc()
    End Sub
    Private Sub DAT_LST_RISER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_RISER.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_LST_RISER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_RISER.SelectedIndexChanged
        Call CK_Calc()
    End Sub
    Private Sub DAT_LST_TAP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_TAP.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_LST_TAP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_TAP.SelectedIndexChanged
        Call CK_Calc()
    End Sub
    Private Sub DAT_E_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_E.Enter
        ' Each text field calls Form_Got_Focus with itself when it gains focus.
        Call Form_Got_Focus(DAT_E)
    End Sub
    Private Sub DAT_E_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_E.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_L_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_L.Enter
        Call Form_Got_Focus(DAT_L)
    End Sub
    Private Sub DAT_L_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_L.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_PD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PD.Enter
        Call Form_Got_Focus(DAT_PD)
    End Sub
    Private Sub DAT_PD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PD.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_PS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PS.Enter
        Call Form_Got_Focus(DAT_PS)
    End Sub
    Private Sub DAT_PS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
        Call Form_Got_Focus(DAT_Q)
    End Sub
    Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_T_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.Enter
        Call Form_Got_Focus(DAT_T)
    End Sub
    Private Sub DAT_T_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_VEL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VEL.Enter
        Call Form_Got_Focus(DAT_VEL)
    End Sub
    Private Sub DAT_VEL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VEL.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_ZD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZD.Enter
        Call Form_Got_Focus(DAT_ZD)
    End Sub
    Private Sub DAT_ZD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZD.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_ZS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZS.Enter
        Call Form_Got_Focus(DAT_ZS)
    End Sub
    Private Sub DAT_ZS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub CK_MULTI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_MULTI.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub COMP_FIT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_FIT.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub UNIT_LST_EUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub UNIT_LST_LUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_LUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub UNIT_LST_VELUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        ' The pressure unit text is copied to UNITS_P, then Clear_Form runs. Unlike the other
        ' lists, this change does not call CK_Calc.
        UNITS_P.Text = UNIT_LST_PUS.Text
        Call Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        ' The elevation unit label follows the list in the same way, and Get_GC60 relies on this
        ' handler when it sets UNIT_LST_ZUS after closing the file.
        UNITS_Z.Text = UNIT_LST_ZUS.Text
        Call Clear_Form()
    End Sub

End Class
