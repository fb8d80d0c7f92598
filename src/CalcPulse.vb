''' <summary>
''' Solves one unknown of the AGA Report 7 pulse-meter relation: the meter factor (K), the pulse
''' count or the volume, with a static-pressure case kept in the equation. Calculate reads the
''' boxes, converts them to internal units, finds absolute pressure and compressibility, and then
''' calls Eq_AGA7_Pulse, which writes the solved value back through a ByRef argument. CALC_ITEM,
''' chosen through Calc_Click, decides which input is the unknown. Clear_Form marks results stale
''' after any edit, and CK_Calc re-runs the solve on Enter once Calculate has been clicked.
''' Save_Data and the Get_GC50/Get_GC60 readers, picked by File_Router, share one field order;
''' Deactivate and the first Paint pass values to and from other screens through SHARED_METER_DATA.
''' </summary>
Class CalcPulse
    ''' <summary>
    ''' Index of the unknown: 0 meter factor, 1 static pressure, 2 pulse count, 3 volume. It matches
    ''' the Tag of the clicked CALC_LBL_ label and the VAR argument of Eq_AGA7_Pulse.
    ''' </summary>
    Private CALC_ITEM As Short
    Private DETAIL As String
    Private FILENAME As String
    ''' <summary>
    ''' Nonzero until the first Paint has run, so shared data from other screens is imported only
    ''' once.
    ''' </summary>
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    ''' <summary>
    ''' Set to 1 by the Calculate button and reset to 0 by Open, Clear and file loads; CK_Calc
    ''' recalculates on Enter only while it is set.
    ''' </summary>
    Private CALC_OK As Short
    ''' <summary>
    ''' Pressure added to gauge static pressure to make it absolute, in internal pressure units; it
    ''' is 0 when the static units are already absolute. It is kept as a field so Print_Handler can
    ''' report it.
    ''' </summary>
    Private PATM As Single
    ''' <summary>
    ''' Flowing and base compressibility from the last Calculate. They are either typed by the user
    ''' or computed, and they fall back to 1.0 when a computation fails.
    ''' </summary>
    Private ZF As Single
    Private ZB As Single
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    ''' <summary>
    ''' 1 only after a solve has finished; Clear_Form resets it, and the printout uses it to say
    ''' whether results are current.
    ''' </summary>
    Private CALC_DONE As Short
    ''' <summary>
    ''' 1 when closing through Cancel, which skips saving the INI state in FormClosed and skips
    ''' publishing shared data on Deactivate.
    ''' </summary>
    Private CANCEL_OK As Short
    ''' <summary>
    ''' Passed ByRef to Calc_ZF, which may set it; the printout warns when it is nonzero.
    ''' </summary>
    Private IGNORED As Short
    Private ROE As Single
    Private ROESTP As Single
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' 1 while Load fills the lists, so change events neither clear results nor overwrite the meter
    ''' factor.
    ''' </summary>
    Private FORM_LOADING As Short
    ''' <summary>
    ''' Set by Clear_Form on any edit and reset on the first Paint, on Open and by a successful save;
    ''' Close offers to save only when it is nonzero and a file name exists.
    ''' </summary>
    Private CHANGED As Short
    Private calc_msg As String = ""
    ''' <summary>
    ''' Base conditions for this screen, such as base pressure and temperature, the atmospheric
    ''' pressure method and the Z method. They are filled by the Base Conditions dialog or a loaded
    ''' file, and written into saved files.
    ''' </summary>
    Private GP As BASE_PROP

    ''' <summary>
    ''' Header written as the first line of every saved file; File_Router matches it to choose the
    ''' reader.
    ''' </summary>
    Private Const VER_NO As String = "GC61_PLS"
    ''' <summary>
    ''' Number of this screen in APPFORM, and the number used to label data shared with other
    ''' screens.
    ''' </summary>
    Private Const FORMNO As Short = 76
    Private Const FORM_TITLE As String = "Pulse Output Meter Values"
    Private Const FILE_EXT As String = "pls"
    ''' <summary>
    ''' The order matters: all inputs are converted first, then base values and absolute pressure,
    ''' then Z, and validation runs only after that. Any runtime error jumps to L5, which shows one
    ''' generic message and leaves the result boxes as they were.
    ''' </summary>
    Private Sub Calculate()
        Dim ER_, PF As Single
        Dim ZVAL As Single
        Dim Z As Single
        Dim TF As Single
        Dim Q As Double
        Dim VOLUS2 As Single
        Dim ZUS As String
        Dim VOLUS1 As Single
        Dim PC As Single
        Dim COUNT As Integer
        Dim PUS_UNITS As String
        Dim GP_OK As Integer
        Dim PULSE_CALC As Short
        Dim PBASE_, TB_, SPGR_, MU_, CPCV_, HV_ As Single
        Dim PA_METHOD_, Z_METHOD_ As Short
        Dim PRP_FILE As String = ""
        Dim VOLUS_UNITS As String

        IGNORED = 0 : On Error GoTo L5

        ' Get Station Static...
        PUS_UNITS = UNIT_LST_PUS.Text
        ' Factor from the selected pressure unit to internal units; it is kept in PC so a solved
        ' pressure can be converted back at the end.
        PC = Calc_Fact("PUS", PUS_UNITS, 0)
        PF = CVal(DAT_SP.Text) * PC

        ' Get Meter Factor...
        VOLUS1 = 1# / Calc_Fact("VOLUS", UNIT_LST_VOLUS1.Text, 0)
        ' The meter factor is pulses per volume, so it converts with the reciprocal of the volume
        ' factor. For example, 10 pulses per unit whose volume factor is 0.5 becomes 10 × (1/0.5)
        ' = 20 internal.
        ER_ = CVal(DAT_MF.Text) * VOLUS1

        ' Get Pulse Count...
        COUNT = CVal(DAT_CNT.Text)

        ' Get Volume...
        VOLUS_UNITS = UNIT_LST_VOLUS2.Text
        ' VOLUS2 is kept so a solved volume can be divided back into the displayed unit.
        VOLUS2 = Calc_Fact("VOLUS", VOLUS_UNITS, 0)
        Q = CVal(DAT_VOL.Text) * VOLUS2

        ' Get Z Elev...
        ZUS = UNIT_LST_ZUS.Text
        ZVAL = CVal(DAT_Z.Text)
        ' The elevation in internal length units, used by Calc_Patm. ZVAL keeps the raw entry for
        ' the case where the box holds a pressure.
        Z = ZVAL * Calc_Fact("LUS", ZUS, 0)
        ' Copies base pressure, base temperature, gravity, the property file name and the PA and Z
        ' method codes out of GP. A negative return stops the solve before any value is used.
        GP_OK = Get_GP_Calc_Values(GP, PBASE_, TB_, SPGR_, MU_, CPCV_, HV_, PRP_FILE, PA_METHOD_, Z_METHOD_, 0)
        If GP_OK < 0 Then
            calc_msg = "Unable To Calculate - Check Base Conditions."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...") : CMD_BASE.Focus() : Exit Sub
        End If

        ' Get Atmospheric (actually it is Absolute) Pressure...
        If Pus_Is_Abs(PUS_UNITS) Then
            ' Absolute static units already include the atmosphere, so nothing is added.
            PATM = 0.0#
        Else
            ' With method 11 the Z box holds atmospheric pressure itself (see Set_Patm), so it is
            ' only unit-converted using the units chosen in UNIT_LST_ZUS.
            If PA_METHOD_ = 11 Then
                PATM = ZVAL * Calc_Fact("PUS", ZUS, 0)
            Else
                PATM = Calc_Patm(Z, Z, PA_METHOD_)
            End If
        End If

        ' Check Atm Press...
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_Z.Focus() : Exit Sub
        End If

        ' Now set absolute static pressure...
        PF += PATM

        ' Get TF...
        TF = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_TF.Text))

        ' Calc Zs...
        If LBL_ZB.Visible Then
            ZF = CVal(DAT_ZF.Text) : ZB = CVal(DAT_ZB.Text)
        Else
            ' ZF is evaluated at absolute flowing pressure and flowing temperature; ZB at base
            ' pressure and base temperature. A return of 0 means the selected Z method is
            ' unsupported here and stops the solve. A negative value means a failed computation,
            ' which is replaced by 1.0 after a warning.
            ZF = Calc_ZF(Z_METHOD_, PF, PATM, PBASE_, TB_, SPGR_, TF, PRP_FILE, ROE, IGNORED, 0, 1)      ' Get ZF...
            Select Case ZF
                Case 0
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...") : Exit Sub
                Case Is < 0
                    MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...") : ZF = 1.0#
            End Select

            ' ZB has no zero check here; a zero is caught later by the ZB <= 0 test.
            ZB = Calc_ZF(Z_METHOD_, PBASE_, PATM, PBASE_, TB_, SPGR_, TB_, PRP_FILE, ROE, IGNORED, 0, 1)           ' Get ZB...
            Select Case ZB
                Case Is < 0
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...") : ZB = 1.0#
            End Select
        End If

        ' Check Method...
        PULSE_CALC = Get_List_Itemdata(LST_METHOD)
        ' Item data of the selected method; -1 means nothing is selected. The only list entry is
        ' the AGA 7 method with data 0.
        If PULSE_CALC < 0 Then
            MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical, "LantaNia Error...") : LST_METHOD.Focus() : Exit Sub
        Else
            ' Rejects any CALC_ITEM outside 0 to 3 before the inputs are checked.
            Select Case CALC_ITEM
                Case Is = 0 ' Meter Factor
                Case Is = 1 ' Static Pressure
                Case Is = 2 ' Pulse Count
                Case Is = 3 ' Volume (q)
                Case Else
                    MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...") : Exit Sub
            End Select

            ' Check input parms...
            If ER_ <= 0 And CALC_ITEM <> 0 Then
                MsgBox("Unacceptable Meter Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_MF.Focus() : Exit Sub
            ElseIf COUNT <= 0 And CALC_ITEM <> 2 Then
                MsgBox("Unacceptable Pulse Count Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_CNT.Focus() : Exit Sub
            ElseIf Q <= 0 And CALC_ITEM <> 3 Then
                MsgBox("Unacceptable Volume Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_VOL.Focus() : Exit Sub
            ElseIf TF <= 0 Then
                MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_TF.Focus() : Exit Sub
            ElseIf PF < 0 Then
                MsgBox("Unacceptable Static Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_SP.Focus() : Exit Sub
            ElseIf ZF <= 0 Then
                MsgBox("Unacceptable Flowing Compressibility Factor.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_ZF.Focus() : Exit Sub
            ElseIf ZB <= 0 Then
                MsgBox("Unacceptable Base Compressibility Factor.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_ZB.Focus() : Exit Sub
            Else
                ' Check Base...
                If Ck_GP_Values(GP, 1, 1, 0) = 0 Then Exit Sub

                ' Check Atm Press...
                If PATM < 0 Then
                    MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...") : DAT_Z.Focus() : Exit Sub
                Else
                    ' Calculate pulse factor...
                    If PULSE_CALC <> 0 Then MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical, "LantaNia Error...") : Exit Sub
                    ' Eq_AGA7_Pulse always returns 0, so the branch always reaches L0. The solved
                    ' value comes back through the ByRef argument matching CALC_ITEM.
                    If Eq_AGA7_Pulse(CALC_ITEM, ER_, COUNT, Q, PF, TF, PBASE_, TB_, ZB, ZF) = 0 Then GoTo L0
                    MsgBox("Calculation Error.", MsgBoxStyle.Critical, "LantaNia Error...") : Exit Sub
L0:
                    ' Finish with results...
                    Select Case CALC_ITEM
                        Case Is = 0
                            ' Converts the solved K back into the chosen pulses-per-volume unit by
                            ' undoing the VOLUS1 scaling.
                            DAT_MF.Text = Format(ER_ / VOLUS1, DEC(37).FORMAT_STR)
                        Case Is = 1
                            ' The solved pressure is absolute; taking off PATM and dividing by PC
                            ' shows it again in the gauge or absolute unit the user selected.
                            PF -= PATM
                            DAT_SP.Text = Format(PF / PC, DEC(10).FORMAT_STR)
                            PF += PATM
                        Case Is = 2
                            ' COUNT was rounded to a whole number inside Eq_AGA7_Pulse.
                            DAT_CNT.Text = Format(COUNT, DEC(7).FORMAT_STR)
                        Case Is = 3
                            DAT_VOL.Text = Format(Q / VOLUS2, DEC(16).FORMAT_STR)
                    End Select

                    ' The pressure factor is PF/PB with absolute pressures. The total factor
                    ' multiplies in TB/TF and ZB/ZF. For example, 100/14.73 = 6.789; × 520/530
                    ' (0.981) = 6.661; × 0.998/0.985 (1.013) ≈ 6.749.
                    DAT_CALC1.Text = Format(PF / PBASE_, DEC(37).FORMAT_STR)
                    DAT_CALC2.Text = Format((PF / PBASE_) * (TB_ / TF) * (ZB / ZF), DEC(37).FORMAT_STR)
                    ' Marks the results as current and drops the asterisks that Clear_Form put on
                    ' the button.
                    CALC_DONE = 1

                    CMD_CALC.Text = "Ca&lculate"
                End If
            End If
        End If
' Common exit that also clears the error handler.
L4:
        On Error GoTo 0 : Exit Sub
' Reached on any runtime error in the solve, such as a bad conversion or a division by zero; it
' clears the wait cursor and returns through L4.
L5:
        ' Error occured...
        Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...") : Resume L4
    End Sub
    ''' <summary>
    ''' Makes LBL/DAT the unknown: it first clears underline, tooltip and calculated styling from
    ''' all three candidates, and then applies them to the chosen pair only. CALC_ITEM is taken from
    ''' the label's Tag ("0", "2" or "3").
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As System.Windows.Forms.TextBox)
        Set_Font_Underline(CALC_LBL_MF, 0)
        Set_Font_Underline(CALC_LBL_CNT, 0)
        Set_Font_Underline(CALC_LBL_VOL, 0)

        Set_Calc_Tip_(CALC_LBL_MF, 0, TT)
        Set_Calc_Tip_(CALC_LBL_CNT, 0, TT)
        Set_Calc_Tip_(CALC_LBL_VOL, 0, TT)

        Set_Calc(DAT_MF, 0, 0, TT)
        Set_Calc(DAT_CNT, 0, 0, TT)
        Set_Calc(DAT_VOL, 0, 0, TT)

        CALC_ITEM = LBL.Tag
        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)

        ' The chosen box becomes a calculated output, so focus moves on to the next control
        ' instead of staying in it.
        If DAT.Focused Then SelectNextControl(DAT, True, True, True, True)
        Clear_Form()
    End Sub
    Private Sub CALC_LBL_MF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_MF.Click
        Calc_Click(CALC_LBL_MF, DAT_MF)
    End Sub
    Private Sub CALC_LBL_CNT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_CNT.Click
        Calc_Click(CALC_LBL_CNT, DAT_CNT)
    End Sub
    Private Sub CALC_LBL_VOL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_VOL.Click
        Calc_Click(CALC_LBL_VOL, DAT_VOL)
    End Sub
    ''' <summary>
    ''' Opens the shared base-conditions dialog for GP. When it is not cancelled, the new values are
    ''' reloaded and the elevation/atmospheric field and the Z entry fields are rebuilt to suit the
    ''' new methods.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        Set_Base_Props(0, GP)
        If APP_CANCEL = 0 Then
            Get_Base_Props(0, GP)

            ' Check PATM method... GC6.1...
            Set_Patm(GP.PATM_METHOD)

            ' Check Z Entry...
            Set_ZF(GP.Z_METHOD)

            Clear_Form()
        End If
    End Sub
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Results are cleared before the solve, so an aborted solve leaves the result boxes empty.
        ' CALC_OK lets Enter recalculate from now on.
        Clear_Form() : CALC_OK = 1
        Calculate()
    End Sub
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1 : Me.Close()
    End Sub
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' Only a calculation that came from, or was saved to, a named file prompts. Cancel keeps
        ' the form open, Yes saves first, and No closes without saving.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
                    If CHANGED <> 0 Then MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...") : Exit Sub
            End Select
        End If

        ' Exiting...
        CANCEL_OK = 0 : Me.Close()
    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Show_Help_PDF(Me.Name)
    End Sub
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' Get_File fills FILENAME when it succeeds. Auto-recalculation is turned off until
        ' Calculate is clicked again.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0 : Clear_Form() : CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()
        ' APP_CANCEL is set by the print setup dialog when the user backs out.
        If APP_CANCEL Then Exit Sub
        Print_Calc(Me)
    End Sub
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the user aborts; otherwise the data is written to FILENAME
        ' as File_IO left it, and the title shows that name.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            If CHANGED = 0 Then Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..." Else MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")
        End If
    End Sub
    Private Sub DAT_LST_METER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METER.SelectedIndexChanged
        If FORM_LOADING Then Exit Sub
        ' The selected meter's item data indexes METER. A nonzero stored factor replaces the typed
        ' meter factor and its unit.
        With METER(Get_List_Itemdata(LST_METER))
            If .METER_FACTOR Then
                DAT_MF.Text = Format(.METER_FACTOR, "")
                Set_List(UNIT_LST_VOLUS1, MakeStr(.METER_FACTOR_US))
            End If
        End With

        Clear_Form()
    End Sub
    Private Sub DAT_LST_METER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METER.KeyPress
        ' Form_Key_Press_Clear handles the key and returns its code; 13 (Enter) triggers a
        ' recalculation through CK_Calc. The same pattern repeats in every input box and list
        ' below.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_MF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MF.Enter
        Form_Got_Focus(DAT_MF)
    End Sub
    Private Sub DAT_MF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MF.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_CNT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_CNT.Enter
        Form_Got_Focus(DAT_CNT)
    End Sub
    Private Sub DAT_CNT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_CNT.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_SP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SP.Enter
        Form_Got_Focus(DAT_SP)
    End Sub
    Private Sub DAT_SP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SP.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_TF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TF.Enter
        Form_Got_Focus(DAT_TF)
    End Sub
    Private Sub DAT_TF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TF.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_VOL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_VOL.Enter
        Form_Got_Focus(DAT_VOL)
    End Sub
    Private Sub DAT_VOL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VOL.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        Form_Got_Focus(DAT_Z)
    End Sub
    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_ZB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZB.Enter
        Form_Got_Focus(DAT_ZB)
    End Sub
    Private Sub DAT_ZB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_ZF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZF.Enter
        Form_Got_Focus(DAT_ZF)
    End Sub
    Private Sub DAT_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZF.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' When the form loses focus, its current inputs are published for other screens, unless it is
    ''' closing through Cancel or sharing is switched off in PREF(2).
    ''' </summary>
    Private Sub CalcPulse_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        SHARED_FORMNO = FORMNO : SHARED_FORM = Me : Clear_Share(APPFORM(FORMNO).STYLE)
        With SHARED_METER_DATA
            .SP = DAT_SP.Text : .PUS = UNIT_LST_PUS.Text : .Z = DAT_Z.Text : .ZUS = UNIT_LST_ZUS.Text : .PA_METHOD = GP.PATM_METHOD
            .TF = DAT_TF.Text : .TUS = UNIT_LST_TUS.Text : .MF = DAT_MF.Text

            ' ZB and ZF are shared only when they were typed in, that is, when the manual Z fields
            ' are visible.
            If DAT_ZB.Visible Then .ZB = DAT_ZB.Text : .ZF = DAT_ZF.Text
            .Z_METHOD = GP.Z_METHOD
        End With
    End Sub
    Private Sub CalcPulse_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division of KeyData by &H10000 leaves the modifier bits: Shift 1, Ctrl 2, Alt 4.
        ' For example, Ctrl+D gives &H20044 \ &H10000 = 2, so only Ctrl with no other modifier
        ' passes the next check.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift <> 2 Then Exit Sub
        If KeyCode = System.Windows.Forms.Keys.D Then
            If DAT_TF.Text <> "" Then MsgBox(DETAIL, MsgBoxStyle.Information, "Detailed Calculation Values...")
        End If
    End Sub
    Private Sub CalcPulse_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' BASE_BLOCK is raised while this screen is open and lowered in FormClosed. CALC_ITEM
        ' starts at 1 (static pressure), and Z values start at unity.
        CALC_OK = 0 : BASE_BLOCK = 1
        CALC_ITEM = 1 : ZF = 1.0# : ZB = 1.0# : FORM_LOADING = 1 : CALC_DONE = 0 : CMD_CALC.Text = "*** Ca&lculate ***"

        Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)

        ' Allow help...
        Enable_Help_CMD(Me.Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = 5
        ' Index 0 of the meter list is the entered-values entry; Make_List_Prop appends the
        ' defined meters after it.
        LST_METER.Items.Clear() : LST_METER.Items.Add(New LISTITEM("N/A - Entered Values", 0)) : Make_List_Prop(LST_METER, "METER_P", 0)
        ' The pressure list gets the gauge units and then the absolute units, so Pus_Is_Abs in
        ' Calculate can tell which kind is selected.
        Make_List_Units(UNIT_LST_VOLUS1, "VOLUS", -1) : Make_List_Units(UNIT_LST_PUS, "PUS", -1) : Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        Make_List_Units(UNIT_LST_VOLUS2, "VOLUS", -1) : Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)
        Make_List_Units(UNIT_LST_TUS, "TUS", -1)

        With LST_METHOD
            .Items.Clear() : .Items.Add(New LISTITEM("American Gas Association Report No 7 (K-Factor Method)", 0))
        End With

        ' Sets the display format used for the meter factor and both adjustment factors.
        DEC(37).FORMAT_STR = Set_Dec(3)

        ' --- Set form color and dimensions from INI file values, if any ---
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        DAT_CALC1.BackColor = Set_VB_Color(8454143) : DAT_CALC2.BackColor = Set_VB_Color(8454143)

        ' Loading ends only after the lists are filled and the INI values applied, so the change
        ' events fired during setup did not clear anything.
        FIRST_PAINT = -1 : FORM_LOADING = 0   ' 1/12/00...
    End Sub
    Private Sub CalcPulse_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' On the first paint, when sharing is on, data left by another screen is pulled in. Each
        ' block is guarded by a non-empty check, so only the values that screen supplied overwrite
        ' this form.
        If FIRST_PAINT Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME : Set_Shared_Form(Me)
                    Case Else
                        With SHARED_METER_DATA
                            ' Check if from Pitot...
                            If .SP <> "" Then
                                ' Get Pitot Data...
                                DAT_SP.Text = .SP : Set_List(UNIT_LST_PUS, .PUS)
                            End If

                            ' Check if from NZ1 Factor...
                            If .Z <> "" Then
                                ' Set NZ1 Data...
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD) : DAT_Z.Text = .Z : Set_List(UNIT_LST_ZUS, .ZUS)
                            End If

                            ' Check if from Temperature...
                            If .TF <> "" Then DAT_TF.Text = .TF : Set_List(UNIT_LST_TUS, .TUS)

                            ' Check if from Meter Factor...
                            If .MF <> "" Then DAT_MF.Text = .MF

                            ' Check if from Pseudo Reduced (COR)...
                            If .ZB <> "" Then
                                ' Set COR Data...
                                Set_ZF(.Z_METHOD) : DAT_ZB.Text = .ZB : DAT_ZF.Text = .ZF
                            End If
                        End With
                End Select
            End If

            ' Cleared so the import runs only once.
            FIRST_PAINT = 0

            ' The first paint resets the change flag, so only edits made after the form is shown
            ' make Close offer to save.
            CHANGED = 0
        End If
    End Sub
    Private Sub CalcPulse_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The last values are stored in the screen's INI file unless the form was cancelled.
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        Save_Form(Me, FORMNO, 0, 1) : BASE_BLOCK = 0
    End Sub
    ''' <summary>
    ''' Field order: version tag, program version, eight numeric inputs, five unit names, meter,
    ''' method, CALC_ITEM, the GP block and the five note fields. Get_GC60 reads back in this exact
    ''' order, so changing one means changing the other. A failed open or write closes the file, is
    ''' reported and leaves CHANGED set; a clean save resets it.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)
        Dim F As Short

        On Error GoTo SAVE_ERR

        F = FreeFile()

        FileOpen(F, FILE, OpenMode.Output)
        PrintLine(F, VER_NO) : PrintLine(F, PRGM_VER)
        ' CVal turns the box text into a number, so a blank box is written as a number rather than
        ' an empty string.
        WriteLine(F, CVal(DAT_MF.Text))
        WriteLine(F, CVal(DAT_SP.Text))
        WriteLine(F, CVal(DAT_CNT.Text))
        WriteLine(F, CVal(DAT_VOL.Text))
        WriteLine(F, CVal(DAT_Z.Text))
        WriteLine(F, CVal(DAT_TF.Text))
        WriteLine(F, CVal(DAT_ZF.Text))
        WriteLine(F, CVal(DAT_ZB.Text))
        PrintLine(F, UNIT_LST_VOLUS1.Text)
        PrintLine(F, UNIT_LST_PUS.Text)
        PrintLine(F, UNIT_LST_VOLUS2.Text)
        PrintLine(F, UNIT_LST_ZUS.Text)
        PrintLine(F, UNIT_LST_TUS.Text)
        PrintLine(F, LST_METER.Text)
        PrintLine(F, LST_METHOD.Text)
        PrintLine(F, CALC_ITEM)
        Write_GP(F, GP)
        PrintLine(F, LOCAL_TITLE)
        PrintLine(F, LOCAL_PROJECT)
        PrintLine(F, LOCAL_PREPARED)
        PrintLine(F, LOCAL_REVIEWED)
        PrintLine(F, LOCAL_NOTES)
        FileClose(F)

        CHANGED = 0

        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(F)
        CHANGED = 1
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub
    ''' <summary>
    ''' Marks the data as changed even during loading, but only outside loading does it clear the
    ''' results and put asterisks on the Calculate button to show they are stale.
    ''' </summary>
    Sub Clear_Form()
        CHANGED = 1

        If FORM_LOADING Then Exit Sub
        DAT_CALC1.Text = "" : DAT_CALC2.Text = "" : CALC_DONE = 0 : CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
    ''' <summary>
    ''' Page handler that lays out the whole report on one page: the heading, the inputs, the
    ''' adjustment factors, the base properties, a result note, references and notes. On a print
    ''' error the user can Retry, which re-runs the failing statement, or Cancel.
    ''' </summary>
    Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ERROR_NO As Short = 0
        Dim BASE_OK As BASE_PROP_OK
        Dim PRG As Short : Dim lab As String
        Dim PRT As Short = 1

        APP_CANCEL = 0 : SKIP_DATE = 0 : PRINT_EVENT = e

        On Error GoTo L2 : Calc_Line_Height(PRINT_EVENT)

        ' Do Heading...
        Do_Print_Title("Pulse Output Meter Values Calculation", LOCAL_TITLE, PRT)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRT)
        Do_Print_Filename(FILENAME, PRT)
        Do_Print_Calc_Title(0, PRT, "")

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("Calculation Method", LST_METHOD.Text, PRT, 0)
        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Meter Data...", 0, PRT, 0)
        Do_One_Line("  Meter Size/Type Code", LST_METER.Text, PRT, 0)
        Do_One_Line("  Meter Factor", DAT_MF.Text & " Pulses / " & UNIT_LST_VOLUS1.Text, PRT, 0)
        Do_One_Line("  Static Pressure", DAT_SP.Text & " " & UNIT_LST_PUS.Text, PRT, 0)
        Do_One_Line("  Pulse Count", DAT_CNT.Text, PRT, 0)
        Do_One_Line("  Volume", DAT_VOL.Text & " " & UNIT_LST_VOLUS2.Text, PRT, 0)
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PRT)
        Do_One_Line("  Gas Flowing Temperature", DAT_TF.Text & " " & UNIT_LST_TUS.Text, PRT, 0)
        If LBL_ZB.Visible Then
            PRINT_Y += PRINT_LSPACE
            Do_One_Line("  Compressibility Factor (Base)", DAT_ZB.Text, PRT, 0)
            Do_One_Line("  Compressibility Factor (Flowing)", DAT_ZF.Text, PRT, 0)
        End If
        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, PRT, 0)
        Do_One_Line("  Pressure Adjustment Factor", DAT_CALC1.Text, PRT, 0)
        Do_One_Line("  Total (Pressure, Temperature, Compressibility) Adjustment Factor", DAT_CALC2.Text, PRT, 0)

        ' Flags choosing which base properties Print_Base_Props lists: 1 prints an item and 0
        ' omits it.
        BASE_OK.PB = 1 : BASE_OK.TB = 1 : BASE_OK.V = 0 : BASE_OK.SG = 0 : BASE_OK.CPCV = 0 : BASE_OK.HV = 0 : BASE_OK.PRP = 1
        BASE_OK.PATM = 1 : BASE_OK.PATM_METHOD = 1 : BASE_OK.ZF = 0 : BASE_OK.Z_METHOD = 1

        Print_Base_Props(GP, BASE_OK, PATM, ZF, PRT, 1)
        Do_Print_Notes_Title(PRT)

        PRINT_Y += PRINT_LSPACE

        ' CALC_ITEM 1 has no note here, so a static-pressure result prints no line saying what was
        ' calculated.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case Is = 0 : Do_Print_Notes("The Meter Factor value was calculated.", 0, PRT, 0)
                Case Is = 2 : Do_Print_Notes("The Pulse Count value was calculated.", 0, PRT, 0)
                Case Is = 3 : Do_Print_Notes("The Volume value was calculated.", 0, PRT, 0)
            End Select
            If IGNORED Then
                PRINT_Y += PRINT_LSPACE : Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, PRT, 0)
            End If
        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0, PRT, 0)
        End If

        PRINT_Y += PRINT_LSPACE : Do_Print_Notes("References:", 0, PRT, 0)

        ' Check Method...
        Select Case Get_List_Itemdata(LST_METHOD)
            Case Is = 0 : lab = "American Gas Association, Report No 7, Measurement of Natural Gas by Turbine Meters, 2006."
            Case Else : PRG = 0 : lab = "No Reference Available."
        End Select

        Do_Print_Notes("Calculation Method - " & lab, 0.1!, PRT, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1!, PRT, 0)
        Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1!, PRT, 0)

        PRINT_Y += PRINT_LSPACE : Do_Print_Notes("Calculation Notes:", 0, PRT, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1!, PRT, 0)

        Do_Print_Prgm(-PRT)

        ' Lets a pending cancel request be processed; APP_CANCEL -1 then reports as error -2.
        System.Windows.Forms.Application.DoEvents()
        If APP_CANCEL = -1 Then ERROR_NO = -2
' Single exit for success, cancel and give-up: it ends the page, closes the print dialog and
' reports ERROR_NO.
L1:
        PRINT_EVENT.HasMorePages = False : SetPrint.Close() : On Error GoTo 0 : Set_App_Wait(0)

        ' Check for any error...
        Do_Print_Msg(ERROR_NO) : Exit Sub

L2:
        ' Cancel sets ERROR_NO -3 and jumps to L1; Retry falls through to Resume, which repeats
        ' the statement that failed.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then APP_CANCEL = -1 : ERROR_NO = -3 : Resume L1

        Resume
    End Sub
    ''' <summary>
    ''' Reads the older file layout, which has extra blocks ahead of the data. L0_ gives the count
    ''' of calculated values to skip (0 to L0_, so L0_ + 1 items), and L1_ gives the units entries
    ''' (100 to L1_). For example, L1_ = 104 skips 5. Unit names pass through Convert_Legacy_Units.
    ''' </summary>
    Sub Get_GC50(ByRef DATAFILE As String)
        Dim i, F As Short
        Dim line_in As String = ""
        Dim TEMPR As Single
        Dim L1_, L0_ As Short
        Dim ZUNIT As String = ""

        On Error Resume Next : CALC_OK = 0

        F = FreeFile()

        FileOpen(F, DATAFILE, OpenMode.Input)
        ' Skips the version tag; the next LineInput skips the program version line.
        Input(F, line_in)  ' Skip First Item...
        line_in = LineInput(F)
        Input(F, L1_)
        Input(F, L0_)

        For i = 0 To L0_
            Input(F, line_in)  ' Skip CALC values...
        Next i

        For i = 100 To L1_
            Input(F, line_in)  ' Skip UNITS Lists...
        Next i

        Input(F, TEMPR) : DAT_MF.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_SP.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_CNT.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_VOL.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_Z.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_TF.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_ZF.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_ZB.Text = Format(TEMPR, "0.##########")

        Input(F, line_in) : line_in = Convert_Legacy_Units(line_in) : Set_List(UNIT_LST_VOLUS1, line_in)
        Input(F, line_in) : line_in = Convert_Legacy_Units(line_in) : Set_List(UNIT_LST_PUS, line_in)
        Input(F, line_in) : line_in = Convert_Legacy_Units(line_in) : Set_List(UNIT_LST_VOLUS2, line_in)
        ' The elevation unit is held in ZUNIT and applied only at the end, because Set_Patm
        ' rebuilds UNIT_LST_ZUS with either length or pressure units.
        Input(F, ZUNIT) : ZUNIT = Convert_Legacy_Units(ZUNIT)
        Input(F, line_in) : line_in = Convert_Legacy_Units(line_in) : Set_List(UNIT_LST_TUS, line_in)
        Input(F, line_in) : Set_List(LST_METER, line_in)
        Input(F, line_in) : Set_List(LST_METHOD, line_in)

        Input(F, CALC_ITEM)

        ' Re-marks the saved unknown on screen; CALC_ITEM 1 has no label, so only the value is
        ' restored.
        Select Case CALC_ITEM
            Case Is = 0
                Calc_Click(CALC_LBL_MF, DAT_MF)
            Case Is = 2
                Calc_Click(CALC_LBL_CNT, DAT_CNT)
            Case Is = 3
                Calc_Click(CALC_LBL_VOL, DAT_VOL)
        End Select

        ' Flag 0 reads the base-condition block in the older layout.
        Read_GP_GC60(F, GP, 0)
        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)
        LOCAL_TITLE = LineInput(F)
        LOCAL_PROJECT = LineInput(F)
        LOCAL_PREPARED = LineInput(F)
        LOCAL_REVIEWED = LineInput(F)
        LOCAL_NOTES = CalcNotes.Notes_IO(F)
        FileClose(F)

        On Error GoTo 0

        ' Applied after Set_Patm has put the right kind of units into the list, so the saved unit
        ' can be found.
        Set_List(UNIT_LST_ZUS, ZUNIT)
        Clear_Form()   ' 3/24/98...
    End Sub
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' Empties every input and the notes but keeps the unit and list selections. ZF and ZB reset to
    ''' 1. FILENAME is cleared, so Close will no longer prompt to save.
    ''' </summary>
    Sub Clear_All()
        CALC_OK = 0 : DAT_MF.Text = "" : DAT_SP.Text = "" : DAT_CNT.Text = "" : DAT_VOL.Text = "" : DAT_Z.Text = ""
        DAT_TF.Text = "" : DAT_ZF.Text = "1" : DAT_ZB.Text = "1"

        LOCAL_TITLE = "" : LOCAL_PROJECT = "" : LOCAL_PREPARED = "" : LOCAL_REVIEWED = "" : LOCAL_NOTES = ""

        Clear_Form() : FILENAME = "" : Me.Text = FORM_TITLE & "..."
    End Sub
    ''' <summary>
    ''' Solves K = (N/Q)(PF/PB)(TB/TF)(ZB/ZF) for the variable picked by VAR and writes it back
    ''' through its ByRef argument; the others are only read. For example, N = 1000, Q = 100, PF/PB
    ''' = 2 and the other ratios 1 give K = 20. It always returns 0, and it does no check against
    ''' dividing by zero.
    ''' </summary>
    Function Eq_AGA7_Pulse(ByRef VAR As Short, ByRef K_FACTOR As Single, ByRef PULSE_CNT As Integer, ByRef Q As Double, ByRef PF As Single, ByRef TF As Single, ByRef PB As Single, ByRef TB As Single, ByRef ZB As Single, ByRef ZF As Single) As Short
        Eq_AGA7_Pulse = 0

        ' Process...
        Select Case VAR
            Case Is = 0      ' k_factor (meter factor)...
                K_FACTOR = (PULSE_CNT / Q) * (PF / PB) * (TB / TF) * (ZB / ZF)
            Case Is = 1     ' static pressure...
                PF = (Q * K_FACTOR / PULSE_CNT) * PB * (TF / TB) * (ZF / ZB)
            Case Is = 2     ' pulse...
                ' CInt rounds to the nearest whole count, with halves going to the even number.
                ' For example, Q = 100, K = 20, PB/PF = 0.5 and the other ratios 1 give 1000.
                PULSE_CNT = CInt(Q * K_FACTOR * (PB / PF) * (TF / TB) * (ZF / ZB))
            Case Is = 3     ' volume...
                ' Rearranges the same relation for Q. The example above gives 1000/20 × 2 = 100.
                Q = (PULSE_CNT / K_FACTOR) * (PF / PB) * (TB / TF) * (ZB / ZF)
        End Select
    End Function
    ''' <summary>
    ''' Sets up the Z field for the atmospheric pressure method. Method 0 disables it, 11 makes it a
    ''' direct atmospheric pressure entry with absolute pressure units, and any other method makes
    ''' it an elevation entry with length units.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim PA_UNITS As String = UNIT_LST_ZUS.Text, IS_PA_ABS As Short = 0

        ' A label starting with "A" means the field is already in pressure mode, so the current
        ' pressure unit is kept. Otherwise the absolute counterpart of the static pressure unit is
        ' chosen.
        If Microsoft.VisualBasic.Left(LBL_Z.Text, 1) = "A" Then IS_PA_ABS = 1
        Select Case PA_METHOD
            Case Is = 0
                LBL_Z.Enabled = 0 : DAT_Z.Enabled = 0 : UNIT_LST_ZUS.Enabled = 0
            Case Is = 11 ' Actually PA
                ' Enter Patm, if necessary...
                LBL_Z.Text = "Atm Pressure:" : LBL_Z.Enabled = 1 : DAT_Z.Enabled = 1 : UNIT_LST_ZUS.Enabled = 1
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

                ' Set Units...
                If IS_PA_ABS Then Set_List(UNIT_LST_ZUS, PA_UNITS) Else Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
            Case Else
                ' Enter Patm, if necessary...
                LBL_Z.Text = "Elevation:" : LBL_Z.Enabled = 1 : DAT_Z.Enabled = 1 : UNIT_LST_ZUS.Enabled = 1
                ' Keeps the earlier unit name when it is present in the rebuilt length list.
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1) : Set_List(UNIT_LST_ZUS, PA_UNITS)
        End Select
    End Sub
    ''' <summary>
    ''' Z method 11 means the user types ZB and ZF, so their fields are shown and any blank or
    ''' nonpositive entry starts at 1. Any other method hides them, which makes Calculate compute
    ''' both values.
    ''' </summary>
    Sub Set_ZF(ByRef Z_METHOD As Short)
        Select Case Z_METHOD
            Case Is = 11
                LBL_ZB.Visible = 1 : DAT_ZB.Visible = 1
                If CVal(DAT_ZB.Text) <= 0 Then DAT_ZB.Text = "1"
                LBL_ZF.Visible = 1 : DAT_ZF.Visible = 1
                If CVal(DAT_ZF.Text) <= 0 Then DAT_ZF.Text = "1"
            Case Else
                LBL_ZF.Visible = 0 : DAT_ZF.Visible = 0 : LBL_ZB.Visible = 0 : DAT_ZB.Visible = 0
        End Select
    End Sub
    ''' <summary>
    ''' Enter recalculates only after Calculate has been clicked since the last load or clear;
    ''' before that it just marks the results stale.
    ''' </summary>
    Sub CK_Calc()
        If CALC_OK Then CMD_CALC_Click(CMD_CALC, New System.EventArgs()) Else Clear_Form()
    End Sub
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_VOLUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VOLUS1.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_VOLUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS1.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_VOLUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VOLUS2.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_VOLUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS2.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' Reads the layout written by Save_Data. verno above 60 tells Read_GP_GC60 to expect the newer
    ''' base-condition block. Errors are skipped, so a short file leaves the remaining fields as
    ''' they were.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, verno As Short)
        Dim F As Short
        Dim line_in As String = "", TEMPR As Single, ZUNIT As String = ""
        On Error Resume Next : CALC_OK = 0
        F = FreeFile()

        FileOpen(F, DATAFILE, OpenMode.Input)
        Input(F, line_in) : line_in = LineInput(F)
        Input(F, TEMPR) : DAT_MF.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_SP.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_CNT.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_VOL.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_Z.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_TF.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_ZF.Text = Format(TEMPR, "0.##########")
        Input(F, TEMPR) : DAT_ZB.Text = Format(TEMPR, "0.##########")
        Input(F, line_in) : Set_List(UNIT_LST_VOLUS1, line_in)
        Input(F, line_in) : Set_List(UNIT_LST_PUS, line_in)
        Input(F, line_in) : Set_List(UNIT_LST_VOLUS2, line_in)
        ' Held until the end, as in Get_GC50, because Set_Patm rebuilds the unit list.
        Input(F, ZUNIT)
        Input(F, line_in) : Set_List(UNIT_LST_TUS, line_in)
        Input(F, line_in) : Set_List(LST_METER, line_in)
        Input(F, line_in) : Set_List(LST_METHOD, line_in)
        Input(F, CALC_ITEM)

        Select Case CALC_ITEM
            Case Is = 0
                Calc_Click(CALC_LBL_MF, DAT_MF)
            Case Is = 2
                Calc_Click(CALC_LBL_CNT, DAT_CNT)
            Case Is = 3
                Calc_Click(CALC_LBL_VOL, DAT_VOL)
        End Select

        If verno > 60 Then Read_GP_GC60(F, GP, 1) Else Read_GP_GC60(F, GP, 0)
        Set_Patm(GP.PATM_METHOD) : Set_ZF(GP.Z_METHOD)
        LOCAL_TITLE = LineInput(F)
        LOCAL_PROJECT = LineInput(F)
        LOCAL_PREPARED = LineInput(F)
        LOCAL_REVIEWED = LineInput(F)
        LOCAL_NOTES = CalcNotes.Notes_IO(F)
        FileClose(F)

        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, ZUNIT)
        Clear_Form()   ' 3/24/98...
    End Sub
    Private Sub CalcPulse_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Puts form back in focus...
        LST_METHOD.Focus()
    End Sub
    ''' <summary>
    ''' Sends a file to the reader that matches its version tag. It returns 1 when loaded, 0 when
    ''' the user cancelled, and -1 for an unknown tag.
    ''' </summary>
    Function File_Router(filename As String, ver_str As String) As Short
        File_Router = 0

        Select Case ver_str
            Case Is = VER_NO : Get_GC60(filename, 61)
            Case Is = "GC60_PLS" : Get_GC60(filename, 60)
            Case Is = "GC50_PLS" : Get_GC50(filename)
            Case Is = "CANCEL" : Exit Function
            Case Else : File_Router = -1 : Exit Function
        End Select

        File_Router = 1
    End Function
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' The constructor makes the new form an MDI child of the main window; Open_Duplicate_Form
        ' then sets it up from this form.
        Dim F As New CalcPulse()
        Open_Duplicate_Form(Me, F)
    End Sub
End Class
