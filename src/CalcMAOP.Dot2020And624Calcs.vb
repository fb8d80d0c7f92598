Option Strict Off
Option Explicit On

Partial Friend Class CalcMAOP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first character decides the code: "A" gives 1, "C" gives 2, and "U", any other
    ''' character or an empty string gives 3. The match is case-sensitive, so a lowercase "a"
    ''' also gives 3.
    ''' </summary>
    Public Function Map_MAOP_Method(ByVal METHOD As String) As Short

        Select Case Strings.Left(METHOD, 1)

            Case "A"
                Return 1
            Case "C"
                Return 2
            Case "U"
                Return 3
            Case Else
                Return 3

        End Select

    End Function

    ''' <summary>
    ''' The current text of LST_CLASS is saved before Clear and passed to FNCT_LIST.Set_List
    ''' afterwards, so the same class label stays selected after the items are replaced.
    ''' </summary>
    Public Sub Setup_DOT_Class()

        Dim LST_VAL As String
        Dim ITM_IDX As Short

        With CK_LST_OTHER
            For ITM_IDX = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case 113
                End Select
            Next ITM_IDX
        End With

        With LST_CLASS
            LST_VAL = .Text
            .Items.Clear()
            ' Item data here runs from 0 to 3, while Setup_DOT_619_20 and Setup_DOT_624_20 use
            ' 1 to 4. The CLASS_IDX cases in the calc functions test 1 to 4.
            .Items.Add(New FNCT_LIST.LISTITEM("Class 1", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 2", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 3", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 4", 3))
            FNCT_LIST.Set_List(LST_CLASS, LST_VAL)
        End With

    End Sub

    ''' <summary>
    ''' Prepares the form for Calc_MAOP_DOT_2020. It relabels the result labels, hides the MSAOP
    ''' input and rebuilds the facility, material, class and condition lists. It then replays
    ''' the handlers so the dependent controls match the current check states.
    ''' </summary>
    Public Sub Setup_DOT_619_20()

        Dim LST_VAL As String

        LBL_MSP.Text = "Maximum Safe Pressure:"
        LBL_MAOP.Text = "Maximum Allowable Operating Pressure:"
        LBL_MSAOP.Visible = False
        DAT_MSAOP.Visible = False
        UNIT_LST_PUS3.Visible = False

        ' Calc_MAOP_DOT_2020 tests these item data values at FAC_CHECK. Facility 2 is capped
        ' at design pressure and, when REG_OK is set, at 60. Facility 3 is capped at MSAOP.
        ' Facility 0 gets neither cap.
        With LST_FAC
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Distribution System - High Pressure", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Distribution System - Low Pressure", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Non-Distribution Pipeline", 0))
        End With
        FAC_IDX = FNCT_LIST.Get_List_Itemdata(LST_FAC)
        Call Set_DOT_Material(1)
        Call FNCT_LIST.Set_List_Itemdata(LST_MTRL, MTRL_IDX)

        With LST_CLASS
            ' The label is saved before Clear so that FNCT_LIST.Set_List can select the same
            ' class again after the rebuild.
            LST_VAL = .Text
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Class 1", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 2", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 3", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 4", 4))
            FNCT_LIST.Set_List(LST_CLASS, LST_VAL)
        End With

        Call Set_DOT_OtherBase(1)
        Call Set_DOT_OtherSteel()

        CK_UNK_DP.Visible = True
        CK_UNK_TP.Visible = True

        ' The handlers are called directly with built arguments, so the controls that depend
        ' on them refresh without waiting for a user event.
        Call CK_UNK_DP_CheckStateChanged(CK_UNK_DP, New System.EventArgs())
        Call CK_UNK_TP_CheckStateChanged(CK_UNK_TP, New System.EventArgs())
        ' These arguments report item 0 changing from its current state to Unchecked.
        ' GetItemCheckState(0) throws on an empty list (the first method picked in a new window),
        ' which has nothing to refresh.
        If CK_LST_OTHER.Items.Count > 0 Then Call CK_LST_OTHER_ItemCheck(CK_LST_OTHER, New System.Windows.Forms.ItemCheckEventArgs(0, System.Windows.Forms.CheckState.Unchecked, CK_LST_OTHER.GetItemCheckState(0)))

    End Sub

    ''' <summary>
    ''' Returns a pressure limit, or a negative code from -1 to -9 when required data is missing
    ''' or the user rejects the minimum factor. It works in stages: checked conditions set flags
    ''' and factors, the material case gives a value from test or design pressure, the test-type
    ''' and TOC_DATE checks adjust it, and the facility and MAOP caps lower it. ByRef arguments
    ''' return more: BASIS names the rule that set the result, ADJ_FACT gives the factor
    ''' applied, and DESIGN_P, DP_OK and TP_OK may be filled in.
    ''' </summary>
    Private Function Calc_MAOP_DOT_2020(ByRef METHOD_IDX As Short, ByRef FAC_IDX As Short, ByRef MTRL_IDX As Short, ByRef CLASS_IDX As Short, ByRef TP As Single, ByRef DESIGN_P As Single, ByRef YTP As Single, ByRef OD As Single, ByRef MOP As Single, ByRef MAOP As Single, ByRef MSAOP As Single, ByRef HOP As Single, ByRef TEST_DATE As Integer, ByRef IS_DATE As Integer, ByRef DP_OK As Short, ByRef YTP_OK As Short, ByRef TP_OK As Short, ByRef REG_OK As Short, ByRef JOINT_OK As Short, ByRef OPT_IDX As Short, ByRef MAOP_OK As Short, ByRef CLASS_OK As Short, ByRef ADJ_FACT As Single, ByRef BASIS As Short) As Single

        Dim ITM_IDX As Short
        Dim TOC_DATE As Date
        Dim IN_SERVICE_DATE As Date
        Dim TEST_DT As Date
        Dim TP_TEST_TYPE As Short
        Dim TEMP_P_VAL As Single
        Dim TEMP_DP As Short
        Dim TEMP_TP As Short

        ' These outputs and working values are reset so nothing from an earlier call carries
        ' over. BASIS and YTP_OK are ByRef, so the caller's variables are cleared as well.
        Calc_MAOP_DOT_2020 = 0
        BASIS = 0
        TEMP_P_VAL = 0
        TEMP_DP = 0
        YTP_OK = 0
        TEMP_TP = 0
        TP_TEST_TYPE = 0

        ' These are OLE Automation serial dates. A zero input turns into the base date, which
        ' is earlier than every cutoff below, so the IS_DATE > 0 guards keep a missing
        ' in-service date apart from a real one.
        TEST_DT = Date.FromOADate(TEST_DATE)
        IN_SERVICE_DATE = Date.FromOADate(IS_DATE)

        With CK_LST_OTHER
            ' Each checked condition sets flags or factors according to its item data.
            ' CheckedIndices runs in ascending order, so when two checked items set TEMP_P_VAL
            ' or BASIS, the later item's value is kept.
            For Each ITM_IDX In .CheckedIndices
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case 101
                        ' Marks yield data as usable and selects test type 1. Test type 1 only
                        ' caps the result at MAOP, and only when MAOP_OK is positive.
                        YTP_OK = 1
                        TP_TEST_TYPE = 1
                    Case 103
                        ' With a known test pressure this selects test type 2. Without one, a
                        ' nonzero HOP on a segment in service before the cutoff counts as the
                        ' test: it also selects type 2 and sets the ByRef TP_OK. Otherwise it
                        ' selects type 3.
                        YTP_OK = 1
                        If TP_OK Then
                            TP_TEST_TYPE = 2
                        Else
                            If HOP Then
                                If IS_DATE > 0 And Date.Compare(IN_SERVICE_DATE, #9/12/1970#) < 0 Then
                                    TP_TEST_TYPE = 2
                                    TP_OK = 1
                                Else
                                    TP_TEST_TYPE = 3
                                End If
                            Else
                                TP_TEST_TYPE = 3
                            End If
                        End If
                    Case 102
                        MAOP_OK = 0
                    Case 105
                        ' This item needs a known test pressure. Without one the function
                        ' returns -8 at once, before any cap runs and before ADJ_FACT is
                        ' written back.
                        If TP_OK Then
                            BASIS = 16
                            YTP_OK = 1
                            Select Case CLASS_IDX
                                Case 1
                                    TEMP_P_VAL = 1.25
                                Case 2
                                    TEMP_P_VAL = 1.25
                                Case 3
                                    TEMP_P_VAL = 1.5
                                Case 4
                                    TEMP_P_VAL = 1.5
                            End Select
                        Else
                            BASIS = -5
                            Calc_MAOP_DOT_2020 = -8
                            Exit Function
                        End If
                    Case 106
                        ' The factor applies only when the in-service date is after the
                        ' cutoff. Material 1 with DP_OK and TP_OK replaces it with 1.5, and
                        ' material 3 resets it to 0, so it only lasts on the material 2 path.
                        If Date.Compare(IN_SERVICE_DATE, #7/31/1977#) > 0 Then
                            TEMP_P_VAL = 1.25
                            BASIS = 3
                        End If
                    Case 107 To 108
                        If Date.Compare(IN_SERVICE_DATE, #7/31/1977#) > 0 Then
                            TEMP_P_VAL = 1.5
                            BASIS = 3
                        End If
                    Case 201
                        TEMP_TP = 1
                    Case 202
                        TEMP_TP = 2
                    Case 203
                        TEMP_TP = 3
                    ' REG_OK and JOINT_OK are ByRef and are only ever set to 1 here, never
                    ' cleared first, so a value of 1 passed in by the caller stays in effect.
                    Case 301
                        REG_OK = 1
                    Case 302
                        JOINT_OK = 1
                    ' Item 104 has no effect in this calculation.
                    Case 104
                    Case 303
                        ' MAOP_OK of -1 leads to the final MAOP cap with BASIS 10. Item 102
                        ' sets MAOP_OK to 0, which gives BASIS 8 or 9 depending on the
                        ' facility.
                        MAOP_OK = -1
                End Select
            Next ITM_IDX
        End With

        Select Case TEMP_TP

            Case 1
                TOC_DATE = #3/15/2006#

            Case 2
                TOC_DATE = #3/15/2006#

            Case 3
                TOC_DATE = #7/1/1976#

            Case Else
                TOC_DATE = #7/1/1970#

        End Select

        ' Material 1 needs an entered design pressure. Material 2 can derive one from yield
        ' data. Material 3 uses design pressure directly and jumps past the test-type and
        ' TOC_DATE checks.
        Select Case MTRL_IDX

            Case 1
                ' Example: TP 1500 with factor 1.5 gives 1000. With DESIGN_P 900, the cap
                ' below returns 900 with BASIS 5.
                If DP_OK Then
                    TEMP_DP = 5

                    If TP_OK Then
                        TEMP_P_VAL = 1.5
                        min_fact = TEMP_P_VAL
                        BASIS = 1

                        ' A user factor at or above the minimum replaces it. A lower factor
                        ' brings up a prompt: Yes keeps the minimum and unchecks CK_OVERRIDE,
                        ' while No returns -5. Example: with a minimum of 1.5, ADJ_FACT 1.6 is
                        ' used as the divisor, but ADJ_FACT 1.4 prompts.
                        If ADJ_FACT > 0 Then
                            If ADJ_FACT < TEMP_P_VAL Then
                                If MsgBox("The Minimum Adjustment Factor Allowed By The Selected Calculation Method Is " & TEMP_P_VAL & " - Use Minimum Allowed Factor.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Message...") = MsgBoxResult.Yes Then
                                    CK_OVERRIDE.CheckState = System.Windows.Forms.CheckState.Unchecked
                                Else
                                    Calc_MAOP_DOT_2020 = -5
                                    Exit Function
                                End If
                            Else
                                TEMP_P_VAL = ADJ_FACT
                            End If
                        End If
                        Calc_MAOP_DOT_2020 = TP / TEMP_P_VAL
                    Else
                        Calc_MAOP_DOT_2020 = -2
                        BASIS = -2
                    End If

                    ' The negative code from the branch above is below any positive DESIGN_P,
                    ' so this cap does not change it.
                    If Calc_MAOP_DOT_2020 > DESIGN_P Then
                        Calc_MAOP_DOT_2020 = DESIGN_P
                        BASIS = TEMP_DP
                    End If
                Else
                    Calc_MAOP_DOT_2020 = -1
                    TEMP_DP = -1
                    BASIS = TEMP_DP
                End If

            Case 2
                If TP_OK Then

                    ' When MOP is below 100, a given ADJ_FACT is applied with no minimum
                    ' check. Without one, a recorded MAOP under 100 is used as it is, and
                    ' BASIS depends on MAOP_OK and the facility.
                    If MOP < 100 Then
                        If ADJ_FACT > 0 Then
                            TEMP_P_VAL = ADJ_FACT
                            Calc_MAOP_DOT_2020 = TP / TEMP_P_VAL
                        Else
                            Calc_MAOP_DOT_2020 = 0
                            BASIS = 0
                            TEMP_P_VAL = 0.0#
                            Select Case MAOP_OK
                                Case -1
                                    If MAOP < 100 Then
                                        Calc_MAOP_DOT_2020 = MAOP
                                        BASIS = 10
                                    End If
                                Case 0
                                    If MAOP < 100 Then
                                        Calc_MAOP_DOT_2020 = MAOP
                                        Select Case FAC_IDX
                                            Case 2
                                                BASIS = 9
                                            Case Else
                                                BASIS = 8
                                        End Select
                                    End If
                            End Select
                        End If
                    Else
                        ' TEMP_P_VAL is still 0 here unless a checked condition from 105 to
                        ' 108 set it, so those factors take priority over the date and class
                        ' table.
                        If TEMP_P_VAL = 0 Then
                            ' The factor depends on class and in-service era. The oldest era
                            ' uses 1.1, 1.25, 1.4 and 1.4 for classes 1 to 4 (BASIS 2). The
                            ' middle era uses 1.1, 1.25, 1.5 and 1.5 (BASIS 14). The newest
                            ' era, or an unknown date, uses 1.25, 1.25, 1.5 and 1.5 (BASIS
                            ' 15). Example: class 3 in the middle era with TP 1200 gives 1200
                            ' / 1.5 = 800.
                            If IS_DATE > 0 Then
                                If Date.Compare(IN_SERVICE_DATE, #11/12/1970#) < 0 Then
                                    BASIS = 2
                                    Select Case CLASS_IDX
                                        Case 1
                                            TEMP_P_VAL = 1.1
                                        Case 2
                                            TEMP_P_VAL = 1.25
                                        Case 3
                                            TEMP_P_VAL = 1.4
                                        Case 4
                                            TEMP_P_VAL = 1.4
                                    End Select
                                Else
                                    If Date.Compare(IN_SERVICE_DATE, #7/1/2020#) < 0 Then
                                        BASIS = 14
                                        Select Case CLASS_IDX
                                            Case 1
                                                TEMP_P_VAL = 1.1
                                            Case 2
                                                TEMP_P_VAL = 1.25
                                            Case 3
                                                TEMP_P_VAL = 1.5
                                            Case 4
                                                TEMP_P_VAL = 1.5
                                        End Select
                                    Else
                                        BASIS = 15
                                        Select Case CLASS_IDX
                                            Case 1
                                                TEMP_P_VAL = 1.25
                                            Case 2
                                                TEMP_P_VAL = 1.25
                                            Case 3
                                                TEMP_P_VAL = 1.5
                                            Case 4
                                                TEMP_P_VAL = 1.5
                                        End Select
                                    End If
                                End If
                            Else
                                BASIS = 15
                                Select Case CLASS_IDX
                                    Case 1
                                        TEMP_P_VAL = 1.25
                                    Case 2
                                        TEMP_P_VAL = 1.25
                                    Case 3
                                        TEMP_P_VAL = 1.5
                                    Case 4
                                        TEMP_P_VAL = 1.5
                                End Select
                            End If
                        End If
                        ' The minimum is stored before a user factor can replace TEMP_P_VAL.
                        min_fact = TEMP_P_VAL

                        If ADJ_FACT > 0 Then
                            If ADJ_FACT < TEMP_P_VAL Then
                                If MsgBox("The Minimum Adjustment Factor Allowed By The Selected Calculation Method Is " & TEMP_P_VAL & " - Use Minimum Allowed Factor.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Message...") = MsgBoxResult.Yes Then
                                    CK_OVERRIDE.CheckState = System.Windows.Forms.CheckState.Unchecked
                                Else
                                    Calc_MAOP_DOT_2020 = -5
                                    Exit Function
                                End If
                            Else
                                TEMP_P_VAL = ADJ_FACT
                            End If
                        End If

                        Calc_MAOP_DOT_2020 = TP / TEMP_P_VAL
                    End If
                Else
                    ' An unknown test pressure gives -4. The design-pressure cap below can
                    ' only lower this value, so the code normally stays.
                    Calc_MAOP_DOT_2020 = -4
                    BASIS = -2
                End If

                ' An entered design pressure is kept with BASIS 5. Otherwise one is derived
                ' from yield data and written back through the ByRef DESIGN_P and DP_OK, so
                ' both the caller and FAC_CHECK see it.
                If DP_OK Then
                    TEMP_DP = 5
                Else
                    If YTP_OK Then
                        If Not CK_UNK_YTP.Checked Then
                            If TEMP_P_VAL Then
                                ' Example: YTP 1000 with factor 1.25 gives 1000 x 0.8 / 1.25 =
                                ' 640. A zero factor sets DESIGN_P to 0 instead of dividing,
                                ' and DP_OK keeps the value passed in.
                                DESIGN_P = YTP * 0.8 / TEMP_P_VAL
                                TEMP_DP = 6
                                DP_OK = 1
                            Else
                                DESIGN_P = 0
                            End If
                        Else
                            ' When yield is unknown, only OD up to 12.75 gets the fixed 200.
                            ' Larger pipe sets DESIGN_P to -3, and the cap below then lowers
                            ' any higher result to -3 with BASIS -1.
                            If OD <= 12.75 Then
                                DESIGN_P = 200
                                TEMP_DP = 7
                                DP_OK = 1
                            Else
                                DESIGN_P = -3
                                TEMP_DP = -1
                            End If
                        End If
                    Else
                        DESIGN_P = -3
                        TEMP_DP = -1
                    End If
                End If

                If Calc_MAOP_DOT_2020 > DESIGN_P Then
                    Calc_MAOP_DOT_2020 = DESIGN_P
                    BASIS = TEMP_DP
                End If

            Case 3

                ' This material uses no factor, so ADJ_FACT comes back as 0.
                TEMP_P_VAL = 0

                ' The result is the design pressure, capped at 25 when JOINT_OK is set.
                ' Without DP_OK it stays 0.
                If DP_OK Then
                    Calc_MAOP_DOT_2020 = DESIGN_P
                    BASIS = 18
                    If JOINT_OK Then
                        If Calc_MAOP_DOT_2020 > 25 Then
                            Calc_MAOP_DOT_2020 = 25
                            BASIS = 17
                        End If
                    End If
                End If
                ' This jump skips the test-type and TOC_DATE checks. The facility and MAOP
                ' caps still apply.
                GoTo FAC_CHECK

        End Select

        ' The test type chosen by items 101 and 103 applies its own limits. Type 1 caps at
        ' MAOP when MAOP_OK is positive. Type 2 can replace the base with HOP divided by the
        ' factor. Type 3, with unknown TP in class 1, takes 80% of design pressure.
        Select Case TP_TEST_TYPE
            Case 1
                If MAOP_OK > 0 Then
                    If Calc_MAOP_DOT_2020 > MAOP Then
                        Calc_MAOP_DOT_2020 = MAOP
                        BASIS = 11
                    End If
                End If
            Case 2
                ' Example: HOP 1100, TP 1000 and factor 1.25 give 880 with BASIS 11. This can
                ' raise the value above the test-based result, and the MAOP cap may then lower
                ' it again.
                If HOP > TP Then
                    Calc_MAOP_DOT_2020 = HOP / TEMP_P_VAL
                    BASIS = 11
                End If
                If MAOP_OK > 0 Then
                    If Calc_MAOP_DOT_2020 > MAOP Then
                        Calc_MAOP_DOT_2020 = MAOP
                        BASIS = 11
                    End If
                End If
            Case 3
                If TP_OK = 0 Then
                    If CLASS_IDX = 1 Then
                        If DP_OK Then
                            ' Example: DESIGN_P 500 gives 400.
                            Calc_MAOP_DOT_2020 = DESIGN_P * 0.8
                            BASIS = 11
                        End If
                    End If
                End If
                If MAOP_OK > 0 Then
                    If Calc_MAOP_DOT_2020 > MAOP Then
                        Calc_MAOP_DOT_2020 = MAOP
                        BASIS = 11
                    End If
                End If
        End Select

        ' This runs when the test date plus five years falls before TOC_DATE, and a zero
        ' TEST_DATE always qualifies. If a test type is set, only BASIS changes, to 11.
        ' Otherwise a nonzero HOP on a segment in service before TOC_DATE becomes the result
        ' with BASIS 4; a later segment gets -9, and a zero HOP gets -7.
        If TEST_DT.AddYears(5) < TOC_DATE Then
            If TP_TEST_TYPE Then
                BASIS = 11
            Else
                If HOP Then
                    If Date.Compare(IN_SERVICE_DATE, TOC_DATE) < 0 Then
                        Calc_MAOP_DOT_2020 = HOP
                        BASIS = 4
                    Else
                        Calc_MAOP_DOT_2020 = -9
                        BASIS = -3
                    End If
                Else
                    Calc_MAOP_DOT_2020 = -7
                    BASIS = -3
                End If
            End If
        End If

' Facility 2 needs a design pressure: without DP_OK the result is -3. With it, the result is
' capped at design pressure, which clears the factor, and then at 60 when REG_OK is set. Facility
' 3 is capped at MSAOP, and facility 0 passes through unchanged.
FAC_CHECK:
        Select Case FAC_IDX
            Case 2
                If DP_OK Then
                    If Calc_MAOP_DOT_2020 > DESIGN_P Then
                        Calc_MAOP_DOT_2020 = DESIGN_P
                        BASIS = 18
                        TEMP_P_VAL = 0
                    End If
                Else
                    Calc_MAOP_DOT_2020 = -3
                    BASIS = -4
                End If
                Select Case REG_OK
                    Case 1
                        If Calc_MAOP_DOT_2020 > 60 Then
                            Calc_MAOP_DOT_2020 = 60
                            BASIS = 12
                        End If
                End Select
            Case 3
                If Calc_MAOP_DOT_2020 > MSAOP Then
                    Calc_MAOP_DOT_2020 = MSAOP
                    BASIS = 13
                End If
        End Select

        ' This is the last cap. With MAOP_OK of 0, a recorded MAOP bounds the result with
        ' BASIS 8 for facilities 0 and 3 or 9 for facility 2. With -1 the BASIS is 10. A
        ' positive MAOP_OK only takes effect in the test-type caps above.
        Select Case MAOP_OK
            Case 0
                If Calc_MAOP_DOT_2020 > MAOP Then
                    Calc_MAOP_DOT_2020 = MAOP
                    Select Case FAC_IDX
                        Case 0, 3
                            BASIS = 8
                        Case 2
                            BASIS = 9
                    End Select
                End If
            Case -1
                If Calc_MAOP_DOT_2020 > MAOP Then
                    Calc_MAOP_DOT_2020 = MAOP
                    BASIS = 10
                End If
        End Select

        ' The factor actually used goes back through ByRef ADJ_FACT: the minimum, the accepted
        ' user factor, or 0 when design pressure or material 3 set the result.
        ADJ_FACT = TEMP_P_VAL

    End Function

    ''' <summary>
    ''' Prepares the form for Calc_MAOP_DOT_624. Only the non-distribution facility is offered,
    ''' so FAC_IDX is fixed at 0. The condition list is replaced with the reconfirmation
    ''' options, and the handlers are replayed as in Setup_DOT_619_20.
    ''' </summary>
    Public Sub Setup_DOT_624_20()

        Dim LST_VAL As String

        LBL_MSP.Text = "Operator Established MAOP:"
        LBL_MAOP.Text = "Maximum Allowable Operating Pressure:"
        LBL_MSAOP.Visible = False
        DAT_MSAOP.Visible = False
        UNIT_LST_PUS3.Visible = False

        With LST_FAC
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Non-Distribution Pipeline", 0))
        End With
        FAC_IDX = 0
        Call Set_DOT_Material(1)
        Call FNCT_LIST.Set_List_Itemdata(LST_MTRL, MTRL_IDX)

        With LST_CLASS
            LST_VAL = .Text
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Class 1", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 2", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 3", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 4", 4))
            FNCT_LIST.Set_List(LST_CLASS, LST_VAL)
        End With

        ' This must run before the ItemCheck replay below, which reads item 0 of the rebuilt
        ' list.
        Call Set_DOT_Other_Reconfirm()

        CK_UNK_DP.Visible = True
        Call FNCT_FORMS.Set_Calc(DAT_DP, 0, 0, TT)
        CK_UNK_TP.Visible = True

        Call CK_UNK_DP_CheckStateChanged(CK_UNK_DP, New System.EventArgs())
        Call CK_UNK_TP_CheckStateChanged(CK_UNK_TP, New System.EventArgs())
        If CK_LST_OTHER.Items.Count > 0 Then Call CK_LST_OTHER_ItemCheck(CK_LST_OTHER, New System.Windows.Forms.ItemCheckEventArgs(0, System.Windows.Forms.CheckState.Unchecked, CK_LST_OTHER.GetItemCheckState(0)))

    End Sub

    ''' <summary>
    ''' Returns a reconfirmed pressure limit. First a class and era factor is chosen, never
    ''' below 1.25. If the test pressure is known and record items 112 and 115 are both checked,
    ''' the result is TP divided by that factor, capped by design pressure. A zero or negative
    ''' result falls back to HOP divided by a factor for segments in service before TOC_DATE,
    ''' and a recorded MAOP caps the final value. Negative returns are status codes, and BASIS
    ''' and ADJ_FACT return the rule and factor by ByRef.
    ''' </summary>
    Private Function Calc_MAOP_DOT_624(ByRef METHOD_IDX As Short, ByRef FAC_IDX As Short, ByRef MTRL_IDX As Short, ByRef CLASS_IDX As Short, ByRef TP As Single, ByRef DESIGN_P As Single, ByRef YTP As Single, ByRef OD As Single, ByRef MOP As Single, ByRef MAOP As Single, ByRef MSAOP As Single, ByRef HOP As Single, ByRef TEST_DATE As Integer, ByRef IS_DATE As Integer, ByRef DP_OK As Short, ByRef YTP_OK As Short, ByRef TP_OK As Short, ByRef REG_OK As Short, ByRef JOINT_OK As Short, ByRef OPT_IDX As Short, ByRef MAOP_OK As Short, ByRef CLASS_OK As Short, ByRef ADJ_FACT As Single, ByRef BASIS As Short) As Single

        Dim ITM_IDX As Short
        Dim TOC_DATE As Date
        Dim TEST_DT As Date
        Dim IS_DT As Date
        Dim ADD_ADJ_FACT As Short
        Dim TEMP_P_VAL As Single

        Calc_MAOP_DOT_624 = 0
        BASIS = 0
        TEMP_P_VAL = 0
        ADD_ADJ_FACT = 0.0#

        ' OPT_IDX, YTP_OK and TP_OK are ByRef and are rebuilt from the checked items on every
        ' call, so any values passed in are discarded.
        OPT_IDX = 0
        YTP_OK = 0
        TP_OK = 0

        TEST_DT = Date.FromOADate(TEST_DATE)
        IS_DT = Date.FromOADate(IS_DATE)
        TOC_DATE = #10/1/2019#

        ' When MOP is under 100, the factor is fixed at 1.25 before any class lookup.
        ' Otherwise the same era and class tables as in Calc_MAOP_DOT_2020 apply, and items
        ' 105 to 108 in the loop below can override the result.
        If MOP < 100 Then
            TEMP_P_VAL = 1.25
        Else
            If IS_DATE > 0 Then
                If Date.Compare(IS_DT, #11/12/1970#) < 0 Then
                    Select Case CLASS_IDX
                        Case 1
                            TEMP_P_VAL = 1.1
                        Case 2
                            TEMP_P_VAL = 1.25
                        Case 3
                            TEMP_P_VAL = 1.4
                        Case 4
                            TEMP_P_VAL = 1.4
                    End Select
                Else
                    If Date.Compare(IS_DT, #7/1/2020#) < 0 Then
                        Select Case CLASS_IDX
                            Case 1
                                TEMP_P_VAL = 1.1
                            Case 2
                                TEMP_P_VAL = 1.25
                            Case 3
                                TEMP_P_VAL = 1.5
                            Case 4
                                TEMP_P_VAL = 1.5
                        End Select
                    Else
                        Select Case CLASS_IDX
                            Case 1
                                TEMP_P_VAL = 1.25
                            Case 2
                                TEMP_P_VAL = 1.25
                            Case 3
                                TEMP_P_VAL = 1.5
                            Case 4
                                TEMP_P_VAL = 1.5
                        End Select
                    End If
                End If
            Else
                Select Case CLASS_IDX
                    Case 1
                        TEMP_P_VAL = 1.25
                    Case 2
                        TEMP_P_VAL = 1.25
                    Case 3
                        TEMP_P_VAL = 1.5
                    Case 4
                        TEMP_P_VAL = 1.5
                End Select
            End If
        End If

        With CK_LST_OTHER
            ' TP_OK counts the record items: 112 adds 2 and 115 adds 1, so a total of 3 means
            ' both are checked.
            For Each ITM_IDX In .CheckedIndices
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case 103
                        BASIS = 11
                        YTP_OK = 1
                    Case 102
                        MAOP_OK = 0
                    Case 105
                        Select Case CLASS_IDX
                            Case 1
                                TEMP_P_VAL = 1.25
                            Case 2
                                TEMP_P_VAL = 1.25
                            Case 3
                                TEMP_P_VAL = 1.5
                            Case 4
                                TEMP_P_VAL = 1.5
                        End Select
                    Case 106
                        If Date.Compare(IS_DT, #7/31/1977#) > 0 Then
                            TEMP_P_VAL = 1.25
                        End If
                    Case 107 To 108
                        If Date.Compare(IS_DT, #7/31/1977#) > 0 Then
                            TEMP_P_VAL = 1.5
                        End If
                    Case 112
                        TP_OK = TP_OK + 2
                    Case 114
                        OPT_IDX = 114
                    Case 115
                        TP_OK = TP_OK + 1
                End Select
            Next ITM_IDX
        End With

        ' The factor is raised to a floor of 1.25. Example: class 1 in the oldest era picks
        ' 1.1, which is raised to 1.25.
        If TEMP_P_VAL < 1.25 Then TEMP_P_VAL = 1.25

        ' When the test pressure is unknown, this block is skipped, the result stays 0, and
        ' the HOP fallback below decides it.
        If CK_UNK_TP.Checked = False Then
            min_fact = TEMP_P_VAL
            Select Case TP_OK
                ' Only a TP_OK of 3 produces a pressure. Example: TP 1500 with factor 1.5
                ' gives 1000 with BASIS 1. A count of 2 or 1 means only one record item is
                ' checked and returns -5 or -6, and any other count returns -1.
                Case 3
                    If ADJ_FACT > 0 Then
                        If ADJ_FACT < TEMP_P_VAL Then
                            If MsgBox("The Minimum Adjustment Factor Allowed By The Selected Calculation Method Is " & TEMP_P_VAL & " - Use Minimum Allowed Factor.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Message...") = MsgBoxResult.Yes Then
                                CK_OVERRIDE.CheckState = System.Windows.Forms.CheckState.Unchecked
                            Else
                                Calc_MAOP_DOT_624 = -7
                                Exit Function
                            End If
                        Else
                            TEMP_P_VAL = ADJ_FACT
                        End If
                    End If
                    Calc_MAOP_DOT_624 = TP / TEMP_P_VAL
                    BASIS = 1
                Case 2
                    BASIS = -5
                    Calc_MAOP_DOT_624 = -5
                Case 1
                    BASIS = -6
                    Calc_MAOP_DOT_624 = -6
                Case Else
                    BASIS = -1
                    Calc_MAOP_DOT_624 = -1
            End Select
            ' Without a design pressure, even a valid test result becomes -2. Otherwise a
            ' result above DESIGN_P is capped at it, with BASIS chosen from ADD_ADJ_FACT.
            If DP_OK Then
                If Calc_MAOP_DOT_624 > DESIGN_P Then
                    Calc_MAOP_DOT_624 = DESIGN_P
                    Select Case ADD_ADJ_FACT
                        Case 0
                            BASIS = 7
                        Case 1
                            BASIS = 8
                        Case 2
                            BASIS = 9
                    End Select
                End If
            Else
                BASIS = -2
                Calc_MAOP_DOT_624 = -2
            End If
        End If

        ' This fallback runs for any result that is zero or negative, including the record
        ' codes above. A nonzero HOP replaces it with HOP divided by the factor. Item 114
        ' (OPT_IDX) lowers the factor to 1.1 with BASIS 5; otherwise the earlier factor is
        ' kept with BASIS 2. Example: HOP 1000 with factor 1.25 gives 800, and with 114
        ' checked, 1000 / 1.1 is about 909.
        If Calc_MAOP_DOT_624 <= 0 Then
            If HOP Then
                ' A zero IS_DATE turns into a date before TOC_DATE, so it qualifies here. A
                ' segment in service on or after TOC_DATE keeps the earlier code.
                If Date.Compare(IS_DT, TOC_DATE) < 0 Then
                    If OPT_IDX Then
                        BASIS = 5
                        TEMP_P_VAL = 1.1
                    Else
                        BASIS = 2
                    End If
                    min_fact = TEMP_P_VAL
                    If ADJ_FACT > 0 Then
                        If ADJ_FACT < TEMP_P_VAL Then
                            If MsgBox("The Minimum Adjustment Factor Allowed By The Selected Calculation Method Is " & TEMP_P_VAL & " - Use Minimum Allowed Factor.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Message...") = MsgBoxResult.Yes Then
                                CK_OVERRIDE.CheckState = System.Windows.Forms.CheckState.Unchecked
                            Else
                                Calc_MAOP_DOT_624 = -7
                                Exit Function
                            End If
                        Else
                            TEMP_P_VAL = ADJ_FACT
                        End If
                    End If
                    Calc_MAOP_DOT_624 = HOP / TEMP_P_VAL
                End If
            Else
                ' When HOP is zero, any earlier code is replaced with -3.
                BASIS = -3
                Calc_MAOP_DOT_624 = -3
            End If
        End If

        ' Only a MAOP_OK of 0, set by item 102 or passed in, caps the result at MAOP, with
        ' BASIS 6.
        Select Case MAOP_OK
            Case 0
                If Calc_MAOP_DOT_624 > MAOP Then
                    Calc_MAOP_DOT_624 = MAOP
                    BASIS = 6
                End If
        End Select

        ' The factor is reported even when the result is a negative code.
        ADJ_FACT = TEMP_P_VAL

    End Function

    ''' <summary>
    ''' Replaces the condition list with the reconfirmation options whose item data
    ''' Calc_MAOP_DOT_624 reads. Each block searches for its value before adding it. Because the
    ''' list was cleared first, each search only sees items added earlier in this method, so
    ''' every value appears once and in this order.
    ''' </summary>
    Public Sub Set_DOT_Other_Reconfirm()

        Dim ITM_FND As Short
        Dim ITM_IDX As Short
        Dim ITM_VAL As Short

        With CK_LST_OTHER
            .Items.Clear()

            ITM_FND = 0
            ITM_VAL = 104
            For ITM_IDX = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case ITM_VAL
                        ITM_FND = 1
                        Exit For
                End Select
            Next ITM_IDX
            If ITM_FND = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Highest Actual Operating Pressure Sustained In 5 Years Preceding October 1, 2019", ITM_VAL))
            End If

            ITM_FND = 0
            ITM_VAL = 105
            For ITM_IDX = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case ITM_VAL
                        ITM_FND = 1
                        Exit For
                End Select
            Next ITM_IDX
            If ITM_FND = 0 Then
                ' In Calc_MAOP_DOT_624, item 105 overrides the class factor. In
                ' Calc_MAOP_DOT_2020, it requires a known test pressure.
                .Items.Add(New FNCT_LIST.LISTITEM("Converted Under 192.14", ITM_VAL))
            End If

            ITM_FND = 0
            ITM_VAL = 106
            For ITM_IDX = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case ITM_VAL
                        ITM_FND = 1
                        Exit For
                End Select
            Next ITM_IDX
            If ITM_FND = 0 Then
                ' In both calc functions, items 106 to 108 set 1.25 or 1.5, but only for
                ' segments in service after the cutoff.
                .Items.Add(New FNCT_LIST.LISTITEM("Offshore Non-Platform Segment", ITM_VAL))
            End If

            ITM_FND = 0
            ITM_VAL = 107
            For ITM_IDX = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case ITM_VAL
                        ITM_FND = 1
                        Exit For
                End Select
            Next ITM_IDX
            If ITM_FND = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Offshore Platform Or Pipe Riser Segment", ITM_VAL))
            End If

            ITM_FND = 0
            ITM_VAL = 108
            For ITM_IDX = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case ITM_VAL
                        ITM_FND = 1
                        Exit For
                End Select
            Next ITM_IDX
            If ITM_FND = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Inland Navigable Waters Platform Or Pipe Riser Segment", ITM_VAL))
            End If

            ITM_FND = 0
            ITM_VAL = 112
            For ITM_IDX = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case ITM_VAL
                        ITM_FND = 1
                        Exit For
                End Select
            Next ITM_IDX
            If ITM_FND = 0 Then
                ' Item 112 adds 2 to TP_OK. The test-pressure path only produces a value when
                ' both this item and 115 are checked.
                .Items.Add(New FNCT_LIST.LISTITEM("Traceable, Verifiable, And Complete Material Properties Have Been Documented", ITM_VAL))
            End If

            ITM_FND = 0
            ITM_VAL = 114
            For ITM_IDX = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case ITM_VAL
                        ITM_FND = 1
                        Exit For
                End Select
            Next ITM_IDX
            If ITM_FND = 0 Then
                ' Item 114 sets OPT_IDX, which lowers the factor for the HOP fallback to 1.1.
                .Items.Add(New FNCT_LIST.LISTITEM("Potential Impact Radius Less Than Or Equal To 150 Feet", ITM_VAL))
            End If

            ITM_FND = 0
            ITM_VAL = 115
            For ITM_IDX = 0 To .Items.Count - 1
                Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITM_IDX)
                    Case ITM_VAL
                        ITM_FND = 1
                        Exit For
                End Select
            Next ITM_IDX
            If ITM_FND = 0 Then
                ' Item 115 adds 1 to TP_OK.
                .Items.Add(New FNCT_LIST.LISTITEM("Pressure Test Performed In Accordance With 192.624(c)(1)(i)", ITM_VAL))
            End If

        End With

    End Sub

End Class
