Imports VB = Microsoft.VisualBasic

Partial Friend Class CalcHeater
    Inherits System.Windows.Forms.Form

    Private Const FORM_TITLE As String = "Line Heater Values"
    Private Const FILE_EXT As String = "htr"

    ''' <summary>
    ''' Every input is read from its text box and multiplied by the factor for its selected unit,
    ''' and temperatures are converted to R. The inputs are then checked, and one of three solver
    ''' routines is chosen by the method list. The solved value is written back after dividing it by
    ''' the same factor, so it appears in the unit the user picked. Any runtime error jumps to L8,
    ''' which shows one general message.
    ''' </summary>
    Private Sub Calculate()
        Dim G As Single, Q As Double
        Dim EFF As Single, ERG As Double
        Dim EF As Single, H1 As Single, H2 As Single, H_EF As Single
        Dim JT As Single, JT_EF As Single, P1 As Single, P2 As Single
        Dim TIN As Single, TOUT As Single, Z As Single
        Dim Q_EF As Single, P_EF As Single, ER_EF As Single
        Dim E_UNIT As String, Q_UNIT As String
        Dim P_UNIT As String, T_UNIT As String
        Dim H_UNIT As String, FUEL_UNIT As String
        Dim Z_UNIT As String, PTY As String
        Dim FUEL As Single, ZVAL As Single
        Dim GP_PB As Single, GP_TB As Single, GP_SG As Single
        Dim GP_MU As Single, GP_CPCV As Single, GP_HV As Single
        Dim CNT As Short, MTHD As Short, ATM_MTHD As Short, Z_MTHD As Short
        Dim ST As Single, CT As Single
        Dim HEQ As Double
        Dim MK As String = "", TB As String = ""
        Dim GP_PRP_FILE As String = ""

        On Error GoTo L8

        ' 0 makes the solver compute the enthalpies and the Joule-Thomson coefficient and fill
        ' them in. 1 uses the enthalpies the user typed. 2 reads the inlet-enthalpy box as the CT
        ' value.
        MTHD = Get_List_Itemdata(LST_METHOD)

        Q_UNIT = UNIT_LST_QUS.Text
        ' Q_EF is kept so that a solved flow can be divided back into the chosen unit at the end.
        Q_EF = Calc_Fact("QUS", Q_UNIT, 0.0!)
        Q = CVal(DAT_Q.Text) * Q_EF

        P_UNIT = UNIT_LST_PUS.Text
        P_EF = Calc_Fact("PUS", P_UNIT, 0.0!)
        P1 = CVal(DAT_PIN.Text) * P_EF
        P2 = CVal(DAT_POUT.Text) * P_EF

        T_UNIT = UNIT_LST_TUS.Text
        ' Both temperatures are converted to R. This makes the later "<= 0" checks reject values
        ' at or below absolute zero, whatever unit was entered.
        TIN = Calc_T(T_UNIT, "R", CVal(DAT_TIN.Text))
        TOUT = Calc_T(T_UNIT, "R", CVal(DAT_TOUT.Text))

        Z = CVal(DAT_Z.Text)
        Z_UNIT = UNIT_LST_ZUS.Text
        ' ZVAL is the entry scaled as a length and feeds the atmospheric-pressure method. When
        ' ATM_MTHD is 11, the same raw entry is instead scaled as a pressure below.
        ZVAL = Z * Calc_Fact("LUS", Z_UNIT)

        ' A negative return means the base conditions can't be used, so focus moves to the
        ' base-conditions button.
        If Get_GP_Calc_Values(GP, GP_PB, GP_TB, GP_SG, GP_MU, GP_CPCV, GP_HV, GP_PRP_FILE, ATM_MTHD, Z_MTHD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' Absolute units need no atmospheric offset. With PATM at zero, the P1 + PATM checks test
        ' the raw pressures.
        If Pus_Is_Abs(P_UNIT) <> 0 Then
            PATM = 0.0!
        Else
            If ATM_MTHD <> 11 Then
                PATM = Calc_Patm(ZVAL, ZVAL, ATM_MTHD)
            Else
                PATM = Z * Calc_Fact("PUS", Z_UNIT)
            End If
        End If

        If PATM < 0.0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        E_UNIT = UNIT_LST_EUS.Text
        EF = Calc_Fact("EUS", E_UNIT)

        ' After scaling, EFF must end up in the range 0 < EFF <= 1. For example, with a factor of
        ' 0.01 an entry of 85 gives 0.85 and passes, while 120 gives 1.2 and is rejected.
        EFF = CVal(DAT_E.Text) * EF

        ER_EF = Calc_Fact("ENERGY_RATE", UNIT_LST_HTUS.Text)

        ERG = CVal(DAT_HTR.Text) * ER_EF

        ' Method 2 takes the inlet-enthalpy box as CT with no unit factor, so H_EF is never set on
        ' this path.
        If MTHD = 2 Then
            CT = CVal(DAT_HIN.Text)
        Else
            H_UNIT = UNIT_LST_HUS.Text
            H_EF = Calc_Fact("ENTHALPY_US", H_UNIT)
        End If

        ' Only method 1 uses typed enthalpies. Method 0 gets H1 and H2 back from its solver, and
        ' they are displayed further down.
        If MTHD = 1 Then
            H1 = CVal(DAT_HIN.Text) * H_EF
            H2 = CVal(DAT_HOUT.Text) * H_EF
        End If

        ' The first letter of the Joule-Thomson unit picks the temperature base and pressure unit:
        ' R pairs with PSI and K pairs with MPA.
        Select Case VB.Left(UCase$(UNIT_LST_JTUS.Text), 1)
            Case "R"
                TB = "R" : MK = "PSI"
            Case "K"
                TB = "K" : MK = "MPA"
        End Select

        ' Converts a coefficient given per TB degree per MK pressure into R per internal pressure
        ' unit. The same factor divides it back for display.
        JT_EF = Calc_T(TB, "R", 1) / Calc_Fact("PUS", MK)

        ' Under method 0, JT stays zero here and is supplied by the solver.
        If MTHD <> 0 Then
            JT = CVal(DAT_JT.Text) * JT_EF
        End If

        ' PTY tells the solver which of Q, ERG or EFF to produce. It also exempts that one value
        ' from the range checks below, since its box may hold a stale or blank entry.
        Select Case CALC_ITEM
            Case 0
                PTY = "Q"
            Case 6
                PTY = "HEAT_RATE"
            Case 7
                PTY = "E"
            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
        End Select

        If PATM < 0.0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        If Q < 0 And PTY <> "Q" Then
            MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()
            Exit Sub
        End If

        If (EFF <= 0 Or EFF > 1) And PTY <> "E" Then
            MsgBox("Unacceptable Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_E.Focus()
            Exit Sub
        End If

        If ERG < 0 And PTY <> "HEAT_RATE" Then
            MsgBox("Unacceptable Heater Rating Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_HTR.Focus()
            Exit Sub
        End If

        ' PTY is only ever Q, HEAT_RATE or E, so both pressure checks always apply. A gauge
        ' pressure is rejected if adding PATM still leaves it below zero.
        If P1 + PATM < 0 And PTY <> "P1" Then
            MsgBox("Unacceptable Device Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PIN.Focus()
            Exit Sub
        End If

        If P2 + PATM < 0 And PTY <> "P2" Then
            MsgBox("Unacceptable Device Outlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_POUT.Focus()
            Exit Sub
        End If

        If TIN <= 0 Then
            MsgBox("Unacceptable Current Inlet Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_TIN.Focus()
            Exit Sub
        End If

        If TOUT <= 0 Then
            MsgBox("Unacceptable Required Outlet Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_TOUT.Focus()
            Exit Sub
        End If

        ' Methods 1 and 2 rely on the typed coefficient, so a zero entry, or a blank one read as
        ' zero, is refused.
        If JT = 0.0! And MTHD <> 0 Then
            MsgBox("Unacceptable Joule-Thomson Coefficient Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_JT.Focus()
            Exit Sub
        End If

        G = 1

        Select Case MTHD
            Case 0
                CNT = Calc_Heat_Calc_Enthalpy(PTY, Q, P1, P2, TIN, TOUT, EFF, ERG, H1, H2, CT, GP_PB, GP_TB, GP_HV, GP_SG, GP_CPCV, ZF, G, JT, ST, PATM, GP_PRP_FILE, Z_MTHD, 1)
            Case 1
                CNT = Calc_Heat_With_H(PTY, Q, P1, P2, TIN, TOUT, EFF, ERG, H1, H2, GP_PB, GP_TB, GP_SG, GP_CPCV, ZF, G, JT, ST, PATM, GP_PRP_FILE, Z_MTHD)
            Case 2
                CNT = Calc_Heat_With_CP(PTY, Q, P1, P2, TIN, TOUT, EFF, ERG, CT, GP_PB, GP_TB, GP_SG, GP_CPCV, ZF, G, JT, ST, PATM, GP_PRP_FILE, Z_MTHD)
        End Select

        ' -3 and -2 mean a general calculation failure and -1 an unacceptable inlet pressure.
        ' Every other return value is treated as success and the results are shown.
        Select Case CNT
            Case -3, -2
                MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
            Case -1
                MsgBox("Unacceptable Inlet Pressure - Check Value & Recalculate.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
        End Select

        ' Only the box for the solved quantity is overwritten. It is divided by the same factor
        ' used on input, and each DEC index selects the number format for that field.
        Select Case PTY
            Case "Q"
                DAT_Q.Text = VB.Format(Q / Q_EF, DEC(6).FORMAT_STR)
            Case "HEAT_RATE"
                DAT_HTR.Text = VB.Format(ERG / ER_EF, DEC(8).FORMAT_STR)
            Case "E"
                DAT_E.Text = VB.Format(EFF / EF, DEC(2).FORMAT_STR)
        End Select

        ' Method 0 shows the enthalpies and the coefficient it computed, in the units currently
        ' selected.
        If MTHD = 0 Then
            DAT_HIN.Text = VB.Format(H1 / H_EF, DEC(4).FORMAT_STR)
            DAT_HOUT.Text = VB.Format(H2 / H_EF, DEC(4).FORMAT_STR)
            DAT_JT.Text = VB.Format(JT / JT_EF, DEC(31).FORMAT_STR)
        End If

        ' Heat required is the heater rating times efficiency. For example, a rating of 1,000,000
        ' at 0.8 gives 800,000 in internal units, which is divided by ER_EF and shown with the
        ' rating unit text.
        HEQ = ERG * EFF

        DAT_HEATREQ.Text = VB.Format(HEQ / ER_EF, DEC(8).FORMAT_STR) & " " & UNIT_LST_HTUS.Text

        FUEL_UNIT = UNIT_LST_FUELUS.Text
        ' Fuel is based on the full rating, not on HEQ: ERG divided by the gas heating value, then
        ' by the chosen flow-unit factor. For example, 1,000,000 divided by an HV of 1,000 gives
        ' 1,000 before the unit factor is applied.
        FUEL = ERG / GP.HV / Calc_Fact("QUS", FUEL_UNIT)
        DAT_FUEL.Text = VB.Format(FUEL, DEC(6).FORMAT_STR)

        ' ST comes out of the solver in R and is converted back to the temperature unit used on
        ' input.
        DAT_HOT.Text = VB.Format(Calc_T("R", T_UNIT, ST), DEC(13).FORMAT_STR) & " " & T_UNIT
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

L7:
        On Error GoTo 0
        Exit Sub
' Resets the application wait state before the message. Resume L7 then leaves through the normal
' exit, which switches error trapping off.
L8:
        Set_App_Wait(0)

        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume L7
    End Sub

    ''' <summary>
    ''' Shows the base-properties dialog. If the user cancels, GP is left unchanged. Otherwise GP is
    ''' reloaded, the atmospheric method is reapplied and the results are cleared, because they
    ''' depended on the old properties.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        Dim CNT As Short

        CNT = 0
        Set_Base_Props(CNT, GP)
        If APP_CANCEL Then Exit Sub
        CNT = 0
        Get_Base_Props(CNT, GP)
        Call Set_Patm(GP.PATM_METHOD)
        Call Clear_Form()
    End Sub

    ''' <summary>
    ''' Clears the results before each run, just as any input edit does, so a failed run leaves no
    ''' old output on screen.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        Call Clear_Form()

        CALC_OK = 1
        Call Calculate()

        If OK_LIST Then CMD_NOTE.Enabled = True
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub

    ''' <summary>
    ''' Asks about saving only when a file is loaded and something changed. Yes saves first, No
    ''' closes without saving, and Cancel keeps the form open.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Call Save_Data(FILENAME)
            End Select
        End If

        CANCEL_OK = 0
        Me.Close()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    ''' <summary>
    ''' Only a successful Get_File resets CALC_OK, clears the results and puts the lower-cased file
    ''' name in the title.
    ''' </summary>
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = 0
            Me.Text = "Line Heater Values - " & LCase$(FILENAME) & "..."
        End If
    End Sub

    ''' <summary>
    ''' APP_CANCEL is read after the print-setup dialog closes, so cancelling there skips printing.
    ''' </summary>
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub
        Call Print_Calc(Me)
    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' Any File_IO result other than "CANCEL" goes on to save under FILENAME and retitle the
        ' form.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(FILENAME)
            Me.Text = "Line Heater Values - " & LCase$(FILENAME) & "..."
        End If
    End Sub

    ''' <summary>
    ''' Every input box clears the results when its text changes, so no displayed result is left
    ''' standing after an input it came from has been edited.
    ''' </summary>
    Private Sub DAT_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_E.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_E_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_E.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    ''' <summary>
    ''' When Form_Key_Press_Clear returns 13, the Enter key code, CK_Calc runs. The same pattern is
    ''' repeated in each input box's key handler.
    ''' </summary>
    Private Sub DAT_E_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_E.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_HIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HIN.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_HIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HIN.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_HIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HIN.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_HOUT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HOUT.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_HOUT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HOUT.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_HOUT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HOUT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' The DAT_HRTG handlers are wired to the heater-rating box DAT_HTR, not to a control of their
    ''' own name.
    ''' </summary>
    Private Sub DAT_HRTG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HTR.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_HRTG_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HTR.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_HRTG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HTR.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_JT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_JT.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_JT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_JT.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_JT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_JT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_PIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PIN.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_PIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PIN.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_PIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PIN.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_POUT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_POUT.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_POUT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_POUT.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_POUT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_POUT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_Q_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_TIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TIN.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_TIN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TIN.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_TIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TIN.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_TOUT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TOUT.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_TOUT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TOUT.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_TOUT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TOUT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_Z_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        Call Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub CalcHeater_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

    End Sub
End Class
