Imports System.Globalization
Imports LantaNia.FNCT_LIST
Imports LantaNia.FNCT_PROP
Imports LantaNia.FNCT_CVAL
Imports LantaNia.FNCT_CALC
Imports LantaNia.FNCT_DEC
Imports LantaNia.FNCT_PRINT
Imports LantaNia.FNCT_COLOR
Imports LantaNia.FNCT_CALCFACT

Partial Class CalcMAOP
    Inherits System.Windows.Forms.Form

#Region "Private Subs and Functions"

    ''' <summary>
    ''' Reads every input on the form, checks it, hands it to one of six code-specific routines
    ''' chosen by METHOD, and then writes the result, the adjustment factor and a clause description
    ''' back to the form. The order matters. Each value is converted and flagged first. The option
    ''' list is then read into small integer codes. Validation follows, and each failed check exits
    ''' before any routine runs. Display fields change only after a routine returns a result that
    ''' does not take an early exit.
    ''' </summary>
    Private Sub Calculate()
        Dim DSN As Single
        Dim PROP_WT As Single, PROP_ID As Single, PROP_ROUGH As Single
        Dim VAL As String
        Dim MAOP_CALC As Single
        Dim UNT_FACT_VAR As Single
        Dim DAT_IDATE_DAT As Integer
        Dim DAT_TDATE_DAT As Integer
        Dim UNT_FACT_TR As Single
        Dim UNT_FACT_IOP As Single
        Dim UNT_FACT_MAOP As Single
        Dim UNT_FACT_YTP As Single
        Dim UNT_FACT_MSP As Single
        Dim UNT_FACT_TP As Single
        ' BY_CODE starts at 1. Under METHOD 0 and METHOD 2 it is changed only when a matching
        ' option is checked. METHOD 1 sets it back to 1 explicitly.
        Dim BY_CODE As Short = 1
        Dim I As Short
        Dim UNT_FACT_DP As Single
        Dim HOP_VAL As Single
        Dim CODE_YR As Long
        Dim id As Short
        Dim PR_CODE As Short, SF1_CODE As Short, PL_CODE As Short, PP1_CODE As Short, PP2_CODE As Short, INST_DATE_TYPE As Short
        Dim OP_VAL As Single
        Dim YTP_VAL As Single, SPECIFIED_MIN_YIELD_STRENGTH As Single
        Dim MAOP_VAL As Single
        Dim DP_VAL As Single

        ' Defaults for the flags handed to the calculation routines. OVERRIDE_VAL is reset on
        ' every run, so it is 1 only if the user answers Yes to one of the "Continue" warnings
        ' below during this run.
        PL_CODE = 1
        OVERRIDE_VAL = 0
        PP1_CODE = 0
        SF1_CODE = 0
        Dim PP2_HOP As Short = 0
        Dim PP1_MSAOP As Single = 0
        INST_DATE_TYPE = 0

        ' The item data of the selected LST_CLASS entry is passed unchanged as the fourth argument
        ' to every calculation routine.
        I = Get_List_Itemdata(LST_CLASS)

        ' Find_D is tried first on the diameter text and fills DSN when it returns True. Only when
        ' it returns False is the text parsed as a number and scaled by the factor for the unit
        ' picked in UNIT_LST_DUS.
        UNT_FACT_VAR = Calc_Fact("DUS", (UNIT_LST_DUS.Text), 0)
        VAL = DAT_LST_OD.Text
        If Not Find_D(VAL, DSN, PROP_WT, PROP_ID, PROP_ROUGH, 0, 0) Then
            DSN = CVal(VAL) * UNT_FACT_VAR
        End If
        ' The design pressure is always scaled by the factor for UNIT_LST_PUS1. PR_CODE only
        ' records whether the user marked it unknown (0) or known (1). The value check at the
        ' validation stage is skipped when PR_CODE is 0.
        UNT_FACT_DP = Calc_Fact("PUS", (UNIT_LST_PUS1.Text), 0)
        DP_VAL = CVal(DAT_DP.Text) * UNT_FACT_DP
        If CK_UNK_DP.CheckState = CheckState.Checked Then
            PR_CODE = 0
        Else
            PR_CODE = 1
        End If
        ' The yield test pressure works the same way as the design pressure. PP2_CODE is 0 when
        ' the unknown box is checked, and that also skips the non-positive warning further down.
        UNT_FACT_YTP = Calc_Fact("PUS", (UNIT_LST_PUS2.Text), 0)
        YTP_VAL = CVal(DAT_YTP.Text) * UNT_FACT_YTP
        If CK_UNK_YTP.CheckState = CheckState.Checked Then
            PP2_CODE = 0
        Else
            PP2_CODE = 1
        End If
        ' While DAT_MSAOP is hidden, PP1_MSAOP keeps its initial 0, and the matching validation is
        ' skipped because it tests the same Visible property.
        If DAT_MSAOP.Visible Then
            UNT_FACT_MSP = Calc_Fact("PUS", (UNIT_LST_PUS3.Text), 0)
            PP1_MSAOP = CVal(DAT_MSAOP.Text) * UNT_FACT_MSP
        End If
        ' Each pressure is multiplied by the factor of the unit list beside it. This puts all
        ' pressures on the common scale that the calculation routines receive. The result is
        ' divided by a factor again before display.
        UNT_FACT_MAOP = Calc_Fact("PUS", (UNIT_LST_PUS5.Text), 0)
        MAOP_VAL = CVal(DAT_MAXIOP.Text) * UNT_FACT_MAOP
        ' UNT_FACT_TR is used only when the calculated MAOP is written back. It sets the unit the
        ' result is shown in, independent of the input units.
        UNT_FACT_TR = Calc_Fact("PUS", UNIT_LST_PUS6.Text, 0)
        ' The DAT_MSP value is scaled by the factor from UNIT_LST_PUS5, the same factor used for
        ' the maximum intended operating pressure. Any change to the units offered for either
        ' field affects both.
        SPECIFIED_MIN_YIELD_STRENGTH = (CVal(DAT_MSP.Text) * UNT_FACT_MAOP)
        MAOP_CALC = SPECIFIED_MIN_YIELD_STRENGTH
        ' A hidden highest-operating-pressure box yields 0. Only METHOD 3 and METHOD 5 pass
        ' HOP_VAL to their routines.
        If DAT_HOP.Visible Then
            HOP_VAL = (CVal(DAT_HOP.Text) * UNT_FACT_MAOP)
        Else
            HOP_VAL = 0
        End If
        ' When the test pressure is marked unknown, OP_VAL is forced to 0 whatever the text holds.
        ' For METHOD 1 or 2 that always fails the test-pressure check below.
        UNT_FACT_TP = Calc_Fact("PUS", (UNIT_LST_PUS4.Text), 0)
        OP_VAL = (CVal(DAT_TP.Text) * UNT_FACT_TP)
        If CK_UNK_TP.CheckState = CheckState.Checked Then
            PL_CODE = 0
            OP_VAL = 0
        End If

        ' Turns the checked items of CK_LST_OTHER into flags. Each item's item data acts as an
        ' option code. For METHOD 3, 4 and 5 there is no branch here, so PP1_CODE, SF1_CODE,
        ' PP2_HOP, BY_CODE and INST_DATE_TYPE keep the defaults set above.
        Select Case METHOD
            Case Is = 0
                ' Items are visited in list order, and each checked item overwrites the flag it
                ' controls. If the items with codes 105 and 201 are both checked and 201 comes
                ' later in the list, PP2_HOP ends as 6, not 1. The same rule applies to BY_CODE
                ' with codes 101, 102 and 303.
                For id = 0 To CK_LST_OTHER.Items.Count - 1
                    CODE_YR = Get_List_ItemData_Idx(CK_LST_OTHER, id)
                    Select Case CODE_YR
                        Case Is = 101
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                BY_CODE = 2
                            End If
                        Case Is = 102
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                BY_CODE = 0
                            End If
                        Case Is = 105
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 1
                            End If
                        Case Is = 106
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 3
                            End If
                        Case Is = 107
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 4
                            End If
                        Case Is = 108
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 5
                            End If
                        Case Is = 111
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 2
                            End If
                        Case Is = 112
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 10
                            End If
                        Case Is = 113
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                INST_DATE_TYPE = 1
                            End If
                        Case Is = 114
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                If PL_CODE = 0 Then
                                    PL_CODE = -1
                                End If
                            End If
                        Case Is = 201
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 6
                            End If
                        Case Is = 202
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 7
                            End If
                        Case Is = 203
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 8
                            End If
                        Case Is = 204
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 9
                            End If
                        Case Is = 301
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP1_CODE = 1
                            End If
                        Case Is = 302
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                SF1_CODE = 1
                            End If
                        Case Is = 303
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                BY_CODE = -1
                            End If
                    End Select
                Next
            ' METHOD 1 ignores the option list entirely and always passes fixed values for these
            ' three flags.
            Case Is = 1
                PP1_CODE = 0
                SF1_CODE = 0
                BY_CODE = 1
            ' METHOD 2 uses its own range of option codes (400 to 411). Checked items from the
            ' other ranges have no effect here.
            Case Is = 2
                For id = 0 To CK_LST_OTHER.Items.Count - 1
                    CODE_YR = Get_List_ItemData_Idx(CK_LST_OTHER, id)
                    Select Case CODE_YR
                        Case Is = 402
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = 402
                            End If
                        Case Is = 400
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                BY_CODE = 0
                            End If
                        Case Is = 406
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                BY_CODE = -1
                            End If
                        Case Is = 403
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP1_CODE = 1
                            End If
                        Case Is = 405
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP1_CODE = 2
                            End If
                        ' For these four codes the item data itself becomes PP2_HOP. This matches
                        ' code 402, which also stores its own value. The routine for METHOD 2
                        ' therefore receives 402 or 408 to 411 rather than a small index.
                        Case Is = 408, 409, 410, 411
                            If CK_LST_OTHER.GetItemChecked(id) = True Then
                                PP2_HOP = Get_List_ItemData_Idx(CK_LST_OTHER, id)
                            End If
                    End Select
                Next
        End Select

        ' Dates are stored as whole OLE Automation day numbers. 0 means no date was read, and -1
        ' means the text could not be parsed. The validation below depends on those two markers.
        DAT_TDATE_DAT = 0
        If CK_UNK_TP.CheckState <> CheckState.Checked Then
            Try
                ' The text must match MM/dd/yyyy exactly under the invariant culture. For example,
                ' "2020-03-15" throws, and the catch turns it into -1. A date with no time part
                ' gives a whole ToOADate value, so CInt loses nothing.
                DAT_TDATE_DAT = CInt(Date.ParseExact(DAT_TDATE.Text, "MM/dd/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None).ToOADate)
            Catch ex As Exception
                DAT_TDATE_DAT = -1
            End Try
            ' PL_CODE leaves this block as 1 when the test pressure is known and 0 when it is
            ' marked unknown. This is the value every calculation routine receives.
            PL_CODE = 1
        Else
            PL_CODE = 0
        End If

        ' Same parsing rule as the test date. A checked unknown box leaves 0, which later triggers
        ' the Yes/No warning rather than an error.
        DAT_IDATE_DAT = 0
        If CK_UNK_ID.Checked = False Then
            Try
                DAT_IDATE_DAT = CInt(Date.ParseExact(DAT_IDATE.Text, "MM/dd/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None).ToOADate)
            Catch ex As Exception
                DAT_IDATE_DAT = -1
            End Try
        End If

        ' With the override box checked, the typed factor is passed in as a plain number with no
        ' unit scaling. Otherwise 0 is passed, and the routine supplies the factor that is
        ' displayed afterwards.
        If CK_OVERRIDE.Checked = True Then
            UNT_FACT_IOP = CVal(DAT_ADJF.Text)
        Else
            UNT_FACT_IOP = 0
        End If

        ' Checks run in a fixed order, and the first failure moves focus to the offending field
        ' and exits. Only the warnings that offer Yes let the run continue, and those answers do
        ' not change any entered value.
        If PR_CODE <> 0 Then
            If DP_VAL <= 0 Then
                MsgBox("Unacceptable Design Pressure Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                DAT_DP.Focus()
                Exit Sub
            End If
        End If
        ' The yield test pressure is checked only while its box is both visible and enabled and
        ' not marked unknown. Answering Yes sets OVERRIDE_VAL to 1 and continues with YTP_VAL at
        ' or below zero.
        If DAT_YTP.Visible = True And DAT_YTP.Enabled = True Then
            If YTP_VAL <= 0 And PP2_CODE <> 0 Then
                If MsgBox("Unacceptable Yield Test Pressure Value - Continue...", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Warning...") = vbYes Then
                    OVERRIDE_VAL = 1
                Else
                    DAT_YTP.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' A visible MSAOP field must hold a positive value. There is no continue option for this
        ' error.
        If DAT_MSAOP.Visible = True Then
            If PP1_MSAOP <= 0 Then
                MsgBox("Unacceptable Maximum Safe Appliance Pressure Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                DAT_MSAOP.Focus()
                Exit Sub
            End If
        End If

        ' A negative intended pressure is refused outright. Exactly zero only prompts, and
        ' answering Yes passes 0 on to the routine with OVERRIDE_VAL set.
        If MAOP_VAL < 0 Then
            MsgBox("Unacceptable Maximum Intended Operating Pressure Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
            DAT_MAXIOP.Focus()
            Exit Sub
        ElseIf MAOP_VAL = 0 Then
            If MsgBox("Unacceptable Maximum Intended Operating Pressure Value - Continue...", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Warning...") = vbYes Then
                OVERRIDE_VAL = 1
            Else
                DAT_MAXIOP.Focus()
                Exit Sub
            End If
        End If

        ' For METHOD 0, 3, 4 and 5 a zero test pressure is accepted when the unknown box is
        ' checked. Any other METHOD refuses it. For example, METHOD 2 with the unknown box checked
        ' stops here, because OP_VAL was forced to 0 above.
        If OP_VAL <= 0 Then
            Select Case METHOD
                Case 0, 3, 4, 5
                    If CK_UNK_TP.CheckState <> CheckState.Checked Then
                        MsgBox("Unacceptable Test Pressure Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        DAT_TP.Focus()
                        Exit Sub
                    End If
                Case Else
                    MsgBox("Unacceptable Test Pressure Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                    DAT_TP.Focus()
                    Exit Sub
            End Select
        End If

        ' Only a failed parse can make the test date negative. A test date marked unknown stays 0
        ' and passes this check.
        If DAT_TDATE_DAT < 0 Then
            MsgBox("Unacceptable Test Date Value - Date Must Be Entered In MM/DD/YYYY Format.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
            DAT_TDATE.Focus()
            Exit Sub
        End If
        ' 0 means the installation date is marked unknown, and the user may continue. -1 means it
        ' failed to parse. The test-date comparison runs only when the installation date parsed
        ' successfully.
        If DAT_IDATE_DAT = 0 Then
            If MsgBox("Installation Date Is Set As 'Unknown' - Continue...", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Warning...") <> vbYes Then
                DAT_IDATE.Focus()
                Exit Sub
            End If
        ElseIf DAT_IDATE_DAT < 0 Then
            MsgBox("Unacceptable Installation Date Value - Date Must Be Entered In MM/DD/YYYY Format.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
            DAT_IDATE.Focus()
            Exit Sub
        ElseIf DAT_TDATE_DAT > 0 And DAT_TDATE_DAT < DAT_IDATE_DAT Then
            If MsgBox("Test Date Is Prior To Installation Date - Continue...", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Warning...") <> vbYes Then
                DAT_TDATE.Focus()
                Exit Sub
            End If
        End If

        ' The error text takes its wording from the label beside the field through Get_Print_Lbl,
        ' so the message follows whatever LBL_MSP currently shows.
        If DAT_MSP.Visible = True Then
            If SPECIFIED_MIN_YIELD_STRENGTH <= 0 Then
                MsgBox("Unacceptable " & Get_Print_Lbl(LBL_MSP.Text) & " Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                DAT_MSP.Focus()
                Exit Sub
            End If
        End If
        ' A visible highest-operating-pressure box must hold a positive value before any routine
        ' runs.
        If DAT_HOP.Visible = True Then
            If HOP_VAL <= 0 Then
                MsgBox("Unacceptable Highest Actual Operating Pressure Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                DAT_HOP.Focus()
                Exit Sub
            End If
        End If

        ' UNT_FACT_IOP was filled from DAT_ADJF only when the override box is checked, so this
        ' rejects a zero, negative or unparsable typed factor.
        If CK_OVERRIDE.Checked = True Then
            If UNT_FACT_IOP <= 0 Then
                MsgBox("Unacceptable Adjustment Factor Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                DAT_ADJF.Focus()
                Exit Sub
            End If
        End If

        ' Each method calls its own routine with its own argument list. A negative return is a
        ' failure code whose meaning depends on the routine. The same number, such as -5, gives
        ' different messages under different methods.
        Select Case METHOD
            Case 0
                ' Every failure code from this routine exits, leaving the previous result, factor
                ' and basis text on the form. A return outside -1 to -6 falls through to the
                ' display.
                MAOP_CALC = Calc_MAOP_DOT_2011(METHOD, FAC_IDX, MTRL_IDX, I, OP_VAL, DP_VAL, YTP_VAL, DSN, MAOP_VAL, SPECIFIED_MIN_YIELD_STRENGTH, PP1_MSAOP, DAT_TDATE_DAT, DAT_IDATE_DAT, PR_CODE, PP2_CODE, PL_CODE, PP1_CODE, SF1_CODE, PP2_HOP, BY_CODE, UNT_FACT_IOP, BASIS)
                Select Case MAOP_CALC
                    Case Is = -1
                        MsgBox("Calculation Not Performed - Pipe Size Requires A Valid Design Pressure Or Yield Test Pressure Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -2
                        MsgBox("Calculation Not Performed - The Entered Installation Date Requires A Valid Test Pressure Value.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -3
                        MsgBox("Calculation Not Performed - Invalid Limitation Option Selected.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -4
                        MsgBox("Calculation Not Performed - Alternative MAOP Applies Only To Class 1, 2, Or 3 Locations.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -5
                        MsgBox("Calculation Not Performed - Invalid Adjustment Factor - Check Settings and Entered Values & Try Again.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -6
                        MsgBox("Calculation Not Performed - The Entered Installation Date Requires The US DOT 2020 Method.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                End Select
            Case 1
                MAOP_CALC = Calc_MAOP_B318(METHOD, FAC_IDX, MTRL_IDX, I, OP_VAL, DP_VAL, YTP_VAL, DSN, MAOP_VAL, SPECIFIED_MIN_YIELD_STRENGTH, PP1_MSAOP, DAT_TDATE_DAT, DAT_IDATE_DAT, PR_CODE, PP2_CODE, PL_CODE, PP1_CODE, SF1_CODE, BY_CODE, UNT_FACT_IOP, BASIS)
                ' Codes -1 and -2 do not exit. They clear the factor and set BASIS to the same
                ' negative number, so the display shows "N/A" with a failure clause. Codes -3 to
                ' -5 exit without touching the display.
                Select Case MAOP_CALC
                    Case Is = -1
                        MsgBox("Calculation Not Performed - Test Pressure Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        UNT_FACT_IOP = 0
                        ' These local assignments overwrite whatever the routine left in BASIS, so
                        ' the failure text at the basis mapping is chosen by the return code.
                        BASIS = -1
                    Case Is = -2
                        MsgBox("Calculation Not Performed - Design Pressure Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        UNT_FACT_IOP = 0
                        BASIS = -2
                    Case Is = -3
                        MsgBox("Calculation Not Performed - Invalid Limitation Option Selected.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -4
                        MsgBox("Calculation Not Performed - Invalid Class Location Selected.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -5
                        MsgBox("Calculation Not Performed - Invalid Adjustment Factor - Check Settings and Entered Values & Try Again.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                End Select
            Case 2
                ' This routine receives no yield test pressure, diameter, dates or the PR_CODE,
                ' PP2_CODE, PL_CODE and SF1_CODE flags. Its failure codes -1 to -7 all exit.
                MAOP_CALC = Calc_MOP_CSA(METHOD, FAC_IDX, MTRL_IDX, I, OP_VAL, DP_VAL, MAOP_VAL, SPECIFIED_MIN_YIELD_STRENGTH, PP1_MSAOP, PP2_HOP, BY_CODE, PP1_CODE, UNT_FACT_IOP, BASIS)
                Select Case MAOP_CALC
                    Case Is = -1
                        MsgBox("Calculation Not Performed - Test Pressure Must Be Less Than 1.4 MPa.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -2
                        MsgBox("Calculation Not Performed - Test Pressure Must Be Between 1.25 Times & 2 Times The Design Pressure.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -3
                        MsgBox("Calculation Not Performed - Test Pressure Must Be Between 350 kPa & 2 Times The Design Pressure.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -4
                        MsgBox("Calculation Not Performed - Test Pressure Must Be At Least 70 kPa.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -5
                        MsgBox("Calculation Not Performed - Test Pressure Must Be At Least 340 kPa.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -6
                        MsgBox("Calculation Not Performed - Test Pressure Must Be Between 700 kPa & The Design Pressure.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -7
                        MsgBox("Calculation Not Performed - Invalid Adjustment Factor - Check Settings and Entered Values & Try Again.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                End Select
            Case 3
                MAOP_CALC = Calc_MAOP_DOT_2020(METHOD, FAC_IDX, MTRL_IDX, I, OP_VAL, DP_VAL, YTP_VAL, DSN, MAOP_VAL, SPECIFIED_MIN_YIELD_STRENGTH, PP1_MSAOP, HOP_VAL, DAT_TDATE_DAT, DAT_IDATE_DAT, PR_CODE, PP2_CODE, PL_CODE, PP1_CODE, SF1_CODE, PP2_HOP, BY_CODE, INST_DATE_TYPE, UNT_FACT_IOP, BASIS)
                ' Here most failures do not exit. They zero the factor so it shows "N/A", and the
                ' display continues with the BASIS left by the routine. That is why METHOD 3 has
                ' negative cases in the basis mapping. Only -5 leaves the form untouched.
                Select Case MAOP_CALC
                    Case Is = -1, -3
                        MsgBox("Calculation Not Performed - Design Pressure Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        UNT_FACT_IOP = 0
                    Case Is = -2, -4, -8
                        MsgBox("Calculation Not Performed - Test Pressure Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        UNT_FACT_IOP = 0
                    Case Is = -5
                        MsgBox("Calculation Not Performed - Invalid Adjustment Factor - Check Settings and Entered Values & Try Again.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -7
                        MsgBox("Calculation Not Performed - Highest Actual Operating Pressure Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        ' The list item whose item data is 104 is checked, and the
                        ' highest-operating-pressure box is emptied and focused. This prompts the
                        ' user to supply the value the routine needed. Only the first matching
                        ' item is changed.
                        For id = 0 To CK_LST_OTHER.Items.Count - 1
                            If Get_List_ItemData_Idx(CK_LST_OTHER, id) = 104 Then
                                CK_LST_OTHER.SetItemChecked(id, True)
                                Exit For
                            End If
                        Next
                        With DAT_HOP
                            .Text = ""
                            .Focus()
                        End With
                        UNT_FACT_IOP = 0
                    Case Is = -9
                        MsgBox("Calculation Not Performed - Invalid Installation Or Test Dates.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        UNT_FACT_IOP = 0
                End Select
            Case 4
                MAOP_CALC = Calc_MAOP_DOT_620(METHOD, FAC_IDX, MTRL_IDX, I, OP_VAL, DP_VAL, YTP_VAL, DSN, MAOP_VAL, SPECIFIED_MIN_YIELD_STRENGTH, PP1_MSAOP, DAT_TDATE_DAT, DAT_IDATE_DAT, PR_CODE, PP2_CODE, PL_CODE, PP1_CODE, SF1_CODE, PP2_HOP, BY_CODE, INST_DATE_TYPE, UNT_FACT_IOP, BASIS)
                ' All failure codes of this routine exit, so METHOD 4 only ever reaches the
                ' display with a result other than -1, -2, -3 or -5. The basis mapping for it has
                ' positive cases only.
                Select Case MAOP_CALC
                    Case Is = -1
                        MsgBox("Calculation Not Performed - Design Pressure Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -2
                        MsgBox("Calculation Not Performed - Test Pressure Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -3
                        MsgBox("Calculation Not Performed - Invalid Installation Date Entered.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                    Case Is = -5
                        MsgBox("Calculation Not Performed - Invalid Adjustment Factor - Check Settings and Entered Values & Try Again.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                End Select
            Case 5
                MAOP_CALC = Calc_MAOP_DOT_624(METHOD, FAC_IDX, MTRL_IDX, I, OP_VAL, DP_VAL, YTP_VAL, DSN, MAOP_VAL, SPECIFIED_MIN_YIELD_STRENGTH, PP1_MSAOP, HOP_VAL, DAT_TDATE_DAT, DAT_IDATE_DAT, PR_CODE, PP2_CODE, PL_CODE, PP1_CODE, SF1_CODE, PP2_HOP, BY_CODE, INST_DATE_TYPE, UNT_FACT_IOP, BASIS)
                ' Apart from -7, these failures fall through to the display with the factor
                ' cleared. The BASIS set by the routine selects one of the negative METHOD 5
                ' texts.
                Select Case MAOP_CALC
                    Case Is = -2
                        MsgBox("Calculation Not Performed - Design Pressure Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        UNT_FACT_IOP = 0
                    Case Is = -3
                        MsgBox("Calculation Not Performed - Highest Actual Operating Pressure Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        For id = 0 To CK_LST_OTHER.Items.Count - 1
                            If Get_List_ItemData_Idx(CK_LST_OTHER, id) = 104 Then
                                CK_LST_OTHER.SetItemChecked(id, True)
                                Exit For
                            End If
                        Next
                        With DAT_HOP
                            .Text = ""
                            .Focus()
                        End With
                        UNT_FACT_IOP = 0
                    Case Is = -4
                        MsgBox("Calculation Not Performed - Invalid Installation Date Entered.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        UNT_FACT_IOP = 0
                    Case Is = -1, -5
                        MsgBox("Calculation Not Performed - Invalid Pressure Test.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        ' SelectedIndex only highlights the item with code 115, or 112 in the next
                        ' case, without checking it. Changing the checkbox remains up to the user.
                        For id = 0 To CK_LST_OTHER.Items.Count - 1
                            If Get_List_ItemData_Idx(CK_LST_OTHER, id) = 115 Then
                                CK_LST_OTHER.SelectedIndex = id
                                Exit For
                            End If
                        Next
                        UNT_FACT_IOP = 0
                    Case Is = -6
                        MsgBox("Calculation Not Performed - Traceable, Verifiable, & Complete Material Properties Records Required.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        For id = 0 To CK_LST_OTHER.Items.Count - 1
                            If Get_List_ItemData_Idx(CK_LST_OTHER, id) = 112 Then
                                CK_LST_OTHER.SelectedIndex = id
                                Exit For
                            End If
                        Next
                        UNT_FACT_IOP = 0
                    Case Is = -7
                        MsgBox("Calculation Not Performed - Invalid Adjustment Factor - Check Settings and Entered Values & Try Again.", MsgBoxStyle.Critical + vbOKOnly, "LantaNia Error...")
                        Exit Sub
                End Select
        End Select
        ' The colour is chosen from the intended operating pressure and the calculated value, so a
        ' failed or zero result also gets a colour before "N/A" is written.
        DAT_MAOP.ForeColor = Set_VB_Color(Set_Calc_Color(MAOP_VAL, MAOP_CALC, 0))
        ' A positive result is divided by the output unit factor. For example, a result of 100
        ' with a factor of 2 for the unit chosen in UNIT_LST_PUS6 shows as 50 in the DEC(10)
        ' format. Zero and failure codes show "N/A".
        If MAOP_CALC > 0 Then
            DAT_MAOP.Text = Format(MAOP_CALC / UNT_FACT_TR, DEC(10).FORMAT_STR)
        Else
            DAT_MAOP.Text = "N/A"
        End If
        ' A typed override factor is never overwritten. Otherwise the factor as it stands after
        ' the call is shown, and 0, including the values zeroed in the failure branches, becomes
        ' "N/A".
        If CK_OVERRIDE.Checked = False Then
            If UNT_FACT_IOP <> 0 Then
                DAT_ADJF.Text = Format(UNT_FACT_IOP, DEC(37).FORMAT_STR)
            Else
                DAT_ADJF.Text = "N/A"
            End If
        End If
        ' The design-pressure box is rewritten only when its back colour equals the value tested
        ' here. It then shows DP_VAL after the call, converted back with the input factor, or
        ' "N/A" when it is not positive.
        If DAT_DP.BackColor = Set_VB_Color(8454143) Then
            If DP_VAL > 0 Then
                DAT_DP.Text = Format(DP_VAL / UNT_FACT_DP, DEC(33).FORMAT_STR)
            Else
                DAT_DP.Text = "N/A"
            End If
        End If

        ' Clearing first means a BASIS value with no case under the current METHOD leaves the
        ' basis box empty. It does not keep the previous run's text.
        SCRATCH = ""

        ' BASIS numbers are only meaningful together with METHOD. For example, BASIS 4 means the
        ' historic operating pressure under METHOD 3, the design pressure under METHOD 0, and one
        ' of the 845.213(d) limitations under METHOD 1.
        Select Case METHOD
            Case 0
                Select Case BASIS
                    Case Is = -2
                        SCRATCH = "Based On The Design Pressure Limitations Of 192.121(b)(1) - The Code Is Silent On The Specified Conditions."
                    Case Is = -1
                        SCRATCH = "Based On The Test Pressure Without Reduction - The Code Is Silent On The Specified Conditions."
                    Case Is = 0
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(i)."
                    Case Is = 1
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 1."
                    Case Is = 2
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Note 1."
                    Case Is = 3
                        SCRATCH = "Based On The Historic Operating Pressure - 192.619(a)(3) & 192.619(c)."
                    Case Is = 4
                        SCRATCH = "Based On The Design Pressure - 192.619(a)(1)."
                    Case Is = 5
                        SCRATCH = "Based On The Design Pressure Limitiations Of Part 192.619(a)(1)(i)."
                    Case Is = 6
                        SCRATCH = "Based On The Design Pressure Limitiations Of Part 192.619(a)(1)(ii)."
                    Case Is = 7
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 192.619(d)."
                    Case Is = 8
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 192.621(a)(5)."
                    Case Is = 9
                        SCRATCH = "Based On The Limitations Of 192.621(a)(4)."
                    ' Two BASIS values share one text here. BASIS 12 has no case under METHOD 0,
                    ' so it gives an empty basis box.
                    Case Is = 10, 11
                        SCRATCH = "Based On The Subpart K, Uprating Established, Maximum Allowable Operating Pressure - 192.619(a)(3)."
                    Case Is = 13
                        SCRATCH = "Based On The Limitations Of 192.623(a)."
                    Case Is = 14
                        SCRATCH = "Based On The Alternative Test Factors Of 192.620(a)(2)(ii)."
                    Case Is = 15
                        SCRATCH = "Based On The Alternative Test Factors Of 192.620(a)(2)(ii) - Note 1."
                    Case Is = 16
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 2."
                    Case Is = 17
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 3."
                    Case Is = 18
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.624(c)(1)(i) - Method 1."
                    Case Is = 19
                        SCRATCH = "Based On The Highest Actual Operating Pressure Reduced By The Adjustment Factor - 192.624(c)(2) - Method 2."
                    Case Is = 20
                        SCRATCH = "Based On The Highest Actual Operating Pressure Reduced By The Adjustment Factor - 192.624(c)(5)(i) - Method 5."
                    Case Is = 21
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 3."
                    Case Is = 22
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 4."
                End Select
            ' The two negative cases match the values assigned locally after the -1 and -2 return
            ' codes of this method. Case 0 reports the test pressure used without reduction.
            Case 1
                Select Case BASIS
                    Case Is = -2
                        SCRATCH = "Failed - No Design Pressure As Required By 845.213(a)."
                    Case Is = -1
                        SCRATCH = "Failed - No Test Pressure As Required By 845.213(b)."
                    Case Is = 0
                        SCRATCH = "Based On The Test Pressure Without Reduction - The Code Is Silent On The Specified Conditions."
                    Case Is = 1
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 845.213(b)."
                    Case Is = 2
                        SCRATCH = "Based On The Design Pressure - 845.213(a)."
                    Case Is = 3
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 845.213(c)."
                    Case Is = 4
                        SCRATCH = "Based On The Limitations Of 845.213(d) and 845.223(b)."
                    Case Is = 5
                        SCRATCH = "Based On The Limitations Of 845.213(d) and 845.223(e)."
                    Case Is = 6
                        SCRATCH = "Based On The Limitations Of 845.223(b)."
                    Case Is = 7
                        SCRATCH = "Based On The Limitations Of 845.223(e)."
                    Case Is = 8
                        SCRATCH = "Based On The Limitations Of 845.223(c)."
                    Case Is = 9
                        SCRATCH = "Based On The Design Pressure - 845.223(a)."
                    Case Is = 10
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 845.223(f)."
                    Case Is = 11
                        SCRATCH = "Based On The Limitations Of 845.223(d)."
                    Case Is = 12
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 845.214(b)(1)."
                    Case Is = 13
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 845.214(a)(1)."
                    Case Is = 14
                        SCRATCH = "Based On The Limitations Of 845.233(a)."
                    Case Is = 15
                        SCRATCH = "Based On The Limitations Of 845.233(b)."
                    Case Is = 16
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - User Specified."
                End Select
            ' Case 0 is listed after case 7, but Select Case order has no effect here because each
            ' case is a distinct value. BASIS 19 has no text under this method.
            Case 2
                Select Case BASIS
                    Case Is = 1
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor From Table 8.1 - 8.7.6.1."
                    Case Is = 2
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 8.7.6.2."
                    Case Is = 3
                        SCRATCH = "Based On The Design Pressure - 8.7.6.1."
                    Case Is = 4
                        SCRATCH = "Based On The Design Pressure - 8.7.6.2."
                    Case Is = 5
                        SCRATCH = "Based On The Limitations Of Clauses 8.8.3.1 And 8.8.6."
                    Case Is = 6
                        SCRATCH = "Based On The Limitations Of Clauses 8.8.3.2 And 8.8.6."
                    Case Is = 7
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 12.8.2."
                    Case Is = 0
                        SCRATCH = "Based On 80% Of The Test Pressure - 13.3.8.4."
                    Case Is = 8
                        SCRATCH = "Based On The Limitations Of Clause 12.4.9(a)."
                    Case Is = 9
                        SCRATCH = "Based On The Limitations Of Clause 12.4.9(b)."
                    Case Is = 10
                        SCRATCH = "Based On The Limitations Of Clause 12.4.10.1(a)."
                    Case Is = 11
                        SCRATCH = "Based On The Limitations Of Clause 12.4.10.1(b)."
                    Case Is = 12
                        SCRATCH = "Based On The Limitations Of Clause 12.4.10.1(c)."
                    Case Is = 13
                        SCRATCH = "Based On The Limitations Of Clause 12.4.10.2."
                    Case Is = 14
                        SCRATCH = "Based On The Limitations Of Clause 12.4.9(e)."
                    Case Is = 15
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 12.8.4.5."
                    Case Is = 16
                        SCRATCH = "Based On The Test Pressure Reduced By 80% - 13.3.8.4."
                    Case Is = 17
                        SCRATCH = "Based On The Limitations Of Clause 12.8.3.1."
                    Case Is = 18
                        SCRATCH = "Based On The Design Pressure - 12.4.9(f)."
                    Case Is = 20
                        SCRATCH = "Based On The Limitations Of Clause 12.4.9(d)."
                    Case Is = 21
                        SCRATCH = "Based On The Operator Established Maximum Operating Pressure."
                    Case Is = 22
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - User Specified."
                End Select
            ' The negative cases come from the routine's own BASIS on the non-exiting failure
            ' paths. Case 0 reports that no MAOP could be found. It is not a success basis as it
            ' is under METHOD 1.
            Case 3
                Select Case BASIS
                    Case Is = -5
                        SCRATCH = "Unable To Calculate MAOP - No Test Pressure As Required By 192.14(a)(4)."
                    Case Is = -4
                        SCRATCH = "Unable To Calculate MAOP - No Design Pressure As Required By 192.621(a)(1)."
                    Case Is = -3
                        SCRATCH = "Unable To Calculate MAOP - Does Not Meet The Requirements Of 192.619(a)(3)."
                    Case Is = -2
                        SCRATCH = "Unable To Calculate MAOP - No Test Pressure As Required By 192.619(a)(2)."
                    Case Is = -1
                        SCRATCH = "Unable To Calculate MAOP - No Design Pressure As Required By 192.619(a)(1)."
                    Case Is = 0
                        SCRATCH = "Unable To Calculate MAOP - The Code Is Silent On The Specified Conditions."
                    Case Is = 1
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(i)."
                    Case Is = 2
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 1."
                    Case Is = 3
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Note 1."
                    Case Is = 4
                        SCRATCH = "Based On The Historic Operating Pressure - 192.619(a)(3) & 192.619(c)."
                    Case Is = 5
                        SCRATCH = "Based On The Design Pressure - 192.619(a)(1)."
                    Case Is = 6
                        SCRATCH = "Based On The Design Pressure Limitiations Of Part 192.619(a)(1)(i)."
                    Case Is = 7
                        SCRATCH = "Based On The Design Pressure Limitiations Of Part 192.619(a)(1)(ii)."
                    Case Is = 8
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 192.619(a)(4)."
                    Case Is = 9
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 192.621(a)(5)."
                    Case Is = 10
                        SCRATCH = "Based On The Limitations Of 192.621(a)(4)."
                    Case Is = 11
                        SCRATCH = "Based On The Subpart K, Uprating Established, Maximum Allowable Operating Pressure - 192.619(a)(3)."
                    Case Is = 12
                        SCRATCH = "Based On The Limitations Of 192.621(a)(2)."
                    Case Is = 13
                        SCRATCH = "Based On The Limitations Of 192.623(a)."
                    Case Is = 14
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 2."
                    Case Is = 15
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 3."
                    Case Is = 16
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 4."
                    Case Is = 17
                        SCRATCH = "Based On The Limitations Of 192.621(a)(3)."
                    Case Is = 18
                        SCRATCH = "Based On The Design Pressure - 192.621(a)(1)."
                    Case Is = 19
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - User Specified."
                End Select
            ' Only two outcomes are described for this method. Any other BASIS leaves the box
            ' empty.
            Case 4
                Select Case BASIS
                    Case Is = 1
                        SCRATCH = "Based On The Design Pressure - 192.620(a)(2)(i)."
                    Case Is = 2
                        SCRATCH = "Based On The Test Pressure Reduced By The Alternative Test Factor - 192.620(a)(2)(ii)."
                End Select
            ' BASIS 3 and 4 have no text here, while 5 names Method 5 of 192.624(c). Values 6 to 9
            ' describe the non-reduced routes.
            Case 5
                Select Case BASIS
                    Case Is = -6
                        SCRATCH = "Unable To Calculate MAOP - Material Records Not Traceable, Verifiable, And Complete As Required By 192.624(c)(1)(ii)."
                    Case Is = -5
                        SCRATCH = "Unable To Calculate MAOP - Pressure Test Not Performed As Required By 192.624(c)(1)(i)."
                    Case Is = -4
                        SCRATCH = "Unable To Calculate MAOP - Entered Installation Date Does Not Support The Reduced MAOP Methods 192.624(c)(2) Or (5)."
                    Case Is = -3
                        SCRATCH = "Unable To Calculate MAOP - No Highest Actual Operating Pressure As Required By 192.624(c)(2) Or (5)."
                    Case Is = -2
                        SCRATCH = "Unable To Calculate MAOP - No Design Pressure As Required By 192.619(a)(1)."
                    Case Is = -1
                        SCRATCH = "Unable To Calculate MAOP - Does Not Meet The Requirements Of 192.624(c)(1)."
                    Case Is = 0
                        SCRATCH = "Unable To Calculate MAOP From The Specified Conditions."
                    Case Is = 1
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.624(c)(1) - Method 1."
                    Case Is = 2
                        SCRATCH = "Based On The Highest Actual Operating Pressure Reduced By The Adjustment Factor - 192.624(c)(2) - Method 2."
                    Case Is = 5
                        SCRATCH = "Based On The Highest Actual Operating Pressure Reduced By The Adjustment Factor - 192.624(c)(5) - Method 5."
                    Case Is = 6
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 192.619(a)(4)."
                    Case Is = 7
                        SCRATCH = "Based On The Design Pressure - 192.619(a)(1)."
                    Case Is = 8
                        SCRATCH = "Based On The Design Pressure Limitiations Of Part 192.619(a)(1)(i)."
                    Case Is = 9
                        SCRATCH = "Based On The Design Pressure Limitiations Of Part 192.619(a)(1)(ii)."
                End Select
        End Select

        ' Reached only when no branch exited early. Only then is the basis text committed and the
        ' form's completion marker and button caption set. The & in the caption marks the
        ' following letter as the button's keyboard access key.
        DAT_BASIS.Text = SCRATCH
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"
    End Sub
#End Region

End Class
