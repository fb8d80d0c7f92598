Partial Class CalcMAOP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the limiting-conditions checklist for the rule set selected in LST_FAC. A nonzero
    ''' CLEAR_OK empties the list first. Otherwise existing items stay, and each block adds its item
    ''' only when that item data is not already present, so repeated calls never duplicate entries.
    ''' Item 400 is ensured for every rule set.
    ''' </summary>
    Public Sub Set_CSA_Other(ByRef CLEAR_OK As Short) ''7-13-2020
        Dim i As Short
        Dim ii As Short
        With CK_LST_OTHER
            If CLEAR_OK Then .Items.Clear()

            ' The item data of the selected rule-set entry picks the branch. Any value other than
            ' 0 or 1 adds nothing here, and only item 400 is ensured below.
            Select Case FNCT_LIST.Get_List_Itemdata(LST_FAC)
                '   Need to Code Rule Description Change with Material
                Case 0 '2011/2012 CSA
                    ' Under rule set 0, item 402 exists only for steel. It is inserted at the top
                    ' when missing and removed otherwise, so switching material back and forth
                    ' keeps at most one copy.
                    If MTRL_IDX = 2 Then
                        i = 0
                        ' i becomes 1 when item data 402 is already listed, and the scan stops at
                        ' the first match.
                        For ii = 0 To .Items.Count - 1
                            Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                                Case 402
                                    i = 1
                                    Exit For
                            End Select
                        Next
                        If i = 0 Then
                            .Items.Insert(0, New FNCT_LIST.LISTITEM("Compressor, Pressure-Regulating, Or Measuring Station", 402))
                        End If
                    Else
                        For ii = 0 To .Items.Count - 1
                            Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                                Case 402
                                    ' RemoveAt shifts later items down and shrinks Count, so the
                                    ' immediate Exit For keeps ii from running past the new end;
                                    ' only the first 402 found is removed.
                                    .Items.RemoveAt(ii)
                                    Exit For
                            End Select
                        Next
                    End If
                ' Each block in this case repeats the same find-then-append pattern for one item
                ' data value (403, 405 through 411). Missing items are appended in that order
                ' after whatever is already listed. Item 402 is left as it is.
                Case 1 'DOT 2003
                    i = 0
                    For ii = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                            Case 403
                                i = 1
                                Exit For
                        End Select
                    Next
                    If i = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Service Lines Not Equipped With Series Regulators Per 12.4.9(a)", 403))
                    End If
                    '======================
                    i = 0
                    For ii = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                            Case 405
                                i = 1
                                Exit For
                        End Select
                    Next
                    If i = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Service Regulators Not Meeting 12.4.11.1(a) And Not Equipped With Overpressure Protection Per 12.4.11.3", 405))
                    End If
                    i = 0
                    For ii = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                            Case 406
                                i = 1
                                Exit For
                        End Select
                    Next
                    If i = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Limited By Failure Pressure Of Pipe Joint", 406))
                    End If
                    i = 0
                    For ii = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                            Case 407
                                i = 1
                                Exit For
                        End Select
                    Next
                    If i = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Connected Low-Pressure Gas Burning Equipment", 407))
                    End If
                    i = 0
                    For ii = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                            Case 408
                                i = 1
                                Exit For
                        End Select
                    Next
                    If i = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Within Customer Building - Industrial Building, Or Boiler Or Mechanical Room On Roof Of Commercial Building", 408))
                    End If
                    i = 0
                    For ii = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                            Case 409
                                i = 1
                                Exit For
                        End Select
                    Next
                    If i = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Within Customer Building - Commercial Building, Or Common Area Of Multi-Family Residential Building", 409))
                    End If
                    i = 0
                    For ii = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                            Case 410
                                i = 1
                                Exit For
                        End Select
                    Next
                    If i = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Within Customer Building - Individual Residential Unit", 410))
                    End If
                    i = 0
                    For ii = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                            Case 411
                                i = 1
                                Exit For
                        End Select
                    Next
                    If i = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Within Customer Building - Between Piping Entrance And Inside Regulator Per 12.4.10.2", 411))
                    End If
            End Select

            ' When item 400 is missing it is appended after every other item, so on a freshly
            ' cleared list it ends up last.
            i = 0
            For ii = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                    Case 400
                        i = 1
                        Exit For
                End Select
            Next
            If i = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Operator Established Maximum Operating Pressure", 400))
            End If
        End With
    End Sub
    ''' <summary>
    ''' Applies only the steel-dependent 402 toggle of rule set 0, without clearing or touching
    ''' other items. It returns at once unless the selected rule-set item data is 0, and it reads
    ''' the MTRL_IDX field, so update that field first.
    ''' </summary>
    Public Sub Set_CSA_OtherSteel()
        Dim i As Short, ii As Short
        If FNCT_LIST.Get_List_Itemdata(LST_FAC) <> 0 Then Exit Sub
        With CK_LST_OTHER
            If MTRL_IDX = 2 Then
                i = 0
                For ii = 0 To .Items.Count - 1
                    Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                        Case 402
                            i = 1
                            Exit For
                    End Select
                Next
                If i = 0 Then
                    .Items.Insert(0, New FNCT_LIST.LISTITEM("Compressor, Pressure-Regulating, Or Measuring Station", 402))
                End If
            Else
                For ii = 0 To .Items.Count - 1
                    Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                        Case 402
                            .Items.RemoveAt(ii)
                            Exit For
                    End Select
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Ensures only that item 400 is present; it reads neither the rule set nor the material and
    ''' never removes anything.
    ''' </summary>
    Public Sub Set_CSA_OtherBase()
        Dim i, ii As Short
        With CK_LST_OTHER
            i = 0
            For ii = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ii)
                    Case 400
                        i = 1
                        Exit For
                End Select
            Next
            If i = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Operator Established Maximum Operating Pressure", 400))
            End If
        End With
    End Sub
    Private Sub DAT_MSP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HOP.KeyPress, DAT_DP.KeyPress, DAT_ADJF.KeyPress, DAT_IDATE.KeyPress, DAT_MSP.KeyPress
        ' Enter in any of these five input boxes runs CK_Calc, but only when the helper's returned
        ' key equals Keys.Enter.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_IDATE_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_IDATE.DoubleClick, DAT_TDATE.DoubleClick
        ' Double-clicking the install or test date box fills it with today's date in
        ' month/day/year order under invariant culture, so the text does not vary with regional
        ' settings.
        sender.text = Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Sub
    ''' <summary>
    ''' Fills the material list with Polyethylene (item data 1) and Steel (item data 2), each added
    ''' only if missing. These values match the MTRL_IDX plastic and steel cases in
    ''' Calc_MAOP_DOT_2011. This method never adds a code 3 entry.
    ''' </summary>
    Public Sub Set_CSA_Material(ByRef CLEAR_OK As Short)
        Dim ii, jj, kk As Short
        With LST_MTRL
            If CLEAR_OK Then .Items.Clear()
            '=========================
            ii = 0
            ' jj is the item data searched for and then added, and it is reused for each block; ii
            ' flags a match.
            jj = 1
            For kk = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(LST_MTRL, kk)
                    Case jj
                        ii = 1
                        Exit For
                End Select
            Next
            If ii = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Polyethylene", jj))
            End If
            '=========================
            ii = 0
            jj = 2
            For kk = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(LST_MTRL, kk)
                    Case jj
                        ii = 1
                        Exit For
                End Select
            Next
            If ii = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Steel", jj))
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns the allowable pressure in the same units as TP and MAOP, or a negative code on
    ''' rejection. The codes are -1 (steel, no design pressure or yield data, OD over 12.75), -2 (no
    ''' test pressure, install serial after the option cutoff), -3 (joint limit on a non-cast-iron
    ''' material), -4 (TP_OK 4, class 4), -5 (zero factor with a test pressure) and -6 (steel
    ''' install on or after the last cutoff). A base value is built first, then capped in a fixed
    ''' order. Each cap only lowers the value and sets X_FACT to 0 and a BASIS code. X_FACT, BASIS,
    ''' DESIGN_P and DP_OK are written back to the caller.
    ''' </summary>
    Private Function Calc_MAOP_DOT_2011(ByRef METHOD_IDX As Short,
                                        ByRef FAC_IDX As Short,
                                        ByRef MTRL_IDX As Short,
                                        ByRef CLASS_IDX As Short,
                                        ByRef TP As Single,
                                        ByRef DESIGN_P As Single,
                                        ByRef YTP As Single,
                                        ByRef OD As Single,
                                        ByRef MOP As Single,
                                        ByRef MAOP As Single,
                                        ByRef MSAOP As Single,
                                        ByRef TEST_DATE As Integer,
                                        ByRef IS_DATE As Integer,
                                        ByRef DP_OK As Short,
                                        ByRef YTP_OK As Short,
                                        ByRef TP_OK As Short,
                                        ByRef REG_OK As Short,
                                        ByRef JOINT_OK As Short,
                                        ByRef OPT_IDX As Short,
                                        ByRef MAOP_OK As Short,
                                        ByRef X_FACT As Single,
                                        ByRef BASIS As Short) As Single
        Dim MAOP_TEST As Single
        Dim STEEL_DP_BASIS As Short 'STEEL=2

        Dim XX_CHKVAL_0 As Integer
        Dim XX_LST_TDATE As Date
        Dim XX_LST_IDATE As Date

        ' Nothing on a Single or Short is 0, so X_FACT stays 0 when no material or class case
        ' matches. A later test-pressure path then returns -5.
        Calc_MAOP_DOT_2011 = Nothing

        X_FACT = Nothing
        MAOP_TEST = Nothing
        STEEL_DP_BASIS = Nothing

        BASIS = -1
        ' TEST_DATE and IS_DATE are OLE Automation day serials. A zero serial still converts to a
        ' real early date, which is why some checks below test IS_DATE > 0 first.
        XX_LST_TDATE = Date.FromOADate(TEST_DATE)
        XX_LST_IDATE = Date.FromOADate(IS_DATE)

        Select Case MTRL_IDX
            Case 1 'PLASTIC
                X_FACT = 1.5
                BASIS = 0
            Case 2 'STEEL

                ' For steel below 100 MOP, the factor is 1.0 and BASIS stays -1; the date, class,
                ' TP_OK and option rules that follow are skipped entirely.
                If MOP < 100 Then
                    If TP > 100 Then
                        MAOP_TEST = 100
                    Else
                        MAOP_TEST = TP
                    End If
                    X_FACT = 1.0
                Else
                    ' The factor is chosen by install period, then by class 1-4. Classes 3 and 4
                    ' rise from 1.4 to 1.5 in the middle period. An IS_DATE of 0 fails the first
                    ' test and lands in the middle period. A class outside 1-4 leaves X_FACT at 0.
                    If IS_DATE > 0 And #11/12/1970# > XX_LST_IDATE Then
                        BASIS = 1
                        Select Case CLASS_IDX
                            Case 1
                                X_FACT = 1.1
                            Case 2
                                X_FACT = 1.25
                            Case 3
                                X_FACT = 1.4
                            Case 4
                                X_FACT = 1.4
                        End Select
                    ElseIf #7/1/2020# > XX_LST_IDATE Then ' NOV-2019 PROPOSED
                        BASIS = 16
                        Select Case CLASS_IDX
                            Case 1
                                X_FACT = 1.1
                            Case 2
                                X_FACT = 1.25
                            Case 3
                                X_FACT = 1.5
                            Case 4
                                X_FACT = 1.5
                        End Select
                    Else '2020 RULE CHANGE 388.i     DOT
                        Return (-6)
                    End If

                    ' TP_OK codes 3 and 4 override the period factor. With code 4, class 2 uses
                    ' 1.25 (BASIS 15) only for a nonzero install serial before its cutoff, and 1.5
                    ' (BASIS 14) otherwise. Both codes are nonzero, so TP is later divided by this
                    ' factor. For example, TP 150 with code 3 and class 2 gives 150 / 1.25 = 120.
                    Select Case TP_OK
                        Case 3
                            BASIS = 17
                            Select Case CLASS_IDX
                                Case 1
                                    X_FACT = 1.25
                                Case 2
                                    X_FACT = 1.25
                                Case 3
                                    X_FACT = 1.5
                                Case 4
                                    X_FACT = 1.5
                            End Select
                        Case 4
                            BASIS = 14
                            Select Case CLASS_IDX
                                Case 1
                                    X_FACT = 1.25
                                Case 2
                                    If IS_DATE > 0 And XX_LST_IDATE < #12/22/2008# Then
                                        X_FACT = 1.25
                                        BASIS = 15
                                    Else
                                        X_FACT = 1.5
                                    End If
                                Case 3
                                    X_FACT = 1.5
                                Case 4
                                    X_FACT = 0
                                    Return (-4)
                            End Select
                    End Select

                    ' For installs after this cutoff, OPT_IDX 3, 4 or 5 overrides every factor
                    ' chosen above, including the TP_OK ones, and sets BASIS 2.
                    If #8/1/1977# < XX_LST_IDATE Then
                        Select Case OPT_IDX
                            Case 3
                                X_FACT = 1.25
                                BASIS = 2
                            Case 4, 5
                                X_FACT = 1.5
                                BASIS = 2
                        End Select
                    End If
                End If
            Case 3
                X_FACT = 1.0 'NO BASIS for 1.0
                BASIS = -1
        End Select

        ' When no design pressure is supplied, steel derives one and sets DP_OK to 1 through
        ' ByRef. With yield data it is 0.8 × YTP / X_FACT; for example, YTP 300 with factor 1.5
        ' gives 160. Without yield data, OD up to 12.75 gets 200, and larger OD returns -1.
        ' Plastic and cast iron keep DP_OK at 0, so the design-pressure cap below is skipped for
        ' them.
        If DP_OK = 0 Then 'OPERATOR DOES NOT SUPPLY DESIGN PRESSURE
            Select Case MTRL_IDX
                Case 2 'STEEL
                    DESIGN_P = 0
                    If YTP_OK Then
                        DESIGN_P = (YTP * 0.8) / X_FACT
                        STEEL_DP_BASIS = 1
                        DP_OK = 1
                    Else
                        If OD <= 12.75 Then
                            DESIGN_P = 200
                            STEEL_DP_BASIS = 2
                            DP_OK = 1
                        Else
                            Return (-1)
                        End If
                    End If
                Case 1 'PLASTIC
                    DESIGN_P = 0
                    BASIS = -1
                Case 3 'CAST IRON
                    DESIGN_P = 0
                    BASIS = -1
            End Select
        End If

        ' With a test pressure, the base is TP / X_FACT; for example, TP 150 with factor 1.5 gives
        ' 100. Steel below 100 MOP keeps the TP capped at 100 set above.
        If TP_OK Then
            If X_FACT <> 0 Then
                If MTRL_IDX <> 2 Or MOP >= 100 Then MAOP_TEST = TP / X_FACT
            Else
                Return -5
            End If
        Else 'TEST PRESSURE NOT AVAILABLE
            ' Without a test pressure, the install-date cutoff depends on OPT_IDX. Options 6 and 7
            ' skip the check, so their cutoff is never used. Otherwise a nonzero install serial
            ' later than the cutoff returns -2, and a zero serial bypasses the check.
            Select Case OPT_IDX

                Case 6
                    XX_CHKVAL_0 = #3/15/2006#.ToOADate
                Case 7
                    XX_CHKVAL_0 = #3/15/2006#.ToOADate
                Case 8
                    XX_CHKVAL_0 = #7/1/1976#.ToOADate
                Case Else
                    XX_CHKVAL_0 = #7/1/1970#.ToOADate
            End Select

            Select Case OPT_IDX
                Case 6, 7
                Case Else
                    If (IS_DATE <> 0) Then
                        If IS_DATE > XX_CHKVAL_0 Then
                            Return -2
                        End If
                    End If
            End Select

            ' The base is the raw TP with BASIS 3, unless MAOP_OK is 2. In that case the supplied
            ' MAOP becomes the base with BASIS 10.
            If MAOP_OK <> 2 Then
                MAOP_TEST = TP
                BASIS = 3
                X_FACT = 0
            Else
                MAOP_TEST = MAOP
                BASIS = 10
                X_FACT = 0
            End If
        End If

        ' These are facility caps. A service regulator (FAC_IDX 2) with REG_OK 1 is held to 60
        ' with BASIS 5. A meter set (FAC_IDX 3) is held to MSAOP with BASIS 13. Other facilities
        ' pass through unchanged.
        Select Case FAC_IDX
            Case 2 'SERVICE REGULATOR
                Select Case REG_OK
                    Case 1
                        If MAOP_TEST > 60 Then
                            MAOP_TEST = 60
                            BASIS = 5
                            X_FACT = 0
                        End If
                    Case 0
                        'DO NOTHING
                End Select
            Case 3 'METER SET ASSEMBLY
                If MAOP_TEST > MSAOP Then
                    MAOP_TEST = MSAOP
                    BASIS = 13
                    X_FACT = 0
                End If
        End Select

        ' JOINT_OK caps cast iron at 25 with BASIS 7. The same flag on any other material is
        ' rejected with -3 before the later caps run.
        Select Case MTRL_IDX
            Case 3 'CAST IRON
                If JOINT_OK Then
                    If MAOP_TEST > 25 Then
                        MAOP_TEST = 25
                        BASIS = 7
                        X_FACT = 0
                    End If
                End If
            Case Else
                If JOINT_OK Then
                    Return (-3)
                End If
        End Select

        ' MAOP_OK selects how the supplied MAOP caps the value. With 0 the basis depends on the
        ' facility: 7 for FAC_IDX 0 or 3, 8 for 2, and unchanged for others. With -1 it is 9, and
        ' with 2 it is 10. Other values apply no cap. For example, a value of 120 with MAOP 100
        ' and MAOP_OK -1 becomes 100 with BASIS 9.
        Select Case MAOP_OK
            Case 0
                If MAOP_TEST > MAOP Then
                    MAOP_TEST = MAOP
                    X_FACT = 0
                    Select Case FAC_IDX
                        Case 0, 3
                            BASIS = 7
                        Case 2
                            BASIS = 8
                    End Select
                End If
            Case -1
                If MAOP_TEST > MAOP Then
                    MAOP_TEST = MAOP
                    BASIS = 9
                    X_FACT = 0
                End If
            Case 2
                If MAOP_TEST > MAOP Then
                    MAOP_TEST = MAOP
                    BASIS = 10
                    X_FACT = 0
                End If
        End Select

        'DETERMINE MAOP FOR STEEL AND PLASTIC
        'ABOVE Adjusting  '10-19-2013
        If DP_OK Then
            ' This cap applies to a design pressure that was either supplied or derived above.
            ' STEEL_DP_BASIS stays 0 for a supplied value (BASIS 4), is 1 when derived from yield
            ' (BASIS 5), and is 2 for the fixed 200 (BASIS 6).
            If MAOP_TEST > DESIGN_P Then
                MAOP_TEST = DESIGN_P
                X_FACT = 0
                Select Case STEEL_DP_BASIS
                    Case 0
                        BASIS = 4
                    Case 1
                        BASIS = 5
                    Case 2
                        BASIS = 6
                End Select
            End If
        Else

            ' Without any design pressure, only plastic is held to 100 with BASIS -2; cast iron
            ' gets no further cap.
            If MTRL_IDX = 1 Then 'PLASTIC
                If MAOP_TEST > 100 Then
                    MAOP_TEST = 100
                    X_FACT = 0
                    BASIS = -2
                End If
            End If
        End If

        ' Because every cap uses a strict greater-than, a value that already equals a limit keeps
        ' its earlier BASIS. The returned BASIS therefore names the last cap that actually lowered
        ' the result.
        Calc_MAOP_DOT_2011 = MAOP_TEST
    End Function

End Class
