Partial Friend Class CalcMAOP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every input from the form, converts each pressure into one common unit, gathers option
    ''' flags from the checked list and validates them. It then passes everything to the calculation
    ''' routine for the chosen method and shows the result, the adjustment factor and the code
    ''' basis. Every rejected input ends the method with focus on the offending control. The display
    ''' and CALC_DONE therefore change only when all checks pass and the calculation returns no
    ''' error code.
    ''' </summary>
    Private Sub Calculate_REV1()
        Dim DIAM As Single, WT As Single
        Dim PIPE_ID As Single, ROUGH As Single
        Dim MAOP As Single
        Dim MSAOP As Single
        Dim OD_STR As String
        Dim OFF_LIST As Short, IOP_LIM_OPT As Short
        Dim STEG_LOC_CLAS As Short, TF As Short
        ' SPEC1 starts at 1, the value kept when no checked option changes it. Options can set it
        ' to 0, -1 or 2 to 5. The check before the calculation requires a positive entered
        ' MAOP/MOP whenever SPEC1 ends at 0 or below.
        Dim SPEC1 As Short = 1
        ' ATF and ADJF are never assigned in this method. They are passed into the calculation
        ' call and read afterwards to choose the basis text and the adjustment factor display.
        Dim ATF As Short
        Dim TC As Short, ATIPP As Short
        Dim ADJF As Single
        ' OVERRIDE_VAL is a form-level flag reset on every run, so a warning accepted on an
        ' earlier run does not carry over. It becomes 1 only when the user answers Yes to one of
        ' the warnings below.
        OVERRIDE_VAL = 0
        Dim DP_CK As Short, YTP_CK As Short
        Dim TP_CK As Short
        ' Resetting these here means any flag not set by a checked item reaches the calculation as
        ' 0. MSAOP also stays 0 when its field is hidden.
        TC = 0 : ATIPP = 0 : TF = 0 : MSAOP = 0
'       Calculation Code
        Dim OLIST_ENTRY As Short, INST_METHOD As Short
'       Retrive Selected Method:
        INST_METHOD = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        ' These are the item data of the selected entries, not their list positions. INST_METHOD
        ' selects both the set of option codes read below and the calculation routine (0, 1 or 2).
        STEG_LOC_CLAS = FNCT_LIST.Get_List_Itemdata(LST_FAC)
        OFF_LIST = FNCT_LIST.Get_List_Itemdata(LST_MTRL)
        IOP_LIM_OPT = FNCT_LIST.Get_List_Itemdata(LST_CLASS)
'       Set Units Factors:
        Dim OD_UTS_FACT As Single
        Dim USP_UTS_FACT As Single
        Dim DP_UTS_FACT As Single
        Dim YTP_UTS_FACT As Single
        Dim MAXIOP_UTS_FACT As Single
        Dim TP_UTS_FACT As Single
        ' Each value is multiplied by the factor for its own unit list, so all pressures reach the
        ' checks and the calculation in one common unit and can be compared directly.
        OD_UTS_FACT = Calc_Fact("DUS", CStr(UNIT_LST_DUS.Text))
'	    Calculate Allowable Operating Pressure:
'       Retrieve OD:
        OD_STR = DAT_LST_OD.Text
        ' The diameter is parsed from the text and scaled here only when Find_D reports no match.
        ' Otherwise the value left in DIAM after that call is used. WT, PIPE_ID and ROUGH are not
        ' read again in this method.
        If (Not Find_D(OD_STR, DIAM, WT, PIPE_ID, ROUGH)) Then
'           Unlisted Pipe Pipe Size OD:
            DIAM = CVal(OD_STR) * OD_UTS_FACT
        End If
'	   Retrive Design Pressure:
        Dim DP As Single
        DP_UTS_FACT = Calc_Fact("PUS", CStr(UNIT_LST_PUS1.Text))
        DP = CVal(DAT_DP.Text) * DP_UTS_FACT
        ' Each _CK flag is 1 when its value is known and 0 when its 'Unknown' box is checked. The
        ' number is still parsed from the text either way, so the checks and the calculation rely
        ' on the flag, not the number.
        If (CK_UNK_DP.CheckState = CheckState.Checked) Then
            DP_CK = 0
        Else
            DP_CK = 1
        End If
'       Retrive Yield Test Pressure:
        Dim YTP As Single
        YTP_UTS_FACT = Calc_Fact("PUS", CStr(UNIT_LST_PUS2.Text))
        YTP = CVal(DAT_YTP.Text) * YTP_UTS_FACT
        If (CK_UNK_YTP.CheckState = CheckState.Checked) Then
            YTP_CK = 0
        Else
            YTP_CK = 1
        End If
        ' The safe appliance pressure is read only while its field is shown. When the field is
        ' hidden, MSAOP keeps its initial 0 and also skips its check further down.
        If DAT_MSAOP.Visible Then
            YTP_UTS_FACT = Calc_Fact("PUS", CStr(UNIT_LST_PUS3.Text))
            MSAOP = CVal(DAT_MSAOP.Text) * YTP_UTS_FACT
        End If
        Dim MAXIOP As Single
        MAXIOP_UTS_FACT = Calc_Fact("PUS", CStr(UNIT_LST_PUS5.Text))
        MAXIOP = CVal(DAT_MAXIOP.Text) * MAXIOP_UTS_FACT
'	   Retrieve Test Pressure:
        Dim TP As Single
        TP_UTS_FACT = Calc_Fact("PUS", CStr(UNIT_LST_PUS4.Text))
        TP = CVal(DAT_TP.Text) * TP_UTS_FACT
        If (CK_UNK_TP.CheckState = CheckState.Checked) Then
            TP_CK = 0
        Else
            TP_CK = 1
        End If
        Dim USP_PT As Single
        USP_UTS_FACT = Calc_Fact("PUS", UNIT_LST_PUS6.Text)
        ' The entered MAOP/MOP is the provisional result. Its unit factor, USP_UTS_FACT, also
        ' converts the calculated MAOP back for display, so the result appears in the units chosen
        ' for this entry.
        USP_PT = CVal(DAT_MSP.Text) * USP_UTS_FACT
'       Retrieve Entered MAOP/MOP:
        MAOP = USP_PT
        Dim CCYY As Integer, CCYY2 As Integer
'       Retrieve Test Date:
        CCYY = 0
        ' The test date is read only when the test pressure is known. ToOADate gives a day count
        ' that is rounded into an Integer. Under On Error Resume Next, text that does not convert
        ' skips the assignment and leaves CCYY at 0. Dates before the OLE Automation base give a
        ' negative count, which is rejected below.
        If (TP_CK <> 0) Then
            On Error Resume Next
            CCYY = CDate(FNCT_APP.MakeStr(CStr(DAT_TDATE.Text))).ToOADate
            On Error GoTo 0
        End If
'       Retrieve Installation Date:
        CCYY2 = 0
        ' The installation date follows the same rule. A value of 0, from either the 'Unknown' box
        ' or a failed conversion, triggers the 'Unknown' warning below.
        If (Not CK_UNK_ID.Checked) Then
            On Error Resume Next
            CCYY2 = CDate(FNCT_APP.MakeStr(CStr(DAT_IDATE.Text))).ToOADate
            On Error GoTo 0
        End If
'	   Complete Variable Set From Options:
        Select Case (INST_METHOD)
            ' For the federal method each checked item sets one flag according to its item data.
            ' Items are walked in list order and later ones overwrite earlier ones. For example,
            ' if items 101 and 102 are both checked and 102 comes later in the list, SPEC1 ends at
            ' 0 rather than 2. TC and ATIPP can only be switched on here, never back off.
            Case 0
                For OLIST_ENTRY = 0 To CK_LST_OTHER.Items.Count - 1
                    Select Case (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, OLIST_ENTRY))
                        Case 101
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = 2
                            End If
                        Case 102
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = 0
                            End If
                        Case 105
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = 3
                            End If
                        Case 106
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TF = 3
                            End If
                        Case 107
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TF = 4
                            End If
                        Case 108
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TF = 5
                            End If
                        Case 111
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = 4
                            End If
                        Case 112
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = 5
                            End If
                        Case 201
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TF = 6
                            End If
                        Case 202
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TF = 7
                            End If
                        Case 203
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TF = 8
                            End If
                        Case 204
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TF = 9
                            End If
                        Case 301
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TC = 1
                            End If
                        Case 302
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                ATIPP = 1
                            End If
                        Case 303
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = -1
                            End If
                    End Select
                Next OLIST_ENTRY
            ' The ASME method uses its own item data codes, which overlap the federal ones in
            ' number but set different flags. For example, 101 sets TC to 2 here instead of SPEC1.
            ' TF is never set for this method and stays 0.
            Case 1
                For OLIST_ENTRY = 0 To CK_LST_OTHER.Items.Count - 1
                    Select Case (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, OLIST_ENTRY))
                        Case 100
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TC = 1
                            End If
                        Case 101
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TC = 2
                            End If
                        Case 103
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                ATIPP = 1
                            End If
                        Case 102
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = 0
                            End If
                        Case 104
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = -1
                            End If
                        Case 105
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = 2
                            End If
                    End Select
                Next OLIST_ENTRY
            ' For the Canadian method TF takes the item data value itself, 402 or 408 to 411,
            ' instead of a small code. Again the last checked item in list order wins.
            Case 2
                For OLIST_ENTRY = 0 To CK_LST_OTHER.Items.Count - 1
                    Select Case (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, OLIST_ENTRY))
                        Case 402
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TF = 402
                            End If
                        Case 400
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = 0
                            End If
                        Case 406
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                SPEC1 = -1
                            End If
                        Case 403
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TC = 1
                            End If
                        Case 405
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TC = 2
                            End If
                        Case 408, 409, 410, 411
                            If CK_LST_OTHER.GetItemChecked(OLIST_ENTRY) Then
                                TF = FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, OLIST_ENTRY)
                            End If
                    End Select
                Next OLIST_ENTRY
        End Select
'	   Error Checking Used Values:
        If DP_CK <> 0 Then
'           Design Pressure Is Known:
            If (DP <= 0) Then
                ' The validation steps run in this order and stop at the first failure. Errors
                ' always exit. Warnings exit unless the user answers Yes, which sets OVERRIDE_VAL
                ' to 1 and lets checking continue.
                MsgBox("Unacceptable Design Pressure Value.", vbCritical Or vbOKOnly, "LantaNia Error...")
                DAT_DP.Focus() : Exit Sub
            End If
        Else
'           Design Pressure Is Unknown:
            If (OFF_LIST = 1) Then
                ' An unknown design pressure is warned about only when the material list item data
                ' is 1. For any other selection it passes without a prompt.
                If (MsgBox("The Design Pressure Value Is Set As 'Unknown' - Continue...", vbQuestion Or vbYesNo, "LantaNia Warning...") <> vbYes) Then
                    DAT_DP.Focus() : Exit Sub
                Else
                    OVERRIDE_VAL = 1
                End If
            End If
        End If
        ' The yield test pressure is checked only when its field is both visible and enabled and
        ' the value is marked known. A zero or negative known value can be accepted by answering
        ' Yes.
        If DAT_YTP.Visible And DAT_YTP.Enabled Then
            If (YTP <= 0 And YTP_CK <> 0) Then
                If (MsgBox("Unacceptable Yield Test Pressure Value - Continue...", vbQuestion Or vbYesNo, "LantaNia Warning...") <> vbYes) Then
                    DAT_YTP.Focus() : Exit Sub
                Else
                    OVERRIDE_VAL = 1
                End If
            End If
        End If
        If DAT_MSAOP.Visible Then
            If (MSAOP <= 0) Then
                MsgBox("Unacceptable Maximum Safe Appliance Pressure Value.", vbCritical Or vbOKOnly, "LantaNia Error...")
                DAT_MSAOP.Focus() : Exit Sub
            End If
        End If
        ' A negative maximum operating pressure is always rejected, while exactly 0 is only a
        ' warning that can be overridden.
        If (MAXIOP < 0) Then
            MsgBox("Unacceptable Maximum Operating Pressure Value.", vbCritical Or vbOKOnly, "LantaNia Error...")
            DAT_MAXIOP.Focus() : Exit Sub
        ElseIf (MAXIOP = 0) Then
            If MsgBox("Unacceptable Maximum Operating Pressure Value - Continue...", vbQuestion Or vbYesNo, "LantaNia Warning...") <> vbYes Then
                DAT_MAXIOP.Focus() : Exit Sub
            Else
                OVERRIDE_VAL = 1
            End If
        End If
        ' A test pressure of 0 or below is rejected for every method, even when marked unknown.
        ' For the federal method, the state of the 'Unknown' box decides which message wording
        ' appears.
        If (TP <= 0) Then
            If (INST_METHOD = 0) Then
                If CK_UNK_TP.CheckState <> CheckState.Checked Then
                    MsgBox("Unacceptable Test Pressure Value.", vbCritical Or vbOKOnly, "LantaNia Error...")
                    DAT_TP.Focus() : Exit Sub
                Else
                    MsgBox("Unacceptable Highest Actual Operating Pressure Value.", vbCritical Or vbOKOnly, "LantaNia Error...")
                    DAT_TP.Focus() : Exit Sub
                End If
            Else
                MsgBox("Unacceptable Test Pressure Value.", vbCritical Or vbOKOnly, "LantaNia Error...")
                DAT_TP.Focus() : Exit Sub
            End If
        End If
        ' Only a negative day count is an error here. The following prompt depends on TP_CK rather
        ' than on CCYY, so it appears whenever the test pressure is marked unknown, whatever the
        ' date text holds.
        If (CCYY < 0) Then
            MsgBox("Unacceptable Test Date Value.", vbCritical Or vbOKOnly, "LantaNia Error...")
            DAT_TDATE.Focus() : Exit Sub
        Else
            If TP_CK = 0 Then
                If (MsgBox("Test Date Is Set As 'Unknown' - Continue...", vbQuestion Or vbYesNo, "LantaNia Warning...") <> vbYes) Then
                    DAT_TDATE.Focus() : Exit Sub
                End If
            End If
        End If
        ' An installation date of 0 covers both the checked 'Unknown' box and text that failed to
        ' convert, and either way it needs the user's consent to go on.
        If CCYY2 = 0 Then
            If (MsgBox("Installation Date Is Set As 'Unknown' - Continue...", vbQuestion Or vbYesNo, "LantaNia Warning...") <> vbYes) Then
                DAT_IDATE.Focus() : Exit Sub
            End If
        End If
        If CCYY2 < 0 Then
            MsgBox("Unacceptable Installation Date Value.", vbCritical Or vbOKOnly, "LantaNia Error...")
            DAT_IDATE.Focus() : Exit Sub
        End If
        ' When options leave SPEC1 at 0 or -1, the entered MAOP/MOP must be positive. With the
        ' default 1, or values 2 to 5, an entry of 0 passes this check.
        If SPEC1 <= 0 And USP_PT <= 0 Then
            MsgBox("Unacceptable Entered MAOP/MOP Value.", vbCritical Or vbOKOnly, "LantaNia Error...")
            DAT_MSP.Focus() : Exit Sub
        End If
        ' Each routine returns the MAOP in the common internal unit, or a negative code from -1 to
        ' -5. The same code means different things per method, so each branch has its own
        ' messages. ADJF and ATF are read after the call to drive the factor and basis display.
        Select Case (INST_METHOD)
            Case 0
                ' The federal routine is the only one that receives TF together with the dates,
                ' the yield test pressure and the diameter.
                MAOP = Calc_MAOP_DOT_2011(INST_METHOD, STEG_LOC_CLAS, OFF_LIST, IOP_LIM_OPT, TP, DP, YTP, DIAM, MAXIOP, USP_PT, MSAOP, CCYY, CCYY2, DP_CK, YTP_CK, TP_CK, TC, ATIPP, TF, SPEC1, ADJF, ATF)
                Select Case (MAOP)
                    Case -1
                        MsgBox("Calculation Not Performed - Pipe Size Requires A Valid Design Pressure Or Yield Test Pressure Value.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -2
                        MsgBox("Calculation Not Performed - The Entered Installation Date Requires A Valid Test Pressure Value.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -3
                        MsgBox("Calculation Not Performed - Invalid Limitation Option Selected.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -4
                        MsgBox("Calculation Not Performed - Invalid Class Location Selected.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -5
                        MsgBox("Calculation Not Performed - Invalid Adjustment Factor - Check Settings and Values & Try Again.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                End Select
            Case 1
                ' Takes the same arguments as the federal call except TF, which the ASME routine
                ' is not given.
                MAOP = Calc_MAOP_B318(INST_METHOD, STEG_LOC_CLAS, OFF_LIST, IOP_LIM_OPT, TP, DP, YTP, DIAM, MAXIOP, USP_PT, MSAOP, CCYY, CCYY2, DP_CK, YTP_CK, TP_CK, TC, ATIPP, SPEC1, ADJF, ATF)
                Select Case (MAOP)
                    Case -1
                        MsgBox("Calculation Not Performed - Pipe Size Requires A Valid Design Pressure Or Yield Test Pressure Value.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -2
                        MsgBox("Calculation Not Performed - Requires A Valid Test Pressure Value.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -3
                        MsgBox("Calculation Not Performed - Invalid Limitation Option Selected.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -4
                        MsgBox("Calculation Not Performed - Invalid Class Location Selected.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -5
                        MsgBox("Calculation Not Performed - Invalid Adjustment Factor - Check Settings and Values & Try Again.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                End Select
            Case 2
                ' The Canadian routine receives no diameter, yield test pressure, dates or known
                ' flags. Its return codes, as the messages below show, are test pressure limits.
                MAOP = Calc_MOP_CSA(INST_METHOD, STEG_LOC_CLAS, OFF_LIST, IOP_LIM_OPT, TP, DP, MAXIOP, USP_PT, MSAOP, TF, SPEC1, TC, ADJF, ATF)
                ' Select Case on the Single result matches only exact values. A zero or positive
                ' result, or any negative value other than -1 to -5, falls through to the display.
                Select Case (MAOP)
                    Case -1
                        MsgBox("Calculation Not Performed - Test Pressure Must Be Less Than 1.4 MPa.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -2
                        MsgBox("Calculation Not Performed - Test Pressure Must Be At Least 125% Of The Design Pressure.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -3
                        MsgBox("Calculation Not Performed - Test Pressure Must Be Between 350 kPa & 2 Times The Design Pressure.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -4
                        MsgBox("Calculation Not Performed - Test Pressure Must Be At Least 70 kPa.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                    Case -5
                        MsgBox("Calculation Not Performed - Test Pressure Must Be At Least 340 kPa.", vbOKOnly Or vbCritical, "LantaNia Error...") : Exit Sub
                End Select
        End Select
'	   Set Display Values:
        DAT_MAOP.ForeColor = System.Drawing.ColorTranslator.FromOle(FNCT_CALC.Set_Calc_Color(MAXIOP, MAOP, 0))
        ' Dividing by USP_UTS_FACT reverses the input conversion. With a factor of 2, an internal
        ' result of 200 is shown as 100 in the units chosen for the entered MAOP/MOP.
        DAT_MAOP.Text = Format(MAOP / USP_UTS_FACT, FNCT_DEC.DEC(10).FORMAT_STR)
'       Set Adjustment Factor:
        If (ADJF <> 0) Then
            ' An ADJF of 0 is shown as N/A, so only a non-zero factor left by the calculation is
            ' displayed.
            DAT_ADJF.Text = Format(ADJF, FNCT_DEC.DEC(37).FORMAT_STR)
        Else
            DAT_ADJF.Text = "N/A"
        End If
        ' The design pressure box is rewritten in its own units unless it carries the highlight
        ' colour. A DP of 0 is shown as N/A.
        If DAT_DP.BackColor = FNCT_COLOR.Set_VB_Color(8454143) Then
'           Highlighted Unknown, Leave as 'Unknown' on exit:
        ElseIf (DP <> 0) Then
            DAT_DP.Text = Format(DP / DP_UTS_FACT, FNCT_DEC.DEC(33).FORMAT_STR)
        Else
            DAT_DP.Text = "N/A"
        End If
        ' SCRATCH is cleared first, so an ATF value with no matching case for the method leaves
        ' the basis text empty instead of showing an earlier run's text. For example, -1 under the
        ' Canadian method has no case.
        SCRATCH = ""
        ' Each method numbers its ATF cases independently, so the same ATF value leads to a
        ' different clause under each method.
        Select Case (INST_METHOD)
            Case 0
                Select Case (ATF)
                    Case -2
                        SCRATCH = "Based On The Design Pressure Limitations Of 192.121(b)(1) - The Code Is Silent On The Specified Conditions."
                    Case -1
                        SCRATCH = "Based On The Test Pressure Without Reduction - The Code Is Silent On The Specified Conditions."
                    Case 0
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(i)."
                    Case 1
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 1."
                    Case 2
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Note 1."
                    Case 3
                        SCRATCH = "Based On The Historic Operating Pressure - 192.619(a)(3) & 192.619(c)."
                    Case 4
                        SCRATCH = "Based On The Design Pressure - 192.619(a)(1)."
                    Case 5
                        SCRATCH = "Based On The Design Pressure Limitiations Of Part 192.619(a)(1)(i)."
                    Case 6
                        SCRATCH = "Based On The Design Pressure Limitiations Of Part 192.619(a)(1)(ii)."
                    Case 7
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 192.619(d)."
                    Case 8
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 192.621(a)(5)."
                    Case 9
                        SCRATCH = "Based On The Limitations Of 192.621(a)(4)."
                    Case 10
                        SCRATCH = "Based On The Subpart K, Uprating Established, Maximum Allowable Operating Pressure - 192.619(a)(3)."
                    Case 13
                        SCRATCH = "Based On The Limitations Of 192.623(a)."
                    Case 14
                        SCRATCH = "Based On The Alternative Test Factors Of 192.620(a)(2)(ii)."
                    Case 15
                        SCRATCH = "Based On The Alternative Test Factors Of 192.620(a)(2)(ii) - Note 1."
                    Case 16
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 2."
                    Case 17
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 192.619(a)(2)(ii) - Factor Column 3."
                End Select
            Case 1
                Select Case (ATF)
                    Case -2
                        SCRATCH = "Based On The Design Pressure Limitations Of 842.32(a) - The Code Is Silent On The Specified Conditions."
                    Case -1
                        SCRATCH = "Based On The Test Pressure Without Reduction - The Code Is Silent On The Specified Conditions"
                    Case 0
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 845.213(b)."
                    Case 1
                        SCRATCH = "Based On The Design Pressure - 845.213(a)."
                    Case 2
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 845.213(c)."
                    Case 3
                        SCRATCH = "Based On The Limitations Of 845.213(d) and 845.223(b)."
                    Case 4
                        SCRATCH = "Based On The Limitations Of 845.213(d) and 845.223(e)."
                    Case 5
                        SCRATCH = "Based On The Limitations Of 845.223(b)."
                    Case 6
                        SCRATCH = "Based On The Limitations Of 845.223(e)."
                    Case 7
                        SCRATCH = "Based On The Limitations Of 845.223(c)."
                    Case 8
                        SCRATCH = "Based On The Design Pressure - 845.223(a)."
                    Case 9
                        SCRATCH = "Based On The Operator Determined Maximum Safe Operating Pressure - 845.223(f)."
                    Case 10
                        SCRATCH = "Based On The Limitations Of 845.223(d)."
                    Case 11
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 845.214(b)(1)."
                    Case 12
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 845.214(a)(1)."
                    Case 13
                        SCRATCH = "Based On The Limitations Of 845.233(a)."
                    Case 14
                        SCRATCH = "Based On The Limitations Of 845.233(b)."
                End Select
            Case 2
                Select Case (ATF)
                    Case 0
                        SCRATCH = "Based On 80% Of The Test Pressure  13.3.8.4."
                    Case 1
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 8.7.6.1."
                    Case 2
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 8.7.6.2."
                    Case 3
                        SCRATCH = "Based On The Limitations Of Clauses 8.8.3.1 And 8.8.6."
                    Case 4
                        SCRATCH = "Based On The Limitations Of Clauses 8.8.3.2 And 8.8.6."
                    Case 5
                        SCRATCH = "Based On The Operator Established Maximum Operating Pressure - 8.8.6."
                    Case 6
                        SCRATCH = "Based On The Limitations Of Clause 12.4.9(a)."
                    Case 7
                        SCRATCH = "Based On The Limitations Of Clause 12.4.9(c)."
                    Case 8
                        SCRATCH = "Based On The Limitations Of Clause 12.4.9(e)."
                    Case 9
                        SCRATCH = "Based On The Limitations Of Clause 12.4.9(f)."
                    Case 10
                        SCRATCH = "Based On The Limitations Of Clause 12.4.10.1(a)."
                    Case 11
                        SCRATCH = "Based On The Limitations Of Clause 12.4.10.1(b)."
                    Case 12
                        SCRATCH = "Based On The Limitations Of Clause 12.4.10.1(c)."
                    Case 13
                        SCRATCH = "Based On The Limitations Of Clause 12.4.10.2."
                    Case 14
                        SCRATCH = "Based On The Limitations Of Clause 12.8.2.1."
                    Case 15
                        SCRATCH = "Based On The Test Pressure Reduced By The Adjustment Factor - 12.8.3.5."
                    Case 16
                        SCRATCH = "Based On The Design Pressure - 12.4.2.2"
                    Case 17
                        SCRATCH = "Based On The Design Pressure - 13.3.2.2"
                    Case 18
                        SCRATCH = "Based On The Design Pressure - 4.3.5"
                    Case 19
                        SCRATCH = "Based On The Operator Established Maximum Operating Pressure."
                End Select
        End Select
        ' The basis text is written only after a successful calculation, because every failure
        ' path exits before this point.
        DAT_BASIS.Text = SCRATCH
        ' This line is reached only when no check or error code exited early, so CALC_DONE marks a
        ' completed run. The & in the caption makes L the button's access key.
        CALC_DONE = 1 : CMD_CALC.Text = "Ca&lculate"
    End Sub
End Class
