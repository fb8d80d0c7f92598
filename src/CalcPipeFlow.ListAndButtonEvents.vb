Friend Partial Class CalcPipeFlow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs whenever the flow equation changes: it re-checks roughness enabling, recolours the
    ''' diameter label, refreshes the fittings display and ends with CK_Calc.
    ''' </summary>
    Private Sub LST_FLOWEQ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LST_METHOD.SelectedIndexChanged

        Ck_R_Enable()

        ' The list's item data, not its index, chooses the branch, so reordering the list entries
        ' does not change which equation counts as 20.
        Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)
            Case 20    'colebrook eq.
                If CALC_ITEM = 0 Then
                    Calc_Click(CALC_LBL_P2, DAT_P2)
                End If
                ' Equation 20 gives the diameter label LBL_Z1's colour. Every other equation gives
                ' it CALC_LBL_P1's colour, so it always matches one of those two existing label
                ' styles.
                CALC_LBL_D.ForeColor = LBL_Z1.ForeColor
            Case Else
                CALC_LBL_D.ForeColor = CALC_LBL_P1.ForeColor
        End Select

        ' Display_Eq_L is skipped when the fittings list is empty.
        If COMP.Items.Count > 0 Then
            Display_Eq_L()
        End If

        CK_Calc()

    End Sub

    ''' <summary>
    ''' Repaints the thermal section and resets outlet temperature before CK_Calc, so the check sees
    ''' the new heat method's fields.
    ''' </summary>
    Private Sub LST_H_METHOD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LST_H_METHOD.SelectedIndexChanged

        Paint_Thermal()
        Set_Out_Temp()
        CK_Calc()

    End Sub

    ''' <summary>
    ''' Each CALC_LBL_ handler passes its own label and the input control it stands for to
    ''' Calc_Click, which marks that item as the one to solve for.
    ''' </summary>
    Private Sub CALC_LBL_D_Click(sender As Object, e As EventArgs) Handles CALC_LBL_D.Click

        Calc_Click(CType(sender, Label), DAT_LST_D)

    End Sub

    Private Sub CALC_LBL_E_Click(sender As Object, e As EventArgs) Handles CALC_LBL_E.Click

        Calc_Click(CType(sender, Label), DAT_E)

    End Sub

    Private Sub CALC_LBL_L_Click(sender As Object, e As EventArgs) Handles CALC_LBL_L.Click

        Calc_Click(CType(sender, Label), DAT_L)

    End Sub

    Private Sub CALC_LBL_PI_Click(sender As Object, e As EventArgs) Handles CALC_LBL_P1.Click

        Calc_Click(CType(sender, Label), DAT_P1)

    End Sub

    Private Sub CALC_LBL_PO_Click(sender As Object, e As EventArgs) Handles CALC_LBL_P2.Click

        Calc_Click(CType(sender, Label), DAT_P2)

    End Sub

    Private Sub CALC_LBL_Q_Click(sender As Object, e As EventArgs) Handles CALC_LBL_Q.Click

        Calc_Click(CType(sender, Label), DAT_Q)

    End Sub

    Private Sub CALC_LBL_R_Click(sender As Object, e As EventArgs) Handles CALC_LBL_R.Click

        Calc_Click(CType(sender, Label), DAT_R)

    End Sub

    ''' <summary>
    ''' A diameter unit change refills the diameter list through Set_Diameter(0) before clearing, so
    ''' the list is already in the new unit.
    ''' </summary>
    Private Sub UNIT_LST_DUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged

        Set_Diameter(0)

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_LUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged

        ' Each unit handler copies its list text into the matching unit label. Then it calls
        ' Clear_Form, the same step a text edit triggers, so a unit change counts as an input
        ' change.
        UNITS_L.Text = UNIT_LST_LUS.Text

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged

        UNITS_Z.Text = UNIT_LST_ZUS.Text

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged

        UNITS_T.Text = UNIT_LST_TUS.Text

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_VELUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged

        UNITS_VEL.Text = UNIT_LST_VELUS.Text

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_14.SelectedIndexChanged

        ' UNIT_LST_14 alone sets the unit for the three related values. Its text goes to both
        ' UNITS_15 and UNITS_16, and the CMD_15 and CMD_16 dialogs are also seeded from it.
        UNITS_15.Text = UNIT_LST_14.Text
        UNITS_16.Text = UNIT_LST_14.Text

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_12.SelectedIndexChanged

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_EUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_EUS.SelectedIndexChanged

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged

        UNITS_P.Text = UNIT_LST_PUS.Text

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_QUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_RUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_RUS.SelectedIndexChanged

        Clear_Form()

    End Sub

    Private Sub CMD_BCOND_Click(sender As Object, e As EventArgs) Handles CMD_BASE.Click

        ' Get_Base_Props must run before Set_Patm and Set_ZF because both read method fields from
        ' GP. A cancelled dialog (APP_CANCEL nonzero) leaves GP unread and the form uncleared.
        Set_Base_Props(0, GP)

        If APP_CANCEL = 0 Then

            Get_Base_Props(0, GP)

            Set_Patm(GP.PATM_METHOD)
            Set_ZF(GP.Z_METHOD)

            Clear_Form()

        End If

    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click

        Clear_Form()

        CALC_OK = 1

        ' Argument 0 is the plain calculation. The context menu's table command runs the same
        ' steps with argument 1.
        Calculate(0)
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click

        CANCEL_OK = 1

        Me.Close()

    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

        Clear_All()

    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        ' Offers to save only when a file name is set and CHANGED is nonzero. A cancel answer
        ' returns before CANCEL_OK is reset, so the form stays open.
        If FILENAME <> "" And CHANGED Then  'file has been opened

            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "LantaNia Message...")
                Case vbYes
                    Save_Data(FILENAME)
                Case vbCancel
                    Exit Sub
            End Select

        End If

        CANCEL_OK = 0

        Me.Close()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

        Show_Help_PDF(Me.Name)

    End Sub

    Private Sub CMD_PIPE_INFO_Click(sender As Object, e As EventArgs) Handles CMD_PIPE_INFO.Click

        Dim z As Short
        Dim sty_range, temp_code As String
        Dim itm As Short
        Dim itm_code, itm_desc_1, itm_desc_2, itm_desc_3 As String

        sty_range = ""

        ' The current diameter list text is the pipe code looked up. Get_Pipe_Idx giving -1 means
        ' no matching pipe data, and the warning is shown instead.
        temp_code = DAT_LST_D.Text

        itm = Get_Pipe_Idx(temp_code)

        If itm <> -1 Then

            itm_code = ""
            itm_desc_1 = ""
            itm_desc_2 = ""
            itm_desc_3 = ""
            ' All code and description strings start empty and z starts at 0 before Show_Device.
            z = 0

            Show_Device(0, z, itm, itm_code, itm_desc_1, itm_desc_2, itm_desc_3, sty_range)

        Else

            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "LantaNia Warning...")

        End If
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        Dim Response As Short

        Response = Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE)    'Get File Name To Open

        ' Get_File's Short result is used as a Boolean, so any nonzero value counts as a
        ' successful open.
        If Response Then

            CALC_OK = 0

            Call Clear_Form()
            CHANGED = 0

            Me.Text = "Pipe Flow - " & LCase(FILENAME) & "..."

        End If

    End Sub

    Private Sub CMD_SEL_PIPE_Click(sender As Object, e As EventArgs) Handles CMD_SEL_PIPE.Click

        ' PIPE_SELECT_LAST_CODE is shared with the SelectPipe dialog. It is seeded with the
        ' current code and read back into the list only when APP_CANCEL is 0.
        PIPE_SELECT_LAST_CODE = DAT_LST_D.Text

        SelectPipe.ShowDialog()

        If APP_CANCEL = 0 Then

            Call Set_List(DAT_LST_D, PIPE_SELECT_LAST_CODE)

        End If

    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        SetPrint.ShowDialog()           'set print options

        ' Any nonzero APP_CANCEL left by the print options dialog stops printing.
        If APP_CANCEL Then Exit Sub

        Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

        ' File_IO signals cancel by returning the string "CANCEL". Any other result goes on to
        ' Save_Data using FILENAME as it stands after the call.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then

            Save_Data(FILENAME)

            Me.Text = "Pipe Flow - " & LCase(FILENAME) & "..."

        End If

    End Sub

    ''' <summary>
    ''' Exchanges the inlet and outlet pressure, elevation and temperature texts through one
    ''' temporary string. Each assignment fires DAT_TextChanged, so the form is cleared as the
    ''' values move.
    ''' </summary>
    Private Sub CMD_SWAP_Click(sender As Object, e As EventArgs) Handles CMD_SWAP.Click

        Dim temp_str As String

        temp_str = DAT_P1.Text

        DAT_P1.Text = DAT_P2.Text
        DAT_P2.Text = temp_str

        temp_str = DAT_Z1.Text

        DAT_Z1.Text = DAT_Z2.Text
        DAT_Z2.Text = temp_str

        temp_str = DAT_T1.Text

        DAT_T1.Text = DAT_T2.Text
        DAT_T2.Text = temp_str

    End Sub

    Private Sub CMD_ADD_Click(sender As Object, e As EventArgs) Handles CMD_ADD.Click

        ' The list is refreshed and the form cleared only when Comp_Add returns 0. CMD_DEL and
        ' CMD_INS follow the same rule with Comp_Del and Comp_Insert.
        If Comp_Add(COMP, 1, 1) = 0 Then

            Display_Eq_L()
            Call Clear_Form()

        End If

    End Sub

    Private Sub CMD_CLR_Click(sender As Object, e As EventArgs) Handles CMD_CLR.Click

        ' Clearing all fittings does not go through Display_Eq_L. Comp_Clear empties DAT_L_ADD and
        ' resets the tab caption itself.
        Comp_Clear()

        Clear_Form()

    End Sub

    Private Sub CMD_DEL_Click(sender As Object, e As EventArgs) Handles CMD_DEL.Click

        If Comp_Del(COMP) = 0 Then

            Call Display_Eq_L()
            Call Clear_Form()

        End If

    End Sub

    Private Sub CMD_INS_Click(sender As Object, e As EventArgs) Handles CMD_INS.Click

        If Comp_Insert(COMP, 1, 1) = 0 Then

            Call Display_Eq_L()
            Call Clear_Form()

        End If

    End Sub

    Private Sub Comp_Clear()

        Call COMP.Items.Clear()

        DAT_L_ADD.Text = ""

        TB_OTHER.Text = "Other Data"

    End Sub

    Private Sub CMD_14_Click(sender As Object, e As EventArgs) Handles CMD_14.Click

        ' SelectData reads the seed unit and style from the shared SET_SELECT_UNIT and
        ' SET_SELECT_STYLE. It returns the value in SET_SELECT_VAL and the chosen unit in
        ' SET_SELECT_UNIT.
        SET_SELECT_UNIT = UNIT_LST_14.Text
        SET_SELECT_STYLE = 13

        SelectData.ShowDialog()

        If APP_CANCEL = 0 Then

            DAT_14.Text = SET_SELECT_VAL

            ' Selecting the returned unit fires UNIT_LST_14's handler, which relabels UNITS_15 and
            ' UNITS_16 and clears the form. CK_Calc then runs on the new value.
            Set_List(UNIT_LST_14, SET_SELECT_UNIT)

            Call CK_Calc()

        End If

    End Sub

    Private Sub CMD_15_Click(sender As Object, e As EventArgs) Handles CMD_15.Click

        SET_SELECT_UNIT = UNIT_LST_14.Text
        ' This handler passes style 15 and CMD_16 passes style 14. Neither changes UNIT_LST_14, so
        ' their values are taken in its current unit.
        SET_SELECT_STYLE = 15

        SelectData.ShowDialog()

        If APP_CANCEL = 0 Then

            DAT_15.Text = SET_SELECT_VAL

            Call CK_Calc()

        End If
    End Sub

    Private Sub CMD_16_Click(sender As Object, e As EventArgs) Handles CMD_16.Click

        SET_SELECT_UNIT = UNIT_LST_14.Text
        SET_SELECT_STYLE = 14

        SelectData.ShowDialog()

        If APP_CANCEL = 0 Then

            DAT_16.Text = SET_SELECT_VAL

            Call CK_Calc()

        End If
    End Sub

    Private Sub CalcPipeFlow_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Runs the tab change handler once after the form is first shown, as if the user had
        ' selected the current tab.
        TB_SelectedIndexChanged(TAB, New System.EventArgs)

    End Sub

    Private Sub DAT_LST_D_Enter(sender As Object, e As EventArgs) Handles DAT_LST_D.Enter

        Call Form_Got_Focus(sender)

    End Sub

    Private Sub DAT_TextChanged(sender As Object, e As EventArgs) Handles DAT_E.TextChanged, DAT_L.TextChanged, DAT_Z2.TextChanged, DAT_P1.TextChanged, DAT_P2.TextChanged, DAT_Z1.TextChanged, DAT_T1.TextChanged, DAT_T2.TextChanged, DAT_R.TextChanged, DAT_Q.TextChanged, DAT_ZF.TextChanged, DAT_ZB.TextChanged

        ' sender is late-bound as Object, so ReadOnly is looked up at run time. Text written into
        ' read-only boxes does not clear the form.
        If Not sender.ReadOnly Then Clear_Form()

    End Sub

    Public Sub Set_ZF(ByRef Z_METHOD As Short)

        ' Method 11 enables the z-factor group and hides the calculated z box. Every other method
        ' disables the group and shows DAT_ZCALC instead.
        Select Case Z_METHOD

            Case 11
                FRM_ZFACTOR.Enabled = True
                LBL_ZCALC.Visible = False
                DAT_ZCALC.Visible = False

            Case Else
                FRM_ZFACTOR.Enabled = False
                LBL_ZCALC.Visible = True
                DAT_ZCALC.Visible = True

        End Select

    End Sub

    Private Sub LST_SIZEGRP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LST_SIZEGRP.SelectedIndexChanged

        CK_Calc()

    End Sub

    Private Sub DAT_ZB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_ZF.KeyPress, DAT_ZB.KeyPress

        ' Both z boxes share this handler. CK_Calc runs only when Form_Key_Press_Clear reports the
        ' Enter key.
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then

            CK_Calc()

        End If

    End Sub

    Private Sub DAT_ZF_Enter(sender As Object, e As EventArgs) Handles DAT_ZF.Enter, DAT_ZB.Enter

        Call Form_Got_Focus(sender)

    End Sub

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click

        ' The context menu opens from the button that raised the click.
        Call Show_Context_Menu(CON_MEN, sender)

    End Sub

    Private Sub MENU_CALC_TABLE_Click(sender As Object, e As EventArgs) Handles MENU_CALC_TABLE.Click

        Clear_Form()

        CALC_OK = 1

        Calculate(1)

    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click

        ' A fresh CalcPipeFlow instance is created for every duplicate and handed with this form
        ' to Open_Duplicate_Form.
        Dim frm As New CalcPipeFlow

        Open_Duplicate_Form(Me, frm)

    End Sub

    ''' <summary>
    ''' Maps a file's version tag to the reader for its layout. Tags read by the same routine are
    ''' told apart by the second argument.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short

        ' Result is 1 for any recognised tag, -1 for an unknown one and 0 for "CANCEL". For
        ' example "GC51_CLC" calls Get_GC50 with 1, leaves 0 here and is raised to 1 at the end.
        File_Router = 0

        Select Case ver_str

            Case "GC40_CLC"
                Call Get_GC40(filename, 0)

            Case "GC41_CLC"
                Call Get_GC40(filename, 1)

            Case "GC50_CLC"
                Call Get_GC50(filename, 0)

            Case "GC51_CLC"
                Call Get_GC50(filename, 1)

            Case "GC52_CLC"
                Call Get_GC50(filename, 2)

            Case "GC60_CLC"
                Call Get_GC60(filename, 60)

            Case VER_NO
                Call Get_GC60(filename, 61)

            Case "CANCEL"
                'user clicked cancel button
                Exit Function

            Case Else
                File_Router = -1

        End Select

        ' The "CANCEL" branch exits before this point, so it is the only way to return 0.
        If File_Router <> -1 Then File_Router = 1

    End Function

End Class
