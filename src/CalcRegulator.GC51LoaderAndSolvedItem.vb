#Region "Imports"
Imports System.Math
#End Region

Partial Friend Class CalcRegulator
    Inherits System.Windows.Forms.Form

    'CALC REGULATOR FORM

    ''' <summary>
    ''' Reads a sequential text file whose fields must be consumed in exactly the order they were
    ''' written: header, numeric values, unit lines, solved-item codes, mode flag, gas properties,
    ''' then title lines and notes. After the file is closed, the saved selections are replayed
    ''' through Calc_Click so labels, tips and calculated fields are marked again.
    ''' </summary>
    Public Sub Get_GC51(ByRef DATAFILE As String)

        Dim Local_Filenumber As Short
        Dim Item As Short
        Dim TEMP_STR, RATED_UNITS As String
        Dim BASE_FLAG As Short


        Dim LOCAL_STRING As String = ""
        'RELOADS SAVED CALCULATION INFORMATION.
        CALC_OK = 0
        ' FreeFile returns an unused file number, which stays open until every field through the
        ' notes has been read.
        Local_Filenumber = FreeFile()
        FileOpen(Local_Filenumber, DATAFILE, OpenMode.Input)
        On Error GoTo Close_On_Error
        ' The first field is a type tag. The value is read only to advance the file position and
        ' is not used afterwards.
        Input(Local_Filenumber, LOCAL_STRING) '= "GC51" (Saved As Type 51, 41, 25 Calcs)

        ' Consumes the remainder of the header line.
        LOCAL_STRING = LineInput(Local_Filenumber)

        Dim TEMP_VICW As Single
        Dim TEMP_PICW As Single
        Dim Interim_PCNT As Short
        ' These three counts are read only to decide how many following entries to skip.
        Input(Local_Filenumber, TEMP_VICW)
        Input(Local_Filenumber, TEMP_PICW)
        Input(Local_Filenumber, Interim_PCNT)

        ' The loop bounds are inclusive, so Interim_PCNT = 3 skips four entries (0 through 3).
        For Item = 0 To Interim_PCNT
            Input(Local_Filenumber, TEMP_STR)
        Next Item
        ' This loop runs from 100 up to TEMP_PICW inclusive. For example, 105 skips six entries,
        ' and any value below 100 skips none.
        For Item = 100 To TEMP_PICW
            Input(Local_Filenumber, TEMP_STR)
        Next Item

        Dim TEMP_SNGL As Single
        Input(Local_Filenumber, TEMP_SNGL)
        ' The format keeps at least one integer digit and up to ten decimals, dropping trailing
        ' zeros. For example, 12.5 shows as "12.5" and 3 shows as "3".
        DAT_CGCALC.Text = Format(TEMP_SNGL, "0.##########")

        Input(Local_Filenumber, TEMP_SNGL)
        DAT_Q.Text = Format(TEMP_SNGL, "0.##########")

        Input(Local_Filenumber, TEMP_SNGL)
        DAT_PIN.Text = Format(TEMP_SNGL, "0.##########")

        Input(Local_Filenumber, TEMP_SNGL)
        DAT_POUT.Text = Format(TEMP_SNGL, "0.##########")

        Input(Local_Filenumber, TEMP_SNGL)
        DAT_TIN.Text = Format(TEMP_SNGL, "0.##########")

        Input(Local_Filenumber, TEMP_SNGL)
        DAT_Z.Text = Format(TEMP_SNGL, "0.##########")

        Input(Local_Filenumber, TEMP_SNGL)
        DAT_PSET.Text = Format(TEMP_SNGL, "0.##########")

        Input(Local_Filenumber, TEMP_SNGL)
        ' Droop is stored as a number and placed directly into the combo box text, using the plain
        ' default number conversion instead of the decimal pattern.
        DAT_LST_DROOP.Text = Format(TEMP_SNGL, "")

        'PULLS UNITS FROM THE FILE FOR EACH VALUE
        LOCAL_STRING = LineInput(Local_Filenumber)
        ' Each unit line is passed through Convert_Legacy_Units before Set_List selects it. The
        ' lines come in this order: flow, pressure 1, pressure 2, temperature, rated, droop,
        ' velocity.
        LOCAL_STRING = Convert_Legacy_Units(LOCAL_STRING)
        Call Set_List(UNIT_LST_QUS, Trim(LOCAL_STRING))

        LOCAL_STRING = LineInput(Local_Filenumber)
        LOCAL_STRING = Convert_Legacy_Units(LOCAL_STRING)
        Call Set_List(UNIT_LST_PUS1, Trim(LOCAL_STRING))

        LOCAL_STRING = LineInput(Local_Filenumber)
        LOCAL_STRING = Convert_Legacy_Units(LOCAL_STRING)
        Call Set_List(UNIT_LST_PUS2, Trim(LOCAL_STRING))

        LOCAL_STRING = LineInput(Local_Filenumber)
        LOCAL_STRING = Convert_Legacy_Units(LOCAL_STRING)
        Call Set_List(UNIT_LST_TUS, Trim(LOCAL_STRING))

        LOCAL_STRING = LineInput(Local_Filenumber)
        ' The rated units line is held here and applied to UNIT_LST_ZUS only after the file is
        ' closed.
        RATED_UNITS = Convert_Legacy_Units(LOCAL_STRING)

        LOCAL_STRING = LineInput(Local_Filenumber)

        LOCAL_STRING = Convert_Legacy_Units(LOCAL_STRING)
        Call Set_List(UNIT_LST_DROOP, Trim(LOCAL_STRING))

        LOCAL_STRING = LineInput(Local_Filenumber)
        LOCAL_STRING = Convert_Legacy_Units(LOCAL_STRING)
        Call Set_List(UNIT_LST_VELUS, Trim(LOCAL_STRING))

        ' This line is kept in TEMP_STR and used to select DAT_LST_ST after the file is closed.
        TEMP_STR = LineInput(Local_Filenumber)

        ' Both codes are assigned directly here, bypassing Calc_Click. Calc_Click later reads the
        ' restored CALC_ITEM as the "previous" selection.
        Input(Local_Filenumber, CALC_ITEM)
        Input(Local_Filenumber, CALC_ITEM_2)

        'LOADS THE NORM/FAIL FLAG VARIABLES

        Input(Local_Filenumber, BASE_FLAG)
        ' Any nonzero flag selects failure mode. Changing Checked raises the CheckedChanged
        ' handler while the file is still open.
        If BASE_FLAG <> 0 Then
            OPT_FAIL.Checked = True
        Else
            OPT_NORMAL.Checked = True
        End If

        ' Reads the gas property block from the current file position into GP.
        Read_GP_GC60(Local_Filenumber, GP, 0)
        Set_Patm(GP.PATM_METHOD)
        'LOADS LAST COMMENTS

        LOCAL_TITLE = LineInput(Local_Filenumber)
        ' The title, project, prepared and reviewed strings are one line each. CalcNotes.Notes_IO
        ' then reads the notes from the same file number.
        LOCAL_PROJECT = LineInput(Local_Filenumber)
        LOCAL_PREPARED = LineInput(Local_Filenumber)
        LOCAL_REVIEWED = LineInput(Local_Filenumber)
        LOCAL_NOTES = CalcNotes.Notes_IO(Local_Filenumber)

        FileClose(Local_Filenumber)


        On Error GoTo 0


        ' The rated units were read before the droop and velocity units but are applied to the Z
        ' list only now.
        Call Set_List(UNIT_LST_ZUS, RATED_UNITS)

        Call Set_List(DAT_LST_ST, Trim(TEMP_STR))

        'Reset The Flowing Condition-Argument Unimportant.
        Select Case CALC_ITEM
            ' Calc_Click branches on the passed label's Tag, not on CALC_ITEM, so the label chosen
            ' here decides which field becomes marked as calculated.
            Case 0
                Calc_Click(CALC_LBL_P, DAT_POUT)
            Case 1
                Calc_Click(CALC_LBL_CG, DAT_CGCALC)
            Case 2
                Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 3
                Calc_Click(CALC_LBL_PIN, DAT_PIN)

        End Select

        'Reset the Booster Control Condition.

        Select Case CALC_ITEM_2
            ' Only 4 and 7 are acted on. Any other saved code leaves the outlet-side marking as
            ' the primary replay set it.
            Case 4
                Calc_Click(CALC_LBL_POUT, DAT_POUT)
            Case 7
                Calc_Click(CALC_LBL_PSET, DAT_PSET)
        End Select

        Call Clear_Form()
        On Error GoTo 0
        Exit Sub
Close_On_Error:
        FileClose(Local_Filenumber)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    ''' <summary>
    ''' Central switch for the solved quantity. A Tag from 0 to 3 resets all four primary labels and
    ''' fields, records the new choice and marks the outlet side according to the mode. A Tag of 4
    ''' or 7 resets pressure and set pressure and records CALC_ITEM_2. The shared tail then
    ''' underlines the label, marks DAT as calculated, moves focus off it, clears results and
    ''' toggles the table menu.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)

        Dim f, ITM As Short

        ' Late-bound conversion of the Tag to Short. A Tag that cannot convert to a number throws.
        ITM = LBL.Tag
        Select Case ITM
            Case 0, 1, 2, 3
                'RESET FONTS ON ALL.
                Call Set_Font_Underline(CALC_LBL_P, 0)
                Call Set_Font_Underline(CALC_LBL_CG, 0)
                Call Set_Font_Underline(CALC_LBL_Q, 0)
                Call Set_Font_Underline(CALC_LBL_PIN, 0)
                Call Set_Calc_Tip_(CALC_LBL_P, 0, TT)
                Call Set_Calc_Tip_(CALC_LBL_CG, 0, TT)
                Call Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
                CALC_LBL_PIN_TT()
                Call Set_Calc(DAT_CGCALC, 0, 0, TT)
                Call Set_Calc(DAT_Q, 0, 0, TT)
                Call Set_Calc(DAT_PIN, 0, 0, TT)
                'PICKS THE VARIABLE BEING CALCULATED AND DISABLES IT.
                f = CALC_ITEM
                CALC_ITEM = ITM
                'PICKS PSET OR POUT AS BEING CALCULATED-OUTLET CONTROLLED ALWAYS.
                If OPT_NORMAL.Checked = True Then
                    If CALC_ITEM <> 0 Then
                        CALC_LBL_PSET.ForeColor = Set_VB_Color(&HFF0000)
                        CALC_LBL_POUT.ForeColor = Set_VB_Color(&HFF0000)
                        Select Case CALC_ITEM_2
                            Case 4
                                'POUT IS CALCULATED.
                                Call Set_Calc(DAT_POUT, 1, 0, TT)
                                Call Set_Calc(DAT_PSET, 0, 0, TT)
                                Call Set_Calc_Tip_(CALC_LBL_POUT, 1, TT)
                                Call Set_Calc_Tip_(CALC_LBL_PSET, 0, TT)

                                Call Set_Font_Underline(CALC_LBL_POUT, 1)
                                Call Set_Font_Underline(CALC_LBL_PSET, 0)
                            Case 7
                                'PSET IS CALCULATED.

                                Call Set_Calc(DAT_POUT, 0, 0, TT)
                                Call Set_Calc(DAT_PSET, 1, 0, TT)

                                Call Set_Calc_Tip_(CALC_LBL_POUT, 0, TT)
                                Call Set_Calc_Tip_(CALC_LBL_PSET, 1, TT)
                                Call Set_Font_Underline(CALC_LBL_POUT, 0)
                                Call Set_Font_Underline(CALC_LBL_PSET, 1)

                        End Select
                    Else
                        ' With CALC_ITEM 0 in normal mode, both outlet and set pressure fields are
                        ' marked calculated.
                        Call Set_Calc(DAT_POUT, 1, 0, TT)
                        Call Set_Calc(DAT_PSET, 1, 0, TT)
                        CALC_LBL_PSET.ForeColor = Set_VB_Color(&H80000012)
                        CALC_LBL_POUT.ForeColor = Set_VB_Color(&H80000012)
                        Call Set_Font_Underline(CALC_LBL_POUT, 0)
                        Call Set_Font_Underline(CALC_LBL_PSET, 0)
                        CALC_LBL_P_TT()
                    End If
                Else
                    Call Set_Font_Underline(CALC_LBL_PSET, 0)
                    CALC_LBL_P_TT()
                End If
                ' The prompt appears only outside loading, with the valve factor field enabled and
                ' the previous selection being valve factor. This includes clicking valve factor
                ' again. Answering Yes reruns the DAT_LST_ST handler.
                If FORM_LOADING = 0 Then
                    If DAT_CGCALC.Enabled = True Then
                        If f = 1 Then
                            If MsgBox("Reset Required Valve Factor To Rated Value.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Message...") = MsgBoxResult.Yes Then DAT_LST_ST_SelectedIndexChanged(DAT_LST_ST, New System.EventArgs())
                        End If
                    End If
                End If
            Case 4, 7
                If CALC_ITEM = CALC_ITEM_P2 Then Exit Sub
                Call Set_Font_Underline(CALC_LBL_POUT, 0)
                Call Set_Font_Underline(CALC_LBL_PSET, 0)
                Call Set_Calc_Tip_(CALC_LBL_PSET, 0, TT)
                Call Set_Calc_Tip_(CALC_LBL_POUT, 0, TT)
                Call Set_Calc(DAT_PSET, 0, 0, TT)
                Call Set_Calc(DAT_POUT, 0, 0, TT)
                ' Only CALC_ITEM_2 changes here. The shared tail then marks the clicked pressure
                ' field as calculated.
                CALC_ITEM_2 = ITM
        End Select

        If CALC_ITEM <> 2 Then
            If OPT_FAIL.Checked = True Then
                ' In failure mode the outlet and set pressure labels are never underlined. The
                ' test compares label captions, so changing that caption text changes this
                ' behaviour.
                If LBL.Text.Equals("Outlet Pressure:") = False And LBL.Text.Equals("Set Pressure:") = False Then
                    Call Set_Font_Underline(CType(LBL, Label), 1)
                End If
                ' The outlet pressure tip uses level 2 when some quantity other than 0 is solved,
                ' and level 1 when it is 0.
                If CALC_ITEM <> 0 Then
                    Call Set_Calc_Tip_(CALC_LBL_POUT, 2, TT)
                Else
                    Call Set_Calc_Tip_(CALC_LBL_POUT, 1, TT) ' SET THE TIP FOR OPTIONS INCLUDING POUT CALC OR SET.
                End If
            Else
                Select Case CALC_ITEM
                    Case 0
                        Call Set_Calc(DAT_POUT, 1, 0, TT)
                        'SET LABEL.
                        Call Set_Font_Underline(CType(LBL, Label), 1)
                    Case 3, 1

                        Call Set_Font_Underline(CType(LBL, Label), 1)
                End Select
            End If
        Else
            'PERCENT CALCULATION
            If OPT_NORMAL.Checked = True Then
                Call Set_Font_Underline(CType(LBL, Label), 1)
            Else
                If CALC_ITEM = 2 Then
                    Call Set_Font_Underline(CType(LBL, Label), 1)
                End If
            End If
        End If
        ' Regardless of branch, the clicked label's tip and its data field are always marked
        ' calculated.
        Call Set_Calc_Tip_(LBL, 1, TT)
        Call Set_Calc(DAT, 1, 0, TT)
        ' A field that is now calculated should not keep focus. Focus moves forward to the next
        ' tab-stop control, wrapping around if needed.
        If CBool(DAT.Focused) Then Call SelectNextControl(CType(DAT, System.Windows.Forms.Control), True, True, True, True)
        Call Clear_Form()

        ' The table menu is only usable when flow is solved.
        Select Case CALC_ITEM
            Case 2
                MENU_CALC_TABLE.Enabled = True
            Case Else
                MENU_CALC_TABLE.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, so the work runs only for the newly checked
    ''' button. Failure mode disables set pressure, droop and their units, stashes the set pressure
    ''' text, shows "*N/C*" and finishes with CK_Calc.
    ''' </summary>
    Private Sub OPT_FAIL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_FAIL.CheckedChanged

        ' Checked is read late-bound from the sender object.
        If eventSender.Checked Then

            DAT_LST_ST_SelectedIndexChanged(DAT_LST_ST, New System.EventArgs())
            Call Set_Calc(DAT_POUT, 0, 0, TT)
            Call Set_Calc(DAT_PSET, 1, 0, TT)
            CALC_LBL_PSET.ForeColor = Set_VB_Color(&H80000012)

            Call Set_Font_Underline(CALC_LBL_PSET, 0)

            LBL_DROOP.Enabled = False
            DAT_LST_DROOP.Enabled = False

            UNIT_LST_DROOP.Enabled = False
            CALC_LBL_POUT.ForeColor = Set_VB_Color(&H80000012)

            CALC_LBL_PSET.Enabled = False
            DAT_PSET.Enabled = False
            UNIT_LST_PUS2.Enabled = False
            ' The text is stashed before it is overwritten, so normal mode can restore the user's
            ' value.
            pset_str = DAT_PSET.Text
            DAT_PSET.Text = "*N/C*"
            Call Set_Font_Underline(CALC_LBL_POUT, 0)
            DAT_PSET.BackColor = Set_VB_Color(&HFFFFFF)

            ' Outlet pressure stays marked calculated only when pressure (0) is the primary solved
            ' item.
            If CALC_ITEM = 0 Then Call Set_Calc(DAT_POUT, 1, 0, TT)
            CALC_LBL_P_TT()
            CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Form_Key_Press_Clear handles the key and returns its code. 13 (Enter) runs CK_Calc, and the
    ''' same pattern repeats for each handler below.
    ''' </summary>
    Private Sub OPT_FAIL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_FAIL.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If

    End Sub

    ''' <summary>
    ''' Re-enables the set pressure and droop controls and restores the stashed set pressure. It
    ''' then replays Calc_Click for the current CALC_ITEM, so the outlet-side marking follows
    ''' normal-mode rules again, and recalculates.
    ''' </summary>
    Private Sub OPT_NORMAL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_NORMAL.CheckedChanged

        If eventSender.Checked Then
            DAT_LST_ST_SelectedIndexChanged(DAT_LST_ST, New System.EventArgs())
            LBL_DROOP.Enabled = True
            DAT_LST_DROOP.Enabled = True

            UNIT_LST_DROOP.Enabled = True

            CALC_LBL_PSET.Enabled = True
            DAT_PSET.Enabled = True
            UNIT_LST_PUS2.Enabled = True
            ' Restores the value only outside loading and only while the placeholder is still
            ' shown. CVal converts the stashed text before formatting.
            If FORM_LOADING <> 1 And DAT_PSET.Text = "*N/C*" Then DAT_PSET.Text = Format(CVal(pset_str), "0.##########")

            Select Case CALC_ITEM
                Case 0
                    ' For pressure (0), set pressure is passed as the field to mark, unlike the
                    ' reload path, which passes outlet pressure.
                    Calc_Click(CALC_LBL_P, DAT_PSET)
                Case 1
                    Calc_Click(CALC_LBL_CG, DAT_CGCALC)
                Case 2
                    Calc_Click(CALC_LBL_Q, DAT_Q)
                Case 3
                    Calc_Click(CALC_LBL_PIN, DAT_PIN)
            End Select

            ' Recalculates after the mode switch has rebuilt the field markings.
            CK_Calc()

        End If

    End Sub

    Private Sub OPT_NORMAL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_NORMAL.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If

    End Sub


    ''' <summary>
    ''' Enter in the droop units list triggers a recalculation.
    ''' </summary>
    Private Sub UNIT_LST_DROOP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DROOP.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_PUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS1.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_PUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged
        ' UNITS_P mirrors the pressure-2 unit text, and Clear_Form drops results computed under
        ' the old units.
        UNITS_P.Text = UNIT_LST_PUS2.Text
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS2.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If

    End Sub

    ''' <summary>
    ''' Enter in the velocity units list triggers a recalculation, like the other unit lists.
    ''' </summary>
    Private Sub UNIT_LST_VELUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If

    End Sub

    ''' <summary>
    ''' Enter in the Z units list triggers a recalculation.
    ''' </summary>
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If

    End Sub

End Class
