Option Strict Off
Option Explicit On
Partial Friend Class CalcBlowDown
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Reads every entry and converts it to internal units with the Calc_Fact factors. It validates
    ''' the entries in a fixed order and stops at the first bad one, focusing the field at fault. It
    ''' then hands the CALC_ITEM label to Calc_Walworth_Modified and computes compressibility and
    ''' volumes at both pressures. Finally it writes the solved value back in display units. Any
    ''' early Exit Sub leaves CALC_OK at -1 and CALC_DONE untouched.
    ''' </summary>
    Private Sub Calculate()
        '
        ' ** Perform Blowdown Calculations
        '
        Dim VARLBL As String

        ' VARD and VARL come back from Get_Comp_Values for the segment list. They feed both the
        ' solver and Calc_Vol, so the pipe volume uses the same geometry as the blowdown time.
        Dim VARD As Single
        Dim VARL As Single
        Dim VARP As Single
        Dim VARP1 As Single
        Dim VARP2 As Single
        Dim VAR_OD As Single
        Dim VAR_WT As Single
        Dim VAR_ROUGH As Single
        ' Stack outlet diameters in internal units. Stacks 2 and 3 stay 0 when unchecked, and that
        ' 0 is what the solver receives.
        Dim VARD_OUT As Single
        Dim VARD2_OUT As Single
        Dim VARD3_OUT As Single
        ' Choke factors for stacks 2 and 3 default to 1 rather than 0, so an unchecked stack still
        ' passes the CF2/CF3 > 0 checks below.
        Dim CF2 As Single
        Dim CF3 As Single
        Dim VART As Single
        Dim DST_TEMP As Single
        Dim T As Single
        Dim VOL1 As Single
        Dim VOL2 As Single
        Dim TEMP_VAR As Single

        Dim CALC_Z As Single    ' z value (absolute pressure value multiplier - ie 14.7, 101.32...)

        Dim UNIT_SET As String
        Dim UNIT_SET_Z As String
        Dim UNIT_FACT_D As Single
        Dim UNIT_FACT_PUS As Single
        Dim UNIT_FACT_VOLUS As Single
        Dim UNIT_FACT_TIMEUS As Single
        Dim STR_DAT As String
        Dim GAS_DENSITY As Single
        Dim VZ As Single

        Dim TEMP_MPRESS As Single
        Dim TEMP_MTEMP As Single
        Dim TEMP_MGRAV As Single
        Dim MU As Single
        Dim CPCV As Single
        Dim HV As Single
        ' Atmospheric-pressure and Z-factor method codes returned by Get_GP_Calc_Values.
        ' PATM_METHOD = 11 switches how DAT_Z is interpreted when PATM is derived.
        Dim PATM_METHOD As Short
        Dim Z_METHOD As Short
        Dim PRP_FILE As String = ""
        Dim CK_OK As Short
        Dim I As Short

        ' initialize ignored error flag value and ok flag value/calc ok flag value
        IGNORED = 0
        ' Set to -1 before anything else, so every validation exit leaves the flag negative. Only
        ' the end of a complete run sets it back to 1.
        CALC_OK = -1
        '
        ' ** Get the component values - The values are returned in the call...
        '
        Call FNCT_COMP.Get_Comp_Values(COMP_SEG, 97, VARD, VARL, VAR_ROUGH, 0, 0, 0, 0)

        ' get factors for selected units...
        UNIT_SET = UNIT_LST_DUS.Text
        ' UNIT_FACT_D scales entered diameters to internal units and is reused to divide the
        ' solved stack 1 diameter back out for display.
        UNIT_FACT_D = FNCT_CALCFACT.Calc_Fact("DUS", UNIT_SET, 0)

        '
        ' ** Multiply the entered values by conversion factor
        '

        ' get displayed value for outer diameter...
        STR_DAT = DAT_LST_DIN.Text

        ' Find_D returns True when the text matches a listed pipe, writing that pipe's diameter
        ' into VARD_OUT by reference. Otherwise the text is taken as a bare number in the selected
        ' diameter units.
        If (FNCT_PROP.Find_D(STR_DAT, VAR_OD, VAR_WT, VARD_OUT, VAR_ROUGH, 0, 0) = True) Then
            '
            ' ** no need to do anything - value assigned in call
            '
        Else
            ' convert the displayed value to a database unit value...
            VARD_OUT = CVAL(STR_DAT) * UNIT_FACT_D
        End If

        ' get displayed value for outer diameter...if 2nd stack is checked
        VARD2_OUT = 0
        ' Stack 2 is read only when its box is checked. Otherwise VARD2_OUT keeps the 0 set just
        ' above.
        If (CK_D2.CheckState <> System.Windows.Forms.CheckState.Unchecked) Then
            STR_DAT = DAT_LST_D2.Text

            If (FNCT_PROP.Find_D(STR_DAT, VAR_OD, VAR_WT, VARD2_OUT, VAR_ROUGH, 0, 0) = True) Then
                '
                ' ** no need to do anything - value assigned in call
                '
            Else
                ' convert the displayed value to a database unit value...
                VARD2_OUT = CVAL(STR_DAT) * UNIT_FACT_D
            End If
        End If
        ' Stack 3 also requires CK_D3 to be enabled. Enabled follows stack 2, so a third stack is
        ' only read when stack 2 is in use.
        VARD3_OUT = 0
        ' And here is a non-short-circuit And, so both conditions are always evaluated. That is
        ' harmless because neither side has side effects.
        If ((CK_D3.CheckState <> System.Windows.Forms.CheckState.Unchecked) And CK_D3.Enabled = True) Then
            STR_DAT = DAT_LST_D3.Text

            If (FNCT_PROP.Find_D(STR_DAT, VAR_OD, VAR_WT, VARD3_OUT, VAR_ROUGH, 0, 0) = True) Then
                '
                ' ** no need to do anything - value assigned in call
                '
            Else
                ' convert the displayed value to a database unit value...
                VARD3_OUT = CVAL(STR_DAT) * UNIT_FACT_D
            End If
        End If

        ' get factors for selected units...
        UNIT_SET = UNIT_LST_PUS.Text
        ' The pressure factor converts both DAT_PI and DAT_PF. The unit text stays in UNIT_SET and
        ' is tested again by Pus_Is_Abs before UNIT_SET is reused for temperature.
        UNIT_FACT_PUS = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_SET, 0)

        ' get the initial pressure...
        VARP1 = CVAL(DAT_PI.Text) * UNIT_FACT_PUS
        ' get the final pressure...
        VARP2 = CVAL(DAT_PF.Text) * UNIT_FACT_PUS
        ' get the choke factor...
        STR_DAT = DAT_LST_CHOKE.Text
        ' get just the actual number...
        If Len(STR_DAT) > 10 Then
            ' Long list entries carry a description after the number. Only the first three
            ' characters are kept, so an entry such as "1.0 - some text" is read as "1.0".
            STR_DAT = Strings.Left(DAT_LST_CHOKE.Text, 3)
        End If
        ' VARP holds choke factor 1 despite its name. It is the value solved for when CALC_ITEM is
        ' 3.
        VARP = CVAL(STR_DAT)
        ' get choke factor 2 value
        CF2 = 1
        ' CF2 is read only with stack 2 checked. A short entry of 10 characters or fewer is
        ' converted whole.
        If (CK_D2.CheckState <> System.Windows.Forms.CheckState.Unchecked) Then
            ' get the choke factor...
            STR_DAT = DAT_LST_CF2.Text
            ' get just the actual number...
            If Len(STR_DAT) > 10 Then
                STR_DAT = Strings.Left(DAT_LST_CF2.Text, 3)
            End If
            CF2 = CVAL(STR_DAT)
        End If
        CF3 = 1
        ' CF3 is read whenever CK_D3 is checked. Unchecking stack 2 also unchecks CK_D3, so CF3
        ' falls back to 1 with it.
        If (CK_D3.CheckState <> System.Windows.Forms.CheckState.Unchecked) Then
            ' get the choke factor...
            STR_DAT = DAT_LST_CF3.Text
            ' get just the actual number...
            If Len(STR_DAT) > 10 Then
                STR_DAT = Strings.Left(DAT_LST_CF3.Text, 3)
            End If
            ' A blank or non-numeric entry that CVAL turns into 0 is caught by the CF3 <= 0 check
            ' below.
            CF3 = CVAL(STR_DAT)
        End If

        ' get factors for selected units...
        UNIT_FACT_TIMEUS = FNCT_CALCFACT.Calc_Fact("TIMESUS", UNIT_LST_TIMEUS.Text, 0) / 60

        ' get the time...
        VART = CVAL(DAT_TIME.Text) * UNIT_FACT_TIMEUS

        '
        ' ** get the z value for this calculation... default to atmospheric value
        '
        CALC_Z = CVAL(DAT_Z.Text)   ' convert the value to a single value...
        ' The DAT_Z units are kept separately because they are applied in two ways below,
        ' depending on the pressure method.
        UNIT_SET_Z = UNIT_LST_ZUS.Text
        ' VZ is DAT_Z scaled by the "LUS" factor and is what Calc_Patm receives. CALC_Z keeps the
        ' raw entry for the method-11 branch.
        VZ = CALC_Z * FNCT_CALCFACT.Calc_Fact("LUS", UNIT_SET_Z, 0) ' convert the units...

        ' ** get the gas properties...
        If (FNCT_GP.Get_GP_Calc_Values(GP, TEMP_MPRESS, TEMP_MTEMP, TEMP_MGRAV, MU, CPCV, HV, PRP_FILE, PATM_METHOD, Z_METHOD, 0) < 0) Then
            '
            ' ** Invalid Gas Properties - Return To Main Screen With No Action
            '
            MsgBox("Unable To Calculate - Check Base Conditions.", vbCritical + vbOKOnly, "LantaNia Error...")
            ' Focus moves to the base-conditions button so the user can correct the gas properties
            ' that failed.
            CMD_BASE.Focus()
            Exit Sub
        Else
            '
            ' calculate patm based on input value and pressure used... if absolute set PATM = 0
            '
            If (FNCT_CALCFACT.Pus_Is_Abs(UNIT_SET) <> 0) Then
                ' With absolute pressure units the entries already include atmosphere, so PATM = 0
                ' makes every later "+ PATM" a no-op.
                PATM = 0
            Else
                If (PATM_METHOD <> 11) Then
                    ' For pressure methods other than 11, atmospheric pressure is derived from VZ,
                    ' which is passed in both of Calc_Patm's first two positions.
                    PATM = FNCT_PATM.Calc_Patm(VZ, VZ, PATM_METHOD)
                Else
                    ' Under method 11 the DAT_Z entry is scaled with the "PUS" factor using its
                    ' own unit text, so the field is treated as a pressure entry.
                    PATM = CALC_Z * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_SET_Z, 0)
                End If
            End If

            ' PATM is checked before any pressure validation because the pressure limits below are
            ' expressed as -PATM.
            If PATM < 0 Then
                '
                ' ** Unacceptable Atmospheric Pressure Value...
                '
                MsgBox("Unacceptable Atmospheric Pressure Value.", vbCritical + vbOKOnly, "LantaNia Error...")
                DAT_Z.Focus()
                Exit Sub
            End If
        End If

        '
        ' ** Get the Temperature and convert it to Rankine units...
        UNIT_SET = UNIT_LST_TUS.Text
        ' Calc_T converts the entry to the "R" scale. A result below 0 is rejected further down as
        ' an unacceptable temperature.
        T = FNCT_CALCFACT.Calc_T(UNIT_SET, "R", CVAL(DAT_T.Text))

        '
        ' ** Check entry values for valid numbers for input: Pipe diameter (VARD), choke factor (P), initial
        ' ** pressure (VARP1), final pressure (VARP2), or time (VART)...
        '
        If VARD_OUT <= 0 And CALC_ITEM <> 2 Then
            '
            ' ** Unacceptable Pipe Diameter Value...
            '
            MsgBox("Unacceptable Stack 1 Diameter Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            ' Each failed check focuses the offending entry and exits before any result field is
            ' written, leaving results cleared by CMD_CALC_Click.
            DAT_LST_DIN.Focus()
            Exit Sub
        End If
        ' The stack 2 diameter is always required when checked, even when CALC_ITEM is 2, because
        ' only stack 1 is exempt while diameter is being solved.
        If CK_D2.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            If VARD2_OUT <= 0 Then
                '
                ' ** Unacceptable Pipe Diameter Value...
                '
                MsgBox("Unacceptable Stack 2 Diameter Value.", vbCritical + vbOKOnly, "LantaNia Error...")
                DAT_LST_D2.Focus()
                Exit Sub
            End If
        End If
        ' Mirrors the read condition above, so an entry for a disabled stack 3 is never validated.
        If (CK_D3.CheckState <> System.Windows.Forms.CheckState.Unchecked And CK_D3.Enabled = True) Then
            If VARD3_OUT <= 0 Then
                '
                ' ** Unacceptable Pipe Diameter Value...
                '
                MsgBox("Unacceptable Stack 3 Diameter Value.", vbCritical + vbOKOnly, "LantaNia Error...")
                DAT_LST_D3.Focus()
                Exit Sub
            End If
        End If
        ' Gauge pressures may go below zero down to -PATM. With PATM 14.7, an entry of -10 passes
        ' and -20 is rejected.
        If (VARP1 < -PATM And CALC_ITEM <> 0) Then
            ' always check the value but allows case 0 to have a value less than patm since its
            ' an absolute or abs + pl value...
            '
            ' ** Unacceptable Pressure Value...
            '
            MsgBox("Unacceptable Initial Pressure Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_PI.Focus()
            Exit Sub
        End If
        ' The final pressure has the same limit but is exempt when it is the item being solved
        ' (CALC_ITEM = 1).
        If (VARP2 < -PATM And CALC_ITEM <> 1) Then
            ' always check the value but allows case 1 to have a value less than patm since its
            ' an absolute or abs + pl value...
            '
            ' ** Unacceptable Pressure Value...
            '
            MsgBox("Unacceptable Final Pressure Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_PF.Focus()
            Exit Sub
        End If

        ' Adding PATM to both sides leaves the comparison unchanged, so this simply requires VARP2
        ' <= VARP1. It applies only when neither pressure is being solved. Equal pressures are
        ' allowed.
        If ((VARP2 + PATM) > (VARP1 + PATM) And (CALC_ITEM <> 0 And CALC_ITEM <> 1)) Then
            '
            ' ** Final Pressure Must Be Less The Initial Pressure.  Check Entries...
            '
            MsgBox("Final Pressure Must Be Less Than Initial Pressure.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_PF.Focus()
            Exit Sub
        End If

        ' On the Rankine scale a negative value is below absolute zero.
        If (T < 0) Then
            '
            ' ** Unacceptable Temperature Value...
            '
            MsgBox("Unacceptable Temperature Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_T.Focus()
            Exit Sub

        End If
        ' Choke factor 1 may be zero or blank only when it is the item being solved (CALC_ITEM =
        ' 3).
        If (VARP <= 0 And CALC_ITEM <> 3) Then
            '
            ' ** Unacceptable Pressure Value...
            '
            MsgBox("Unacceptable Choke Factor 1 Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_LST_CHOKE.Focus()
            Exit Sub
        End If
        ' CF2 and CF3 have no solve-for exemption; an unchecked stack always holds 1 here.
        If CF2 <= 0 Then
            '
            ' ** Unacceptable Pressure Value...
            '
            MsgBox("Unacceptable Choke Factor 2 Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_LST_CF2.Focus()
            Exit Sub
        End If
        If CF3 <= 0 Then
            '
            ' ** Unacceptable Pressure Value...
            '
            MsgBox("Unacceptable Choke Factor 3 Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_LST_CF3.Focus()
            Exit Sub
        End If
        ' Elapsed time must be positive except when it is the solved item (CALC_ITEM = 8). An
        ' entry of 0 for any other solve is rejected.
        If (VART <= 0 And CALC_ITEM <> 8) Then
            '
            ' ** Unacceptable Time Value...
            '
            MsgBox("Unacceptable Elapsed Time Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_TIME.Focus()
            Exit Sub
        End If

        '
        ' ** Check pipe segment data entries...
        '
        If VARD <= 0 Then
            '
            ' ** Unacceptable Segment Diameter Value...
            '
            MsgBox("Unacceptable Segment Diameter Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            ' Segment problems focus the segment list because diameter and length come from its
            ' entries, not from a single text box.
            COMP_SEG.Focus()
            Exit Sub
        End If
        If VARL <= 0 Then
            '
            ' ** Unacceptable Segment Length Value...
            '
            MsgBox("Unacceptable Segment Length Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            COMP_SEG.Focus()
            Exit Sub
        End If
        ' Every segment line is re-parsed individually. Any line whose diameter reads as 0 rejects
        ' the whole run, even when the combined VARD above was positive.
        For I = 0 To COMP_SEG.Items.Count - 1
            STR_DAT = COMP_SEG.Items.Item(I).ToString
            DST_TEMP = FNCT_COMP.Get_Comp_D(STR_DAT)
            If (DST_TEMP = 0) Then
                '
                ' ** Unacceptable Segment Data Values...
                '
                MsgBox("Unacceptable Pipe Segments.", vbCritical + vbOKOnly, "LantaNia Error...")
                COMP_SEG.Focus()
                Exit Sub
            End If
        Next I

        ' Ck_GP_Values returns 0 for bad gas property data. The run is abandoned silently because
        ' that routine has already shown the user a message.
        CK_OK = FNCT_GP.Ck_GP_Values(GP, 1, 1, 0)
        If CK_OK = 0 Then
            '
            ' ** Bad Gas Property Data
            '
            '
            ' ** No message is issued as the Ck_GP_Values displays an Error Message - cancel further processing
            '
            Exit Sub
        End If

        If PATM < 0 Then
            '
            ' ** Unacceptable Atmospheric Pressure Value...
            '
            MsgBox("Unacceptable Atmospheric Pressure Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        ' Maps CALC_ITEM to the label the solver expects: 0 gives P1, 1 gives P2, 2 gives D, 3
        ' gives F and 8 gives TM. Any other value stops here, after all the input checks have
        ' already run.
        Select Case CALC_ITEM
            Case 0
                VARLBL = "P1"
            Case 1
                VARLBL = "P2"
            Case 2
                VARLBL = "D"
            Case 3
                VARLBL = "F"
            Case 8
                VARLBL = "TM"
            Case Else
                '
                ' invalid calculation item selected
                '
                MsgBox("No Item Selected For Calculation.", vbCritical + vbOKOnly, "LantaNia Error...")
                Exit Sub
        End Select

        '
        ' ** perform calculation - results will be returned in the P1, P2, D, F, and TM values...
        '
        Call Calc_Walworth_Modified(VARLBL, VARD, VARL, VARP1, VARP2, VARD_OUT, VARD2_OUT, VARD3_OUT, VARP, CF2, CF3, TEMP_MGRAV, VART)

        ' calculate z factor for P1 and Pf - atmospheric calc method is allowed for this calc...
        ZF1 = FNCT_ZF.Calc_ZF(Z_METHOD, VARP1 + PATM, PATM, TEMP_MPRESS, TEMP_MTEMP, TEMP_MGRAV, T, PRP_FILE, GAS_DENSITY, IGNORED, 0, 1)  ' calculate z factor value...
        ' A zero compressibility factor means the chosen method is unsupported, so the run stops
        ' before any volume is computed. A negative value is only an error and falls back to 1.
        If ZF1 = 0 Then
            ' invalid value selected
            MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", vbCritical + vbOKOnly, "LantaNia Error...")
            Exit Sub
        ElseIf ZF1 < 0 Then
            '
            ' an error occurred - set zf value to unity
            '
            MsgBox("An Error Occurred Calculating The Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", vbCritical + vbOKOnly, "LantaNia Error...")
            ' Falling back to unity lets the volume calculation continue as if the gas were ideal
            ' at P1.
            ZF1 = 1
        End If

        ' ZF2 uses VARP2 as returned by the solver, so when P2 was solved this is the computed
        ' final pressure. Only the negative-error fallback is applied here.
        ZF2 = FNCT_ZF.Calc_ZF(Z_METHOD, VARP2 + PATM, PATM, TEMP_MPRESS, TEMP_MTEMP, TEMP_MGRAV, T, PRP_FILE, GAS_DENSITY, IGNORED, 0, 1)    ' calculate z factor value...
        If ZF2 < 0 Then
            '
            ' an error occurred - set zf value to unity
            '
            MsgBox("An Error Occurred Calculating The Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", vbCritical + vbOKOnly, "LantaNia Error...")
            ZF2 = 1
        End If

        ' The base-condition compressibility is fixed at 1 for both volume calls.
        ZB = 1

        ' Both volumes use the same pipe, temperature and base conditions and differ only in
        ' absolute pressure and Z. The vented amount is therefore their difference; for example,
        ' VOL1 = 1000 and VOL2 = 250 give 750 vented and 250 remaining.
        VOL1 = FNCT_CALC.Calc_Vol(VARD, VARL, VARP1 + PATM, T, ZF1, TEMP_MPRESS, TEMP_MTEMP, ZB)
        VOL2 = FNCT_CALC.Calc_Vol(VARD, VARL, VARP2 + PATM, T, ZF2, TEMP_MPRESS, TEMP_MTEMP, ZB)

        ' Because VARP2 <= VARP1 is enforced for most solves, TEMP_VAR is normally non-negative.
        TEMP_VAR = VOL1 - VOL2

        '
        ' ** show result on the screen for the item calculated...
        '
        Select Case CALC_ITEM
            ' Only the solved field is rewritten. Dividing by the same factor used on input
            ' returns the value to the user's units, so an internal 100 with a factor of 1
            ' displays as 100 in the DEC(10) format.
            Case 0 ' initial pressure
                ' Pressure Entry
                DAT_PI.Text = Format(VARP1 / UNIT_FACT_PUS, FNCT_DEC.DEC(10).FORMAT_STR)
            Case 1 ' final pressure
                ' Pressure Entry
                DAT_PF.Text = Format(VARP2 / UNIT_FACT_PUS, FNCT_DEC.DEC(10).FORMAT_STR)

            Case 2
                ' Diameter Entry
                DAT_LST_DIN.Text = Format(VARD_OUT / UNIT_FACT_D, FNCT_DEC.DEC(1).FORMAT_STR)

            ' The choke factor has no unit conversion and always shows two decimals, for example
            ' 1.5 becomes "1.50".
            Case 3
                ' Choke Factor Entry
                DAT_LST_CHOKE.Text = Format(VARP, "0.00")

            ' Dividing by UNIT_FACT_TIMEUS, which includes the /60 applied on input, restores the
            ' selected time units.
            Case 8
                ' Time Entry
                DAT_TIME.Text = Format(VART / UNIT_FACT_TIMEUS, FNCT_DEC.DEC(34).FORMAT_STR)
        End Select

        ' UNIT_SET is reused for the volume units. It scales both volume outputs, and its text is
        ' appended only to the remaining-volume field.
        UNIT_SET = UNIT_LST_VOLUS.Text
        UNIT_FACT_VOLUS = FNCT_CALCFACT.Calc_Fact("VOLUS", UNIT_SET, 0)
        ' volume output is the difference (sum of the volume) times correction factor...
        DAT_VOLOUT.Text = Format(TEMP_VAR / UNIT_FACT_VOLUS, FNCT_DEC.DEC(16).FORMAT_STR)
        ' volume remaining...
        DAT_VOLREM.Text = Format(VOL2 / UNIT_FACT_VOLUS, FNCT_DEC.DEC(16).FORMAT_STR) & " " & UNIT_SET

        ' show calcs ok...
        CALC_OK = 1
        ' CALC_DONE marks that a full result set is on screen.
        CALC_DONE = 1
        ' The ampersand makes "l" the button's keyboard access key in Windows Forms.
        CMD_CALC.Text = "Ca&lculate"
    End Sub

    ''' <summary>
    ''' Closed-form relation among blowdown time T, initial pressure P, choke factor F, line
    ''' diameter D, stack diameter D_ST and gravity SG. CALC_VAR picks which ByRef argument is
    ''' overwritten; the others are read only. For example, F = 1, P = 8, D = 1, SG = 1, 5280 ft and
    ''' D_ST = 1 give T = 0.0588 × 2 = 0.1176, and case "P" with that T returns P = 8.
    ''' </summary>
    Private Sub CALC_WALWORTH(ByRef CALC_VAR As String, ByRef D As Single, ByRef L As Single, ByRef P As Single, ByRef D_ST As Single, ByRef F As Single, ByRef SG As Single, ByRef T As Single)
        '
        ' ** LantaNia BlowDown Time Calculation
        '
        Dim LMI As Single

        ' calculate miles from length
        LMI = L / 5280

        ' Unmatched labels fall through with nothing assigned, leaving every argument unchanged.
        Select Case CALC_VAR
            Case "T"
                ' time calculation
                ' calculated as T = 0.0588*F*P^(1/3)*D^2*Sqr(SG)*LMI/D_ST^2...
                T = 0.0588 * F * P ^ (1 / 3) * D * D * SG ^ 0.5 * LMI / (D_ST * D_ST)
            Case "P"
                ' initial pressure calculation
                ' calculated as P = (T*D_ST^2/(0.0588*F*D^2*Sqr(SG)*LMI))^3...
                P = (T * D_ST * D_ST / (0.0588 * F * D * D * SG ^ 0.5 * LMI)) ^ 3
            Case "F"
                ' flow rate calculation
                ' calculated as F = T*D_ST^2/(0.0588*P^(1/3)*D^2*Sqr(SG)*LMI)
                F = T * D_ST * D_ST / (0.0588 * P ^ (1 / 3) * D * D * SG ^ 0.5 * LMI)
            Case "D"
                ' diameter calculation
                ' calculated as D_ST = Sqr(0.0588*F*P^(1/3)*D^2*Sqr(SG)*LMI/T)
                D_ST = (0.0588 * F * P ^ (1 / 3) * D * D * SG ^ 0.5 * LMI / T) ^ 0.5
        End Select
    End Sub

    Private Sub CALC_LBL_CHOKE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_CHOKE.Click
        ' Each calc label click passes the label together with its entry field to Calc_Click.
        Calc_Click(CALC_LBL_CHOKE, DAT_LST_CHOKE)
    End Sub

    Private Sub CALC_LBL_DIN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_DIN.Click
        Calc_Click(CALC_LBL_DIN, DAT_LST_DIN)
    End Sub

    Private Sub CALC_LBL_PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PF.Click
        Calc_Click(CALC_LBL_PF, DAT_PF)
    End Sub

    Private Sub CALC_LBL_PI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PI.Click
        Calc_Click(CALC_LBL_PI, DAT_PI)
    End Sub

    Private Sub CALC_LBL_TIME_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_TIME.Click
        Calc_Click(CALC_LBL_TIME, DAT_TIME)
    End Sub

    Private Sub CK_D2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_D2.CheckStateChanged
        ' Any state other than Unchecked, including Indeterminate, counts as using stack 2.
        If CK_D2.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            DAT_LST_D2.Enabled = True
            UNITS_D2.Enabled = True
            LBL_CF2.Enabled = True
            DAT_LST_CF2.Enabled = True
            CK_D3.Enabled = True
            CMD_SEL_PIPE2.Enabled = True
            CMD_PIPE_INFO2.Enabled = True
        Else
            DAT_LST_D2.Enabled = False
            UNITS_D2.Enabled = False
            LBL_CF2.Enabled = False
            DAT_LST_CF2.Enabled = False
            ' Disabling and unchecking CK_D3 keeps stack 3 from staying active without stack 2.
            ' The state change also fires CK_D3_CheckStateChanged, which disables stack 3's own
            ' controls.
            CK_D3.Enabled = False
            CK_D3.CheckState = System.Windows.Forms.CheckState.Unchecked
            CMD_SEL_PIPE2.Enabled = False
            CMD_PIPE_INFO2.Enabled = False
        End If
        ' Changing which stacks are in use makes any shown result stale, so it is cleared.
        Call Clear_Form()
    End Sub

    Private Sub CK_D2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_D2.KeyPress
        ' When Form_Key_Press_Clear returns 13, the Enter key code, CK_Calc runs.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = 13 Then
            Call CK_Calc()
        End If
    End Sub

    Private Sub CK_D3_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_D3.CheckStateChanged
        If CK_D3.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            DAT_LST_D3.Enabled = True
            UNITS_D3.Enabled = True
            LBL_CF3.Enabled = True
            DAT_LST_CF3.Enabled = True
            CMD_SEL_PIPE3.Enabled = True
            CMD_PIPE_INFO3.Enabled = True
        Else
            DAT_LST_D3.Enabled = False
            UNITS_D3.Enabled = False
            LBL_CF3.Enabled = False
            DAT_LST_CF3.Enabled = False
            CMD_SEL_PIPE3.Enabled = False
            CMD_PIPE_INFO3.Enabled = False
        End If
        ' As with stack 2, toggling stack 3 clears results computed for the old stack set.
        Call Clear_Form()
    End Sub

    Private Sub CMD_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ADD.Click
        ' Results are cleared only when a segment was actually added, so a cancelled add keeps the
        ' current results.
        If FNCT_COMP.Comp_Add(COMP_SEG, 1, 0) = 0 Then
            ' cancel not selected - erase data entry fields
            Call Clear_Form()
        End If
    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        '
        ' ** get gas conditions
        '
        Call FNCT_BASE.Set_Base_Props(0, GP)
        ' APP_CANCEL is a shared flag left by the base-properties dialog. Zero means OK, so GP is
        ' reloaded and the atmospheric method reapplied before results are cleared.
        If APP_CANCEL = 0 Then
            ' ok pressed = retrieve and reset data if base conditions were changed
            Call FNCT_BASE.Get_Base_Props(0, GP)
            Call Set_Patm(GP.PATM_METHOD)
            Call Clear_Form()
        End If
    End Sub

    ''' <summary>
    ''' Results are cleared first so nothing from an earlier run remains if Calculate exits during
    ''' validation.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' clear form
        Call Clear_Form()

        ' set calc ok flag
        CALC_OK = 1
        Call Calculate()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' CANCEL_OK records whether the form was left by Cancel (1) or by Close (0).
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' The save prompt appears only when the calculation has a file name and CHANGED is
        ' non-zero.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", vbQuestion + vbOKCancel + vbAbortRetryIgnore, "LantaNia Message...")
                ' A Cancel answer leaves the form open.
                Case MsgBoxResult.Cancel
                    ' do not close the form - allow user to save changes...
                    Exit Sub
                Case MsgBoxResult.Yes
                    ' save the changes...
                    Call Save_Data(FILENAME)
            End Select
        End If
        CANCEL_OK = 0
        Me.Close()
    End Sub

    Private Sub CMD_CLRSEG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLRSEG.Click
        ' Removing every segment invalidates the volume and time results, so they are cleared.
        COMP_SEG.Items.Clear()
        Call Clear_Form()
    End Sub

    Private Sub CMD_DEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DEL.Click
        ' As with adding, the form is cleared only when the delete returns 0.
        If FNCT_COMP.Comp_Del(COMP_SEG) = 0 Then
            Call Clear_Form()
        End If
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        ' The form's Name is passed to Show_Help_PDF as the help key.
        Call FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_INSERT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INSERT.Click
        If FNCT_COMP.Comp_Insert(COMP_SEG, 1, 0) = 0 Then
            Call Clear_Form()
        End If
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        '
        ' show notes associated with the calc...
        '
        Call FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' get new file and initialize form data
        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = True Then
            ' clear form & set flags for clear form entries
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = False
            ' The caption shows the file name in lower case.
            Me.Text = "Blowdown Time - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click

        ' The current entry is stored in the shared PIPE_SELECT_LAST_CODE before the modal dialog
        ' opens. On OK, the value then held there is put into the stack 1 list.
        PIPE_SELECT_LAST_CODE = Me.DAT_LST_DIN.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL = 0 Then
            Call Set_List(Me.DAT_LST_DIN, PIPE_SELECT_LAST_CODE)
        End If
    End Sub
    Private Sub CMD_SEL_PIPE2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE2.Click

        ' Same exchange as stack 1, using the stack 2 list.
        PIPE_SELECT_LAST_CODE = Me.DAT_LST_D2.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL = 0 Then
            Call Set_List(Me.DAT_LST_D2, PIPE_SELECT_LAST_CODE)
        End If
    End Sub
    Private Sub CMD_SEL_PIPE3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE3.Click

        ' Same exchange as stack 1, using the stack 3 list.
        PIPE_SELECT_LAST_CODE = Me.DAT_LST_D3.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL = 0 Then
            Call Set_List(Me.DAT_LST_D3, PIPE_SELECT_LAST_CODE)
        End If
    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        '
        ' call print paramaters set form to set up defaults for calc print out...
        '
        SetPrint.ShowDialog()
        ' A non-zero APP_CANCEL from SetPrint means the print setup was cancelled, so nothing is
        ' printed.
        If APP_CANCEL <> 0 Then
            '
            ' ** canceled - no action
            '
            Exit Sub
        End If

        '
        ' ** print calc...
        '
        Call FNCT_PRINT.Print_Calc(Me)
    End Sub


    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        '
        ' ** save data to a file...
        '
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(FILENAME)
            Me.Text = "Blowdown Time - " & LCase(FILENAME) & "..."
        End If
    End Sub

End Class
