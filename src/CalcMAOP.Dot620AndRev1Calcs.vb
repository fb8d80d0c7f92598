Partial Friend Class CalcMAOP
    Inherits System.Windows.Forms.Form

#Region "DECLARATIONS"
    ' Item data of the CK_LST_OTHER condition entries read by Calc_MAOP_DOT_2020_rev1, the same
    ' codes the Set_DOT_Other... builders give each entry and Calc_MAOP_DOT_2020 tests.
    Private Enum OPF_BASIS As Short
        STAT1970 = 101      ' Uprated Steel Pipeline To Less Than 30% SMYS Or Other Material
        OLDR2010 = 103      ' Uprated Steel Pipeline To 30% SMYS Or More
        NO = 104            ' Highest Actual Operating Pressure (read from the HOP field)
        MOHI = 105          ' Converted Under 192.14
        NEW1970 = 106       ' Offshore Non-Platform Segment
        NEW1991 = 107       ' Offshore Platform Or Pipe Riser Segment
        NCB = 111           ' 192.620 Alternative MAOP (has its own routine, Calc_MAOP_DOT_620)
        TPLST = 201         ' Onshore Gathering Line First Subject To Part 192 After April 13, 2006
        TPWITHOUT = 202     ' Onshore Transmission Line That Was Gathering Line Before March 15, 2006
        TPKNOWNUNK = 203    ' Offshore Gathering Line
        REG_OK = 301        ' Service Lines Not Equipped With Series Regulators
        JOINT_OK = 302      ' Contains Unreinforced Bell And Spigot Joints
        MHP = 303           ' Limited By Parting Pressure Of Pipe Joint
    End Enum
#End Region
#Region "SETUP PROCEDURES"

    ''' <summary>
    ''' Rebuilds the form for this method: one facility entry, the material list from
    ''' Set_DOT_Material(1), classes 1 to 3 and an empty options list. The maximum service,
    ''' historical operating and regulator pressure fields are hidden because this method never
    ''' reads them.
    ''' </summary>
    Public Sub Setup_DOT_620_20()
        Dim LST_TEXT As String
        LBL_MAOP.Text = "Maximum Allowable Operating Pressure:" : LBL_MSAOP.Visible = False : DAT_MSAOP.Visible = False : UNIT_LST_PUS3.Visible = False
        With LST_FAC
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Non-Distribution Pipeline", 0))
        End With
        FAC_IDX = 0
        Call Set_DOT_Material(1)
        Call FNCT_LIST.Set_List_Itemdata(LST_MTRL, MTRL_IDX)
        With LST_CLASS
            ' The current class text is saved before the list is cleared, so Set_List can select
            ' the same class again after the rebuild.
            LST_TEXT = .Text
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Class 1", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 2", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("Class 3", 3))
        End With
        Call FNCT_LIST.Set_List(LST_CLASS, LST_TEXT)
        With CK_LST_OTHER
            .Items.Clear()
        End With
        CK_UNK_DP.Visible = True : Call FNCT_FORMS.Set_Calc(DAT_DP, 0, 0, TT)
        ' The check-state handlers are called directly because they only fire on a change. This
        ' brings the enabled state of the pressure and date inputs into line with the boxes as
        ' they stand now, and the test-pressure handler also clears the form.
        CK_UNK_TP.Visible = True : CK_UNK_DP_CheckStateChanged(CK_UNK_DP, New System.EventArgs) : Call CK_UNK_TP_CheckStateChanged(CK_UNK_TP, New System.EventArgs)
        LBL_MSP.Visible = False : DAT_MSP.Visible = False : UNITS_MSP.Visible = False : LBL_HOP.Visible = False : DAT_HOP.Visible = False : UNITS_HOP.Visible = False
    End Sub

    ''' <summary>
    ''' Returns the test pressure divided by a class factor, capped at the design pressure. A
    ''' negative return is an error code: -5 means the user declined the minimum factor, -2 means
    ''' there is no usable test pressure, and -1 means there is no design pressure. Only the class,
    ''' the pressures, the install date, the two OK flags and ADJ_FACT affect the result.
    ''' </summary>
    Private Function Calc_MAOP_DOT_620(ByRef METHOD_IDX As Short, ByRef FAC_IDX As Short, ByRef MTRL_IDX As Short, ByRef CLASS_IDX As Short, ByRef TP As Single, ByRef DESIGN_P As Single, ByRef YTP As Single, _
                                       ByRef OD As Single, ByRef MOP As Single, ByRef MAOP As Single, ByRef MSAOP As Single, ByRef TEST_DATE As Integer, ByRef IS_DATE As Integer, ByRef DP_OK As Short, _
                                        ByRef YTP_OK As Short, ByRef TP_OK As Short, ByRef REG_OK As Short, ByRef JOINT_OK As Short, ByRef OPT_IDX As Short, ByRef MAOP_OK As Short, _
                                        ByRef CLASS_OK As Short, ByRef ADJ_FACT As Single, ByRef BASIS As Short) As Single

        Dim DP As Single : DP = 0
        Dim TD_2010 As Integer
        Dim t_date As Date
        Dim i_date As Date
        Dim MAOP_BASIS As Short : MAOP_BASIS = 0
        Dim ADJ_FACT_F As Single

        ' TEST_DATE and IS_DATE are OLE Automation day serials, turned into dates here only for
        ' comparison.
        BASIS = -1 : MAOP_BASIS = 0 : TD_2010 = 0 : OPT_IDX = 0 : t_date = Date.FromOADate(TEST_DATE) : i_date = Date.FromOADate(IS_DATE)
        ' Class 2 uses the lower factor only for segments installed before the cutoff date in the
        ' code. Any class outside 1 to 3 leaves the factor at 0.
        Select Case CLASS_IDX
            Case 1 : ADJ_FACT_F = 1.25
            Case 2 : If i_date < #12/22/2008# Then ADJ_FACT_F = 1.25 Else ADJ_FACT_F = 1.5
            Case 3 : ADJ_FACT_F = 1.5
        End Select

        min_fact = ADJ_FACT_F

        If TP_OK Then
            BASIS = 2
            ' A positive ADJ_FACT is the user's override. Below the minimum, the user chooses
            ' between taking the minimum (the override box is then unchecked) and abandoning with
            ' -5. At or above the minimum, it replaces the class factor.
            If ADJ_FACT > 0 Then
                If ADJ_FACT < ADJ_FACT_F Then
                    If MsgBox("The Minimum Adjustment Factor Allowed By The Selected Calculation Method Is " & ADJ_FACT_F & " - Use Minimum Allowed Factor.", vbQuestion + vbYesNo, "LantaNia Message...") <> vbYes Then
                        Calc_MAOP_DOT_620 = -5 : Exit Function
                    Else : Me.CK_OVERRIDE.CheckState = CheckState.Unchecked
                    End If
                Else
                    ADJ_FACT_F = ADJ_FACT
                End If
            End If
            ' Example: class 3, TP 150 gives 150 / 1.5 = 100. A design pressure of 90 then caps it
            ' to 90 with BASIS 1, while BASIS 2 means the test pressure governed.
            DP = TP / ADJ_FACT_F
        Else : Calc_MAOP_DOT_620 = -2 : Exit Function
        End If

        If DP_OK Then
            If DP > DESIGN_P Then
                DP = DESIGN_P
                BASIS = 1
            End If
        Else
            Calc_MAOP_DOT_620 = -1
            Exit Function
        End If

        ' The factor actually used is written back through ByRef so the caller can show it.
        ADJ_FACT = ADJ_FACT_F
        Calc_MAOP_DOT_620 = DP

    End Function

    ''' <summary>
    ''' When the test pressure is marked unknown, the pressure, its units and the test date are all
    ''' disabled. Every change clears the form so no stale result stays on screen.
    ''' </summary>
    Private Sub CK_UNK_TP_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CK_UNK_TP.CheckStateChanged
        If CK_UNK_TP.Checked Then
            DAT_TP.Enabled = False : UNIT_LST_PUS4.Enabled = False
            DAT_TDATE.Enabled = False
        Else
            DAT_TP.Enabled = True : UNIT_LST_PUS4.Enabled = True
            DAT_TDATE.Enabled = True
        End If
        Call Clear_Form()
    End Sub

    ''' <summary>
    ''' Works in stages. First it picks a factor and a basis from material, class and install date.
    ''' It then lets the checked options override them, derives a design pressure for steel when
    ''' none is known, and divides the test pressure by the factor. After that it applies test-date
    ''' validity and the historical operating pressure fallback, then caps the result in turn by
    ''' design pressure, regulator, MSAOP, plastic joint and MAOP. Each cap that takes effect sets
    ''' BASIS and zeroes X_FACT. Negative returns: -2 and -3.
    ''' </summary>
    Private Function Calc_MAOP_DOT_2020_rev1(ByRef METHOD_IDX As Short, ByRef FAC_IDX As Short, ByRef MTRL_IDX As Short, ByRef CLASS_IDX As Short, ByRef TP As Single, _
                                             ByRef DESIGN_P As Single, ByRef YTP As Single, ByRef OD As Single, ByRef MOP As Single, ByRef MAOP As Single, ByRef MSAOP As Single, _
                                             ByRef HOP As Single, ByRef TEST_DATE As Integer, ByRef IS_DATE As Integer, ByRef DP_OK As Short, ByRef YTP_OK As Short, ByRef TP_OK As Short, _
                                             ByRef REG_OK As Short, ByRef JOINT_OK As Short, ByRef OPT_IDX As Short, ByRef MAOP_OK As Short, ByRef CLASS_OK As Short, ByRef X_FACT As Single, _
                                             ByRef BASIS As Short) As Single

        Dim DP As Single : DP = 0 : X_FACT = 1 : BASIS = -1
        Dim TD_2016_2020 As Integer : TD_2016_2020 = 0
        Dim APPLY_605b As Short : APPLY_605b = 0
        Dim telp As Integer
        Dim t_date As Date
        Dim i_date As Date
        Dim TEST_FACT As Short : TEST_FACT = 0
        Dim PCT_SMYS As Short

        ' YTP_OK is reset here, so only the checked options can turn on the yield test pressure
        ' route.
        YTP_OK = 0 : t_date = Date.FromOADate(TEST_DATE) : i_date = Date.FromOADate(IS_DATE)
        Select Case MTRL_IDX
            Case 1
                X_FACT = 1.5
                BASIS = 0       '"Segment Material: Cast Iron - 600"
            Case 2
                ' This value is provisional. When both test and design pressure are known, the
                ' test-pressure step below replaces it with TP / 1. Example without a design
                ' pressure: TP 120 gives 100.
                If MOP < 100 Then  '102.2.7.a
                    If TP > 100 Then
                        DP = 100
                    Else : DP = TP
                    End If
                    BASIS = -1 : X_FACT = 1

                Else        'ARTICLE 102.2.7.b
                    ' An IS_DATE of 0 means no install date, and it takes the same factors as new
                    ' construction.
                    If IS_DATE > 0 Then
                        If i_date < #11/12/1970# Then
                            BASIS = 1        '"Segment Pre-1970"
                            Select Case CLASS_IDX
                                Case 1 : X_FACT = 1.1
                                Case 2 : X_FACT = 1.25
                                Case 3 : X_FACT = 1.4
                                Case 4 : X_FACT = 1.4
                            End Select
                        ElseIf i_date >= #7/1/2020# Then
                            BASIS = 21        '"New Construction, Max Operating Pressure Less Then 250 psig or Less"  ARTICLE 102.2.7.b.v
                            Select Case CLASS_IDX
                                Case 1 : X_FACT = 1.25
                                Case 2 : X_FACT = 1.25
                                Case 3 : X_FACT = 1.5
                                Case 4 : X_FACT = 1.5
                            End Select
                        Else
                            BASIS = 16       '"Post-1970 Low Pressure"
                            Select Case CLASS_IDX
                                Case 1 : X_FACT = 1.1
                                Case 2 : X_FACT = 1.25
                                Case 3 : X_FACT = 1.5
                                Case 4 : X_FACT = 1.5
                            End Select
                        End If
                    Else
                        BASIS = 21
                        Select Case CLASS_IDX
                            Case 1 : X_FACT = 1.25
                            Case 2 : X_FACT = 1.25
                            Case 3 : X_FACT = 1.5
                            Case 4 : X_FACT = 1.5
                        End Select
                    End If
                End If
            Case 3
                X_FACT = 1          '"Segment Material: Plastic - 600"
                BASIS = -1
        End Select

        ' Each checked option is mapped through its item data. Options run in list order, so a
        ' later one overwrites BASIS or X_FACT set by an earlier one. OPF_BASIS.NO and NCB change
        ' nothing.
        For Each item As Short In CK_LST_OTHER.CheckedIndices
            Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, item)
                Case OPF_BASIS.REG_OK
                    REG_OK = 1
                Case OPF_BASIS.JOINT_OK
                    JOINT_OK = 1
                Case OPF_BASIS.MHP
                    MAOP_OK = -1
                Case 102
                    MAOP_OK = 0
                Case OPF_BASIS.NO, OPF_BASIS.NCB
                Case OPF_BASIS.STAT1970
                    ' PCT_SMYS steers the later steps. A value of 1 only stops an old test date
                    ' from invalidating the test pressure, while 2 and 3 each have their own case
                    ' further down.
                    BASIS = 10 : YTP_OK = 1 : PCT_SMYS = 1
                Case OPF_BASIS.OLDR2010
                    BASIS = 11 : YTP_OK = 1
                    ' With a known test pressure, or with a historical operating pressure on a
                    ' segment installed before the cutoff, the case is 2. Everything else is case
                    ' 3.
                    If TP_OK Then
                        PCT_SMYS = 2
                    Else
                        If HOP <> 0 Then
                            If IS_DATE > 0 And i_date < #9/12/1970# Then
                                PCT_SMYS = 2
                            Else
                                PCT_SMYS = 3
                            End If
                        Else
                            PCT_SMYS = 3
                        End If
                    End If
                Case OPF_BASIS.MOHI
                    BASIS = 22 : YTP_OK = 1
                    Select Case CLASS_IDX
                        Case 1 : X_FACT = 1.25
                        Case 2 : X_FACT = 1.25
                        Case 3 : X_FACT = 1.5
                        Case 4 : X_FACT = 1.5
                    End Select
                Case OPF_BASIS.NEW1970
                    ' A zero install date converts to the OA base date, so these two options have
                    ' no effect without an install date.
                    If i_date > #7/31/1977# Then
                        X_FACT = 1.25 : BASIS = 2   'STANDARD MAOP IF NO TEST OF NEW SEGMENT PRESSURE IS OR WAS MAINTAINED OR SPECIAL CALCULATED FACTORS ARE NOT USED
                    End If
                Case OPF_BASIS.NEW1991, 108
                    If i_date > #7/31/1977# Then
                        X_FACT = 1.5 : BASIS = 2 'STANDARD MAOP IF NO TEST OF NEW SEGMENT PRESSURE IS OR WAS MAINTAINED OR SPECIAL CALCULATED FACTORS ARE NOT USED
                    End If
                ' TEST_FACT chooses the cutoff dates used for test-date validity and for the
                ' historical pressure fallback.
                Case OPF_BASIS.TPLST
                    TEST_FACT = 1
                Case OPF_BASIS.TPWITHOUT
                    TEST_FACT = 2
                Case OPF_BASIS.TPKNOWNUNK
                    TEST_FACT = 3
            End Select
        Next item

        ' With no design pressure, steel under the yield-test option derives one. Example: YTP 500
        ' with X_FACT 1.25 gives 500 × 0.8 / 1.25 = 320. If YTP is unknown and OD ≤ 12.75, the
        ' value is 200. DP_OK is set so the design cap below applies, and APPLY_605b records which
        ' route was taken.
        If DP_OK = 0 Then
            Select Case MTRL_IDX
                Case 1 : DESIGN_P = 0 'CAST IRON NO KNOWN DP    '"Segment Material: Cast Iron - 600"
                Case 2 : DESIGN_P = 0   '"Segment Material: Steel- 600"
                    If YTP_OK Then
                        If Not CK_UNK_YTP.Checked Then
                            DESIGN_P = YTP * 0.8 / X_FACT : APPLY_605b = 1 : DP_OK = 1
                        Else
                            If OD <= 12.75 Then
                                DESIGN_P = 200 : APPLY_605b = 2 : DP_OK = 1
                            End If
                        End If

                    End If
                Case 3 : DESIGN_P = 0 : BASIS = -1     'PLASTIC NO KNOWN DP      '"Segment Material: Plastic - 600"
            End Select

        End If

        ' Dates are compared as whole-day OA serials. A test earlier than the cutoff makes the
        ' test pressure unusable, unless a PCT_SMYS option is checked.
        If TP_OK Then
            Select Case TEST_FACT
                Case 1 : telp = New Date(2001, 3, 15).ToOADate
                Case 2 : telp = New Date(2001, 3, 15).ToOADate
                Case 3 : telp = New Date(1971, 7, 1).ToOADate
                Case Else : telp = New Date(1965, 7, 1).ToOADate
            End Select
            ' When DP_OK is 0 or the test is unusable, DP keeps its earlier value, which is either 0
            ' or the low-pressure steel value.
            If telp > TEST_DATE Then If PCT_SMYS = 0 Then TP_OK = 0   'MUST BE LOGICALLY CONCAT..TO BE FULLY PASSES 2020 VERSION
            If DP_OK Then If TP_OK Then DP = TP / X_FACT
        Else : TP = 0
        End If

        ' Falls back to the historical operating pressure when the test is unusable. If the
        ' install date is after the cutoff, it returns -2. Otherwise, if an install date exists,
        ' DP becomes HOP with BASIS 3, and DP_OK is cleared so the design cap is skipped.
        If HOP <> 0 Then
            Select Case TEST_FACT
                Case 1 : TD_2016_2020 = New Date(2006, 3, 15).ToOADate
                Case 2 : TD_2016_2020 = New Date(2006, 3, 15).ToOADate
                Case 3 : TD_2016_2020 = New Date(1976, 7, 1).ToOADate
                Case Else : TD_2016_2020 = New Date(1970, 7, 1).ToOADate
            End Select
            If TP_OK = 0 Then
                If IS_DATE > TD_2016_2020 Then
                    Calc_MAOP_DOT_2020_rev1 = -2 : Exit Function
                Else
                    If IS_DATE Then
                        If PCT_SMYS <> 2 Then DP = HOP : BASIS = 3 : X_FACT = 0 : DP_OK = 0
                    End If
                End If
            End If
        End If

        ' Case 2 uses HOP / X_FACT only when HOP exceeds TP. Case 3 applies only with no test
        ' pressure, class 1 and a known design pressure. Example: DESIGN_P 200 gives 160.
        Select Case PCT_SMYS
            Case 2
                If HOP > TP Then DP = HOP / X_FACT : BASIS = 11 'MODIFIED TO ALIGN WITH RULE VERSION 12-12-2017
            Case 3 : If TP = 0 Then If CLASS_IDX = 1 Then If DP_OK Then DP = DESIGN_P * 0.8 : BASIS = 11 : X_FACT = 0

        End Select

        ' The basis for the design-pressure cap depends on how the design pressure was found:
        ' entered (0), from the yield test (1), or the 200 default (2).
        If DP_OK Then       '102.2.7.b.iii -CONSTRAINTS...CAN NO LONGER EXCEED DP OR TEST PRES BY IS YEAR ESTABLISHED
            If DP > DESIGN_P Then
                DP = DESIGN_P : X_FACT = 0
                Select Case APPLY_605b
                    Case 0 : BASIS = 4
                    Case 1 : BASIS = 5
                    Case 2 : BASIS = 6
                End Select
            End If
        End If

        ' Facility 2 with a service regulator is capped at 60. Facility 3 is capped at MSAOP.
        Select Case FAC_IDX
            Case 2
                Select Case REG_OK
                    Case 1     'SERVICE REGULATOR - DP IF YTP OR TP UNKNOWN IS 60 PSIG.
                        If DP > 60 Then DP = 60 : BASIS = 5 : X_FACT = 0
                End Select

            Case 3
                If DP > MSAOP Then DP = MSAOP : BASIS = 13 : X_FACT = 0 'OP MSR LIKE MAIN

        End Select

        ' A joint limit on plastic caps the result at 25. The same option on any other material
        ' abandons the calculation with -3.
        Select Case MTRL_IDX
            Case 3
                If JOINT_OK Then If DP > 25 Then DP = 25 : BASIS = 7 : X_FACT = 0
                'OP PLASTIC MAIN 25 PSIG MAXIMUM
            Case Else
                If JOINT_OK Then Calc_MAOP_DOT_2020_rev1 = -3 : Exit Function

        End Select

        ' MAOP_OK comes in from the caller, and the MHP option or item 102 can override it. At -1
        ' or 0 the result may not exceed MAOP. Any other value skips this cap.
        Select Case MAOP_OK
            Case -1
                If DP > MAOP Then DP = MAOP : BASIS = 9 : X_FACT = 0    'ADDED 2/16/2021 PER COMMITTEE 10/30/2020...EMERGENCY REPAIR TO PREVENT ESCAPE OF LARGE VOLUME OF NATURAL GAS DP NOT TO EXCEED EXISTING MAIN'S MAXIMUM ALLOWABLE OPERATING PRESSURE.
            Case 0
                If DP > MAOP Then
                    DP = MAOP : X_FACT = 0
                    Select Case FAC_IDX
                        Case 0, 3 : BASIS = 7
                        Case 2 : BASIS = 8
                    End Select
                End If
        End Select

        Calc_MAOP_DOT_2020_rev1 = DP
    End Function

    ''' <summary>
    ''' Divides the test pressure by a material and class factor, then caps it by regulator, plastic
    ''' joint, facility 3 limits, MAOP and finally design pressure. Cast iron with an unknown design
    ''' pressure is held to 100. Returns -5 when the factor is zero and -3 for a joint limit on a
    ''' material that is not plastic.
    ''' </summary>
    Private Function Calc_MAOP_B318_rev1(ByRef METHOD_IDX As Short, ByRef FAC_IDX As Short, ByRef MTRL_IDX As Short, ByRef CLASS_IDX As Short, ByRef TP As Single, ByRef DESIGN_P As Single, ByRef YTP As Single, _
                                         ByRef OD As Single, ByRef MOP As Single, ByRef MAOP As Single, ByRef MSAOP As Single, ByRef TEST_DATE As Integer, ByRef IS_DATE As Integer, ByRef DP_OK As Short, _
                                         ByRef YTP_OK As Short, ByRef TP_OK As Short, ByRef REG_OK As Short, ByRef JOINT_OK As Short, ByRef MAOP_OK As Short, ByRef X_FACT As Single, _
                                         ByRef BASIS As Short) As Single

        Dim DP As Single : DP = 0 : X_FACT = 0 : BASIS = 0
        Dim t_date As Date
        Dim i_date As Date

        X_FACT = 1
        Select Case MTRL_IDX

            Case 1 : X_FACT = 1.5
            Case 2
                ' Steel without a design pressure uses one of two stricter tables chosen by MOP,
                ' and clears DESIGN_P. Example: class 2, MOP 150, TP 300 gives 300 / 1.67 ≈ 179.6.
                If DP_OK Then
                    Select Case CLASS_IDX
                        Case 0 : X_FACT = 1.25
                        Case 1 : X_FACT = 1.1
                        Case 2 : X_FACT = 1.25
                        Case 3 : X_FACT = 1.4
                        Case 4 : X_FACT = 1.4

                    End Select
                Else
                    If MOP < 100 Then
                        Select Case CLASS_IDX
                            Case 0, 1, 2 : X_FACT = 1.25
                            Case 3, 4 : X_FACT = 1.5
                        End Select
                        BASIS = 11
                    Else
                        Select Case CLASS_IDX
                            Case 0 : X_FACT = 1.25
                            Case 1 : X_FACT = 1.39
                            Case 2 : X_FACT = 1.67
                            Case 3 : X_FACT = 2
                            Case 4 : X_FACT = 2.5
                        End Select
                        BASIS = 12
                    End If
                    DESIGN_P = 0
                End If
            Case 3 : X_FACT = 1
                BASIS = -1
        End Select

        ' A Single in an If is true when it is nonzero, so a zero factor never reaches the
        ' division.
        If X_FACT Then
            DP = TP / X_FACT
        Else
            Calc_MAOP_B318_rev1 = -5 : Exit Function
        End If

        ' For facilities 1 and 2, REG_OK 1 caps at 60 and REG_OK 2 caps at 2. Each facility
        ' records its own BASIS codes.
        Select Case FAC_IDX
            Case 1
                Select Case REG_OK
                    Case 1     'SERVICE REGULATOR - DP IF YTP OR TP UNKNOWN IS 60 PSIG.
                        If DP > 60 Then DP = 60 : BASIS = 3 : X_FACT = 0
                    Case 2     'VENT LIMITING REGULATOR - DP IF YTP OR TP UNKNOWN IS 2 PSIG.
                        If DP > 2 Then DP = 2 : BASIS = 4 : X_FACT = 0
                End Select

            Case 2
                Select Case REG_OK
                    Case 1     'SERVICE REGULATOR - DP IF YTP OR TP UNKNOWN IS 60 PSIG.
                        If DP > 60 Then DP = 60 : BASIS = 5 : X_FACT = 0
                    Case 2     'VENT LIMITING REGULATOR - DP IF YTP OR TP UNKNOWN IS 2 PSIG.
                        If DP > 2 Then DP = 2 : BASIS = 6 : X_FACT = 0
                End Select
        End Select


        Select Case MTRL_IDX

            Case 3  'PLASTIC DP 25 PSIG MAXIMUM 'THIS CAN OCCUR IF DATE CALCS ONLY GIVE CAST IRON OR STEEL MATERIALS
                If JOINT_OK Then If DP > 25 Then DP = 25 : BASIS = 7 : X_FACT = 0
            Case Else
                If JOINT_OK Then Calc_MAOP_B318_rev1 = -3 : Exit Function

        End Select
        ' Facility 3 is capped first at MSAOP and then at 2, so its result never exceeds 2.
        Select Case FAC_IDX
            Case 3
                If DP > MSAOP Then DP = MSAOP : BASIS = 13 : X_FACT = 0 'OP MSR LIKE MAIN
                If DP > 2 Then DP = 2 : BASIS = 14 : X_FACT = 0 'OP DUAL IN SERIES NOT ALLOWED BY B31.8 AFTER SOON AS NOV 15 1970
        End Select

        ' Under -1, only facility 2 records a new BASIS. Other facilities keep their earlier BASIS
        ' even though X_FACT is zeroed.
        Select Case MAOP_OK
            Case -1
                If DP > MAOP Then    'ADDED 2/16/2021 PER COMMITTEE 10/30/2020...EMERGENCY REPAIR TO PREVENT ESCAPE OF LARGE VOLUME OF NATURAL GAS DP NOT TO EXCEED EXISTING MAIN'S MAXIMUM ALLOWABLE OPERATING PRESSURE.
                    DP = MAOP : X_FACT = 0
                    Select Case FAC_IDX
                        Case 2 : BASIS = 10
                    End Select
                End If
            Case 0
                If DP > MAOP Then
                    DP = MAOP : X_FACT = 0
                    Select Case FAC_IDX
                        Case 0, 1, 3 : BASIS = 2
                        Case 2 : BASIS = 9
                    End Select
                End If


        End Select

        ' This cap runs last and leaves X_FACT as it was, which differs from the 2020 routine.
        If DP_OK Then
            If DP > DESIGN_P Then
                DP = DESIGN_P
                Select Case FAC_IDX
                    Case 0, 1, 3 : BASIS = 1
                    Case 2 : BASIS = 8
                End Select
            End If


        Else
            ' Cast iron with an unknown design pressure is held to 100, with BASIS -2.
            If MTRL_IDX = 1 Then    'CAST IRON NO KNOWN DP
                If DP > 100 Then DP = 100 : X_FACT = 0 : BASIS = -2
            End If
        End If

        Calc_MAOP_B318_rev1 = DP

    End Function

    ''' <summary>
    ''' Shared by a check box and its entry box. Checked, it calls Set_Calc with False and moves
    ''' focus to the box, where On Error Resume Next stops a failed Focus from raising. Unchecked,
    ''' it calls Set_Calc with 1. Either way it clears the form.
    ''' </summary>
    Private Sub CK_Click(ByRef CK As CheckBox, ByRef DAT As TextBox)
        If CK.Checked Then
            Call FNCT_FORMS.Set_Calc(DAT, False, 0, TT)
            On Error Resume Next
            DAT.Focus()
            On Error GoTo 0
        Else : Call FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
        End If
        Call Clear_Form()
    End Sub

    Private Sub CK_OR_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CK_OVERRIDE.CheckStateChanged
        Call CK_Click(CK_OVERRIDE, DAT_ADJF)
    End Sub

    ''' <summary>
    ''' Key presses on the override box go to the shared helper, which clears the form.
    ''' </summary>
    Private Sub CK_OR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CK_OVERRIDE.KeyPress
        Call FNCT_FORMS.Form_Key_Press_Clear(Me, e, True)
    End Sub

    ''' <summary>
    ''' Sends a saved file to its loader by header string: GC60 to GC63 share Get_GC60 at levels 0
    ''' to 3, and GC50 has its own loader. CANCEL returns the Short default of 0 and loads nothing,
    ''' an unknown header returns -1, and a successful load returns 1.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        Select Case ver_str
            Case VER_NO : Call Get_GC60(filename, 3)
            Case "GC62_MAOP" : Call Get_GC60(filename, 2)
            Case "GC61_MAOP" : Call Get_GC60(filename, 1)
            Case "GC60_MAOP" : Call Get_GC60(filename, 0)
            Case "GC50_MAOP" : Call Get_GC50(filename)
            Case "CANCEL" : Exit Function
            Case Else : File_Router = -1 : Exit Function
        End Select
        File_Router = 1
    End Function

#End Region

#Region "CONTEXT MENU"

    ''' <summary>
    ''' The context menu is shown at the control that raised the click.
    ''' </summary>
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' A fresh instance is handed to Open_Duplicate_Form together with this form, which fills and
    ''' shows it.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim newform As New CalcMAOP()
        Call FNCT_FORMS.Open_Duplicate_Form(Me, newform)
    End Sub

#End Region

End Class
