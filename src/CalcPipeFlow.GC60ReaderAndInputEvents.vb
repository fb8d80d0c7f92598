Partial Class CalcPipeFlow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from a saved calculation file that is read strictly in sequence. Each Input
    ''' or LineInput call takes the next field, so the read order below is the file format, and
    ''' moving, adding or removing any read shifts every later value into the wrong control. verno
    ''' only affects how the gas properties block is read.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, verno As Short)
        Dim FileNo As Short
        Dim NUM_COMP As Short, tmpI As Short, TMPS As String = "", TMPF As Single
        Dim TMP2 As String = ""
        Dim TMP3 As String = ""
        Dim TMP4 As String = ""

        ' From here until On Error GoTo 0, a failed read or conversion is passed over and the next
        ' statement runs. A short or malformed file therefore leaves some controls with their
        ' previous contents or with defaults instead of stopping the load.
        On Error Resume Next
        ' The reset comes before any file access, so CALC_OK ends at 0 even when the load partly
        ' fails.
        CALC_OK = 0

        ' The file number stays open until FileClose below. It is also handed to Read_GP_GC60 and
        ' CalcNotes.Notes_IO, which continue reading from wherever this routine left off.
        FileNo = FreeFile()

        FileOpen(FileNo, DATAFILE, OpenMode.Input)
        ' The first comma-delimited field is read into TMPS and then overwritten at once, because
        ' LineInput discards the rest of that line as well.
        Input(FileNo, TMPS)
        ' After the heading line come 21 numeric values in fixed order. Each is shown with format
        ' 0.########## (up to ten decimals, no trailing zeros), so a stored 12.5 shows as "12.5"
        ' and a stored 3 as "3".
        TMPS = LineInput(FileNo)
        'TMPS is heading only
        Input(FileNo, TMPF) : DAT_L.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_E.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_R.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_Q.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_P1.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_P2.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_Z1.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_Z2.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_T1.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_T2.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_11.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_12.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_13.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_14.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_15.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_16.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_17.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_18.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_VEL_ALLOW.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_ZB.Text = Format(TMPF, "0.##########")
        Input(FileNo, TMPF) : DAT_ZF.Text = Format(TMPF, "0.##########")

        ' LineInput returns the remainder of the current line unchanged, so the diameter text is
        ' kept exactly as saved rather than reformatted like the numeric fields.
        TMPS = LineInput(FileNo)
        DAT_LST_D.Text = TMPS

        ' Unit choices are stored as list text and selected by matching that text through
        ' FNCT_LIST.Set_List.
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(UNIT_LST_DUS, TMPS)
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(UNIT_LST_LUS, TMPS)
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(UNIT_LST_EUS, TMPS)
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(UNIT_LST_RUS, TMPS)
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(UNIT_LST_QUS, TMPS)
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(UNIT_LST_PUS, TMPS)
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(UNIT_LST_TUS, TMPS)
        ' The next three values are held in TMP4, TMP2 and TMP3 and are applied only after the
        ' file is closed (UNIT_LST_ZUS, UNIT_LST_12, UNIT_LST_14). Their position in the file
        ' still lies between the temperature and velocity units.
        Input(FileNo, TMP4)
        Input(FileNo, TMP2)
        Input(FileNo, TMP3)
        ' The flow method that follows is stored as a number and selected by item data, not by
        ' text. It passes through CShort, which rounds halves to even, so 2.5 would select item
        ' data 2.
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(UNIT_LST_VELUS, TMPS)
        'FLOW EQ UNITS
        Input(FileNo, TMPF) : FNCT_LIST.Set_List_Itemdata(LST_METHOD, CShort(TMPF))
        ' Both settings are restored by matching their saved text, just like the unit lists.
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(LST_H_METHOD, TMPS)
        Input(FileNo, TMPS) : FNCT_LIST.Set_List(LST_SIZEGRP, TMPS)
        ' Check states are stored as integers cast to CheckState: 0 unchecked, 1 checked, 2
        ' indeterminate. If a state changes, the CheckStateChanged handlers below fire during the
        ' load and call CK_Calc, with CK_JT also calling Set_Out_Temp first.
        Input(FileNo, tmpI) : CK_JT.CheckState = CType(tmpI, CheckState)
        Input(FileNo, tmpI) : CK_COMP.CheckState = CType(tmpI, CheckState)
        Input(FileNo, tmpI) : CK_PIPESIZE.CheckState = CType(tmpI, CheckState)

        ' The saved solve-for index picks which field is marked for calculation. For example, 4
        ' marks flow Q and enables the table menu. A value outside 0 to 6 matches no case, so no
        ' field is re-marked and CALC_ITEM keeps the raw value read.
        Input(FileNo, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0 : Calc_Click(CALC_LBL_D, DAT_LST_D)
            Case 1 : Calc_Click(CALC_LBL_L, DAT_L)
            Case 2 : Calc_Click(CALC_LBL_E, DAT_E)
            Case 3 : Calc_Click(CALC_LBL_R, DAT_R)
            Case 4 : Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 5 : Calc_Click(CALC_LBL_P1, DAT_P1)
            Case 6 : Calc_Click(CALC_LBL_P2, DAT_P2)
        End Select

        ' The loop runs from 0 to NUM_COMP inclusive, so it reads NUM_COMP + 1 entries; for
        ' example, NUM_COMP = 2 reads three strings. Empty entries are consumed but not added, and
        ' a negative count reads none.
        Input(FileNo, NUM_COMP) : COMP.Items.Clear()
        For tmpI = 0 To NUM_COMP
            Input(FileNo, TMPS)
            If TMPS <> "" Then COMP.Items.Add(TMPS)
        Next

        ' A file version above 60 is read with flag 1, and 60 or below with flag 0. For example,
        ' verno 61 passes 1 and verno 60 passes 0.
        If verno > 60 Then
            Read_GP_GC60(FileNo, GP, 1)
        Else
            Read_GP_GC60(FileNo, GP, 0)
        End If
        ' These run after GP has been filled, so they apply the pressure and Z methods just loaded
        ' rather than earlier ones.
        Call Set_Patm(GP.PATM_METHOD)
        Call Set_ZF(GP.Z_METHOD)

        ' The four report header lines and the notes block are the last sections of the file and
        ' are read in this order.
        LOCAL_TITLE = LineInput(FileNo)
        LOCAL_PROJECT = LineInput(FileNo)
        LOCAL_PREPARED = LineInput(FileNo)
        LOCAL_REVIEWED = LineInput(FileNo)
        LOCAL_NOTES = CalcNotes.Notes_IO(FileNo)

        ' Only after closing does the routine copy the chosen pressure and temperature units to
        ' their display labels and apply the two deferred unit lists.
        FileClose(FileNo)
        UNITS_P.Text = UNIT_LST_PUS.Text
        UNITS_T.Text = UNIT_LST_TUS.Text
        FNCT_LIST.Set_List(UNIT_LST_12, TMP2)
        FNCT_LIST.Set_List(UNIT_LST_14, TMP3)


        ' Normal error handling is back from here on, so a failure while applying the deferred Z
        ' units, or in the two calls that follow, reaches the caller.
        On Error GoTo 0
        FNCT_LIST.Set_List(UNIT_LST_ZUS, TMP4) : UNITS_Z.Text = UNIT_LST_ZUS.Text

        Call Display_Eq_L() : Call Clear_Form()
    End Sub

    ''' <summary>
    ''' Marks one label and its data field as the value to be solved for. All seven labels, tips and
    ''' fields are first returned to their normal state, so exactly one stays marked however many
    ''' times this is called.
    ''' </summary>
    Sub Calc_Click(ByRef LBL As Label, ByRef DAT As Object)
        'font to standard
        Call Set_Font_Underline(CALC_LBL_D, 0)
        Call Set_Font_Underline(CALC_LBL_E, 0)
        Call Set_Font_Underline(CALC_LBL_L, 0)
        Call Set_Font_Underline(CALC_LBL_P1, 0)
        Call Set_Font_Underline(CALC_LBL_P2, 0)
        Call Set_Font_Underline(CALC_LBL_Q, 0)
        Call Set_Font_Underline(CALC_LBL_R, 0)

        Set_Calc_Tip_(CALC_LBL_D, 0, TT)
        Set_Calc_Tip_(CALC_LBL_E, 0, TT)
        Set_Calc_Tip_(CALC_LBL_L, 0, TT)
        Set_Calc_Tip_(CALC_LBL_P1, 0, TT)
        Set_Calc_Tip_(CALC_LBL_P2, 0, TT)
        Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        Set_Calc_Tip_(CALC_LBL_R, 0, TT)

        ' The diameter field is the only one reset with 4 as the third Set_Calc argument; the
        ' other six use 0.
        Set_Calc(DAT_LST_D, 0, 4, TT)
        Set_Calc(DAT_E, 0, 0, TT)
        Set_Calc(DAT_L, 0, 0, TT)
        Set_Calc(DAT_P1, 0, 0, TT)
        Set_Calc(DAT_P2, 0, 0, TT)
        Set_Calc(DAT_Q, 0, 0, TT)
        Set_Calc(DAT_R, 0, 0, TT)
        ' CALC_ITEM is taken from the label's Tag, not from the case number in Get_GC60. Each
        ' label's Tag must equal its case value (D 0, L 1, E 2, R 3, Q 4, P1 5, P2 6) for a
        ' reloaded file to keep its solve-for choice.
        CALC_ITEM = CShort(LBL.Tag)
        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)

        ' Solving for anything but diameter enables pipe selection and disables the sizing frame.
        ' Solving for diameter (0) does the reverse and shows the pipe size field and label.
        If CALC_ITEM <> 0 Then
            CMD_SEL_PIPE.Enabled = True
            CMD_PIPE_INFO.Enabled = True
            FRM_PIPESIZING.Enabled = False
            DAT_PIPESIZE.Visible = False
            LBL_PIPESIZE.Visible = False
        Else
            CMD_SEL_PIPE.Enabled = False
            CMD_PIPE_INFO.Enabled = False
            FRM_PIPESIZING.Enabled = True
            DAT_PIPESIZE.Visible = True
            LBL_PIPESIZE.Visible = True
        End If
        ' If the field just marked for solving has focus, focus moves forward in tab order, using
        ' tab stops only, including nested controls and wrapping at the end.
        If DAT.Focused Then
            Me.SelectNextControl(DAT, True, True, True, True)
        End If
        Set_Diameter(0) : Call Clear_Form()
        ' Only flow Q (item 4) enables the calculation table menu; every other choice disables it.
        Select Case CALC_ITEM
            Case 4 : MENU_CALC_TABLE.Enabled = True
            Case Else : MENU_CALC_TABLE.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Toggling the checkbox recalculates immediately; this also happens when Get_GC60 changes its
    ''' state during a load.
    ''' </summary>
    Private Sub CK_COMP_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CK_COMP.CheckStateChanged
        Call CK_Calc()
    End Sub

    Private Sub CK_COMP_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CK_COMP.KeyPress
        ' Form_Key_Press_Clear returns the key's character code, and 13 (Enter) triggers a
        ' recalculation. The same pattern is repeated in every KeyPress handler below.
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub CK_JT_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CK_JT.CheckStateChanged
        ' Set_Out_Temp runs before CK_Calc, so whatever it changes is already in place when the
        ' calculation runs.
        Call Set_Out_Temp()
        CK_Calc()
    End Sub

    Private Sub CK_JT_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CK_JT.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub CK_PIPESIZE_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CK_PIPESIZE.CheckStateChanged
        ' Toggling pipe sizing recalculates immediately, the same way the other checkboxes do.
        CK_Calc()
    End Sub

    Private Sub CK_PIPESIZE_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CK_PIPESIZE.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' The component list recalculates on Enter, like the input fields.
    ''' </summary>
    Private Sub COMP_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles COMP.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_11_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_11.Enter
        ' Each data field's Enter event passes the control to Form_Got_Focus. The field is
        ' identified through sender, so the same call serves every handler.
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_11_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_11.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_12_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_12.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_12_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_12.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_13_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_13.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_13_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_13.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_14_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_14.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_14_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_14.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_15_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_15.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_15_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_15.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_16_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_16.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_16_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_16.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_17_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_17.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_17_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_17.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_18_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_18.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_18_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_18.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_E_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_E.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_E_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_E.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_L_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_L.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_L_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_L.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' The Handles clause decides the wiring, not the method name: DAT_PIN handlers serve DAT_P1,
    ''' DAT_POUT serve DAT_P2, DAT_TIN and DAT_TOUT serve DAT_T1 and DAT_T2, and DAT_ZIN and
    ''' DAT_ZOUT serve DAT_Z1 and DAT_Z2.
    ''' </summary>
    Private Sub DAT_PIN_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_P1.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_PIN_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_P1.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_POUT_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_P2.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_POUT_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_P2.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_Q_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_Q.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_Q_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_Q.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_R_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_R.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_R_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_R.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_TIN_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_T1.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_TIN_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_T1.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_TOUT_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_T2.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_TOUT_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_T2.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_VEL_ALLOW_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_VEL_ALLOW.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_VEL_ALLOW_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_VEL_ALLOW.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_ZIN_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_Z1.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_ZIN_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_Z1.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_ZOUT_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles DAT_Z2.Enter
        Call Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_ZOUT_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_Z2.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' The diameter field recalculates on Enter; no Enter-event focus handler is wired to it here.
    ''' </summary>
    Private Sub DAT_LST_D_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DAT_LST_D.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' This handler is wired to LST_METHOD, the list restored by item data in Get_GC60.
    ''' </summary>
    Private Sub LST_FLOWEQ_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub LST_H_METHOD_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles LST_H_METHOD.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub LST_SIZEGRP_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles LST_SIZEGRP.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' UNIT_LST_12 and UNIT_LST_14 are the two unit lists whose saved values Get_GC60 applies only
    ''' after closing the file.
    ''' </summary>
    Private Sub UNIT_LST_12_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_12.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_14_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_14.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_EUS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_LUS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_LUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_RUS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_RUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_VELUS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' UNIT_LST_ZUS is the list set after normal error handling is restored in Get_GC60; it
    ''' recalculates on Enter like the other unit lists.
    ''' </summary>
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then Call CK_Calc()
    End Sub

End Class
