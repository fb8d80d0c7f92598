Partial Friend Class CalcThermal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches which quantity the form solves for: the clicked label's Tag picks the group and
    ''' mode, the group's labels and boxes are unmarked, the layout for the mode is set, and then
    ''' LBL and DAT are marked. Clear_Form always runs at the end.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object, Optional RESET_OK As Short = 0)
        Dim SET_ITEM As Short

        ' LBL is Object, so Tag is read late-bound and converted to Short; a Tag that does not
        ' convert would throw here.
        SET_ITEM = LBL.Tag

        ' Runs before the Select, so mode 3 can still hide OPT_MAXTEMP again below; every other
        ' mode leaves it visible while APPLY_OK is nonzero.
        If APPLY_OK <> 0 Then OPT_MAXTEMP.Visible = True

        Select Case SET_ITEM
            Case 0 To 4
                Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_OL, 0, TT)
                Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_TCK, 0, TT)
                Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_DL, 0, TT)
                Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_TI, 0, TT)

                Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_OL, 0)
                Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_TI, 0)
                Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_DL, 0)
                Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_TCK, 0)

                Call FNCT_FORMS.Set_Calc(DAT_OL, 0, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_TI, 0, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_TMIN, 0, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_DLMIN, 0, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_DLMAX, 0, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_TMAX, 0, 0, TT)

                ' Saved only for this group, so a later click on tag 5 or 6 does not overwrite it.
                CALC_ITEM = SET_ITEM

                Select Case CALC_ITEM
                        'MAX & MIN TEMP KNOWN

                    Case 0 'SET UP FOR Finding Change in Length And Stress Between Max And Min Temp

                        ' Mode 0 shows both temperatures and the stress at each one, hides the
                        ' entered maximum change in length, and shows the computed maximum change
                        ' instead.
                        LBL_DLMIN.Text = "Total:"
                        LBL_STRESSMIN.Text = "Stress At Minimum Temperature:"
                        LBL_DLCALC.Text = "Change In Length:"

                        LBL_TMIN.Visible = True
                        LBL_TMAX.Visible = True
                        DAT_TMAX.Visible = True
                        UNITS_TMAX.Visible = True

                        LBL_DLMAX.Visible = False
                        DAT_DLMAX.Visible = False
                        UNITS_L.Visible = False

                        LBL_STRESSMAX.Visible = True
                        DAT_STRESSMAX.Visible = True

                        LBL_DLMINCALC.Visible = True
                        LBL_DLMAXCALC.Visible = True
                        DAT_DLMAXCALC.Visible = True

                        'END Case 0

                    Case 1 'SET UP FOR Finding Total Change in Length and Stress

                        ' Mode 1 shows the change-in-length boxes at both temperatures and hides
                        ' the computed-maximum row, because DAT_DLMAX is marked as a second calc
                        ' box below.
                        LBL_DLMIN.Text = "At Min Temp:"
                        LBL_STRESSMIN.Text = "Stress At Minimum Temperature:"
                        LBL_DLCALC.Text = "Total Change In Length:"

                        LBL_TMIN.Visible = True
                        LBL_TMAX.Visible = True
                        DAT_TMAX.Visible = True
                        UNITS_TMAX.Visible = True

                        LBL_DLMAX.Visible = True
                        DAT_DLMAX.Visible = True
                        UNITS_L.Visible = True

                        LBL_STRESSMAX.Visible = True
                        DAT_STRESSMAX.Visible = True

                        LBL_DLMINCALC.Visible = False
                        LBL_DLMAXCALC.Visible = False
                        DAT_DLMAXCALC.Visible = False

                        ' Together with DAT (passed in by the caller), this leaves two boxes
                        ' marked with flag 1 in mode 1.
                        Call FNCT_FORMS.Set_Calc(DAT_DLMAX, 1, 0, TT)

                        'END Case 1

                    Case 3 'SET UP FOR FINDING Stress When Temp Is Known

                        ' Mode 3 keeps only the check temperature row: every maximum-temperature,
                        ' maximum-stress and computed-maximum control is hidden, and the labels
                        ' are reworded for a single check value.
                        LBL_DLMIN.Text = "At Check:"
                        LBL_STRESSMIN.Text = "Total Stress:"
                        LBL_DLCALC.Text = "Total Change In Length:"

                        LBL_TMIN.Visible = False
                        LBL_TMAX.Visible = False
                        DAT_TMAX.Visible = False
                        UNITS_TMAX.Visible = False

                        LBL_DLMAX.Visible = False
                        DAT_DLMAX.Visible = False
                        UNITS_L.Visible = False

                        LBL_STRESSMAX.Visible = False
                        DAT_STRESSMAX.Visible = False

                        LBL_DLMINCALC.Visible = False
                        LBL_DLMAXCALC.Visible = False
                        DAT_DLMAXCALC.Visible = False

                        ' With APPLY_OK set, only the minimum/check option stays usable, so
                        ' OPT_MINTEMP is checked to match the hidden OPT_MAXTEMP.
                        If APPLY_OK <> 0 Then
                            OPT_MAXTEMP.Visible = False 'Set Initial Settings For APPLY PTI
                            OPT_MINTEMP.Checked = True
                        End If

                        'END Case 3

                    Case 4 'MIN TEMP. AND DL KNOWN - SET UP TO FIND TMAX AND DLMAX

                        ' Mode 4 uses the same visible layout as mode 1; the trailing spaces in
                        ' these captions differ from mode 1 only as text.
                        LBL_DLMIN.Text = "At Min Temp:"
                        LBL_STRESSMIN.Text = "Stress At Minimum Temperature: "
                        LBL_DLCALC.Text = "Total Change In Length: "

                        LBL_TMIN.Visible = True
                        LBL_TMAX.Visible = True
                        DAT_TMAX.Visible = True
                        UNITS_TMAX.Visible = True

                        LBL_DLMAX.Visible = True
                        DAT_DLMAX.Visible = True
                        UNITS_L.Visible = True

                        LBL_STRESSMAX.Visible = True
                        DAT_STRESSMAX.Visible = True

                        LBL_DLMINCALC.Visible = False
                        LBL_DLMAXCALC.Visible = False
                        DAT_DLMAXCALC.Visible = False

                        ' In mode 4 the second marked box is DAT_TMAX instead of DAT_DLMAX.
                        Call FNCT_FORMS.Set_Calc(DAT_TMAX, 1, 0, TT)
                        'END Case 4

                End Select

            Case 5  'SET EFFECTIVE YIELD

                ' Tags 5 and 6 form a separate pair: only the other yield label and box are
                ' unmarked, so the thermal group's marks are left as they were.
                Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_PSMYS, 0)
                Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_PSMYS, 0, TT)
                Call FNCT_FORMS.Set_Calc(DAT_PSMYS, 0, 0, TT)
                CALC_ITEM_2 = SET_ITEM
                ' The yield selection button is enabled only when tag 6 is the chosen item, and
                ' disabled for tag 5.
                CMD_SEL_SMYS.Enabled = False

            Case 6 'SET MIN SPEC. YIELD

                Call FNCT_FORMS.Set_Font_Underline(CALC_LBL_SMYS, 0)
                Call FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_SMYS, 0, TT)
                ' DAT_SMYS is reset with a third argument of 3, where every other reset in this
                ' method passes 0.
                Call FNCT_FORMS.Set_Calc(DAT_SMYS, 0, 3, TT)
                CALC_ITEM_2 = SET_ITEM
                CMD_SEL_SMYS.Enabled = True
                'END CASE
        End Select

        ' Marking the clicked pair comes after all the resets above, so the resets cannot undo it.
        Call FNCT_FORMS.Set_Font_Underline(LBL, 1)
        Call FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
        Call FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
        ' If the box just marked has the focus, focus moves forward to the next tab-stop control,
        ' searching nested controls and wrapping at the end.
        If DAT.Focused Then Call SelectNextControl(DAT, True, True, True, True)

        ' Called after every mode change, whichever group the tag belonged to.
        Clear_Form()
    End Sub

    Private Sub CALC_LBL_OL_Click(sender As Object, e As EventArgs) Handles CALC_LBL_OL.Click
        Call Calc_Click(CALC_LBL_OL, DAT_OL, 0)
    End Sub

    Private Sub CALC_LBL_PSMYS_Click(sender As Object, e As EventArgs) Handles CALC_LBL_PSMYS.Click
        Call Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS, 0)
    End Sub

    Private Sub CALC_LBL_SMYS_Click(sender As Object, e As EventArgs) Handles CALC_LBL_SMYS.Click
        Call Calc_Click(CALC_LBL_SMYS, DAT_SMYS, 0)
    End Sub

    Private Sub CALC_LBL_TI_Click(sender As Object, e As EventArgs) Handles CALC_LBL_TI.Click
        Call Calc_Click(CALC_LBL_TI, DAT_TI, 0)
    End Sub

    ''' <summary>
    ''' Every box's Enter event goes to Form_Got_Focus with that box; DAT_DLMAX and DAT_TMAX are
    ''' handled further down.
    ''' </summary>
    Private Sub DAT_DL_Enter(sender As Object, e As EventArgs) Handles DAT_DLMIN.Enter
        Call Form_Got_Focus(DAT_DLMIN)
    End Sub

    Private Sub DAT_MOE_Enter(sender As Object, e As EventArgs) Handles DAT_MOE.Enter
        Call Form_Got_Focus(DAT_MOE)
    End Sub

    Private Sub DAT_OL_Enter(sender As Object, e As EventArgs) Handles DAT_OL.Enter
        Call Form_Got_Focus(DAT_OL)
    End Sub

    Private Sub DAT_PSMYS_Enter(sender As Object, e As EventArgs) Handles DAT_PSMYS.Enter
        Call Form_Got_Focus(DAT_PSMYS)
    End Sub

    Private Sub DAT_SMYS_Enter(sender As Object, e As EventArgs) Handles DAT_SMYS.Enter
        Call Form_Got_Focus(DAT_SMYS)
    End Sub

    Private Sub DAT_TCK_Enter(sender As Object, e As EventArgs) Handles DAT_TMIN.Enter
        Call Form_Got_Focus(DAT_TMIN)
    End Sub

    Private Sub DAT_TI_Enter(sender As Object, e As EventArgs) Handles DAT_TI.Enter
        Call Form_Got_Focus(DAT_TI)
    End Sub

    Private Sub DAT_XCOEFF_Enter(sender As Object, e As EventArgs) Handles DAT_XCOEFF.Enter
        Call Form_Got_Focus(DAT_XCOEFF)
    End Sub

    ''' <summary>
    ''' Key presses from both change-in-length boxes pass through Form_Key_Press_Clear; a return
    ''' value of 13 (the Enter key code) runs CK_Calc.
    ''' </summary>
    Private Sub DAT_DL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_DLMIN.KeyPress, DAT_DLMAX.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_MOE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_MOE.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_OL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_OL.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_PSMYS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_PSMYS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_SMYS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_SMYS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' One handler serves both temperature boxes, and the other box and unit-list handlers follow
    ''' the same Enter-to-calculate pattern.
    ''' </summary>
    Private Sub DAT_TCK_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_TMIN.KeyPress, DAT_TMAX.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_TI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_TI.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_XCOEFF_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_XCOEFF.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' UNIT_LST_LUS1 is handled here but has no WithEvents field in this file.
    ''' </summary>
    Private Sub UNIT_LST_LUS1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UNIT_LST_LUS1.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_LUS2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UNIT_LST_LUS2.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_SUS1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UNIT_LST_SUS1.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_SUS2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UNIT_LST_SUS2.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' The temperature unit chosen in UNIT_LST_TUS is copied to both temperature unit labels, and
    ''' the form is then cleared just as it is on a mode change.
    ''' </summary>
    Private Sub UNIT_LST_TUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        UNITS_TMIN.Text = UNIT_LST_TUS.Text
        UNITS_TMAX.Text = UNIT_LST_TUS.Text
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_XUS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UNIT_LST_XUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' SelectData receives its inputs through the shared SET_SELECT_VAL, SET_SELECT_UNIT and
    ''' SET_SELECT_STYLE values and returns its results through the same ones; style 3 is used for
    ''' the modulus of elasticity.
    ''' </summary>
    Private Sub CMD_SEL_MOE_Click(sender As Object, e As EventArgs) Handles CMD_SEL_MOE.Click

        SET_SELECT_VAL = DAT_MOE.Text
        SET_SELECT_UNIT = UNIT_LST_SUS2.Text
        SET_SELECT_STYLE = 3
        SelectData.ShowDialog()

        ' A nonzero APP_CANCEL after the modal dialog closes leaves the box, the unit list and the
        ' results untouched.
        If APP_CANCEL <> 0 Then Exit Sub

        DAT_MOE.Text = SET_SELECT_VAL
        ' The returned unit is applied to the stress-unit list that goes with DAT_MOE, and CK_Calc
        ' then recalculates with the new pair.
        Call FNCT_LIST.Set_List(UNIT_LST_SUS2, SET_SELECT_UNIT)

        Call CK_Calc()

    End Sub

    Private Sub CMD_SEL_XC_Click(sender As Object, e As EventArgs) Handles CMD_SEL_XC.Click

        SET_SELECT_VAL = DAT_XCOEFF.Text
        SET_SELECT_UNIT = UNIT_LST_XUS.Text
        ' Same exchange as the modulus button, but with style 4 and the expansion-coefficient box
        ' and unit list.
        SET_SELECT_STYLE = 4
        SelectData.ShowDialog()

        If APP_CANCEL <> 0 Then Exit Sub

        DAT_XCOEFF.Text = SET_SELECT_VAL
        Call FNCT_LIST.Set_List(UNIT_LST_XUS, SET_SELECT_UNIT)

        Call CK_Calc()

    End Sub

    Private Sub CMD_SEL_SMYS_Click(sender As Object, e As EventArgs) Handles CMD_SEL_SMYS.Click

        SET_SELECT_VAL = DAT_SMYS.Text
        SET_SELECT_UNIT = UNIT_LST_SUS1.Text
        ' Style 2 with UNIT_LST_SUS1; this button is usable only while tag 6 is selected (see
        ' Calc_Click).
        SET_SELECT_STYLE = 2
        SelectData.ShowDialog()

        If APP_CANCEL <> 0 Then Exit Sub

        DAT_SMYS.Text = SET_SELECT_VAL
        Call FNCT_LIST.Set_List(UNIT_LST_SUS1, SET_SELECT_UNIT)

        Call CK_Calc()

    End Sub

    ''' <summary>
    ''' The length unit label for DAT_DLMAX follows UNIT_LST_LUS2. Unlike the temperature list, this
    ''' change does not clear the form.
    ''' </summary>
    Private Sub UNIT_LST_LUS2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_LUS2.SelectedIndexChanged
        UNITS_L.Text = UNIT_LST_LUS2.Text
    End Sub

    Private Sub CALC_LBL_CHG_LNGTH_Click(sender As Object, e As EventArgs) Handles CALC_LBL_DL.Click
        Call Calc_Click(CALC_LBL_DL, DAT_DLMIN, 0)
    End Sub

    Private Sub CALC_LBL_CHG_TEMP_Click(sender As Object, e As EventArgs) Handles CALC_LBL_TCK.Click
        Call Calc_Click(CALC_LBL_TCK, DAT_TMIN, 0)
    End Sub

    Private Sub DAT_DLMAX_Enter(sender As Object, e As EventArgs) Handles DAT_DLMAX.Enter
        Call Form_Got_Focus(DAT_DLMAX)
    End Sub

    Private Sub DAT_TMAX_Enter(sender As Object, e As EventArgs) Handles DAT_TMAX.Enter
        Call Form_Got_Focus(DAT_TMAX)
    End Sub


    ''' <summary>
    ''' The first focus goes to DAT_OL unless that box is read-only, in which case DAT_DLMIN gets it
    ''' instead.
    ''' </summary>
    Private Sub CalcThermal_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If DAT_OL.ReadOnly Then
            DAT_DLMIN.Focus()
        Else
            DAT_OL.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Sends a file to the loader for its version string. It returns 1 after a GC60, GC50 or GC40
    ''' loader runs, 0 for "CANCEL", and -1 for any other string; for example, "GC40_EXP" calls
    ''' Get_GC40 and returns 1.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short

        ' Set first so that the "CANCEL" branch, which exits at once, returns 0.
        File_Router = 0

        Select Case ver_str
            Case VER_NO
                Call Get_GC60(filename)
            Case "GC50_EXP"
                Call Get_GC50(filename)
            Case "GC40_EXP"
                Call Get_GC40(filename)
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function
        End Select

        File_Router = 1

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        ' The button's context menu is shown through FNCT_FORMS, with the clicked control passed
        ' as the anchor.
        Call FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A fresh CalcThermal instance is handed over together with this form, so the duplicate
        ' starts as a separate window with its own state.
        Dim DUP As New CalcThermal
        Call FNCT_FORMS.Open_Duplicate_Form(Me, DUP)

    End Sub

End Class
