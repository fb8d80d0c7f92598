Partial Friend Class CalcMAOP
    Inherits Form

    ''' <summary>
    ''' Returns the capped pressure, or a negative code: -1 when plastic or steel has no test
    ''' pressure, -2 when design pressure is required but absent, -3 for a joint option on a
    ''' material other than 3, and -5 for a zero factor or a refused minimum. BASIS, ADJ_FACT and
    ''' DESIGN_P are written back to the caller. REG_OK, JOINT_OK and MAOP_OK are only ever set,
    ''' never cleared, so values passed in survive when no matching option is checked.
    ''' </summary>
    Private Function Calc_MAOP_B318(ByRef METHOD_IDX As Short, ByRef FAC_IDX As Short, ByRef MTRL_IDX As Short, ByRef CLASS_IDX As Short, ByRef TP As Single, ByRef DESIGN_P As Single, ByRef YTP As Single, ByRef OD As Single, ByRef MOP As Single, ByRef MAOP As Single, ByRef MSAOP As Single, ByRef TEST_DATE As Integer, ByRef IS_DATE As Integer, ByRef DP_OK As Short, ByRef YTP_OK As Short, ByRef TP_OK As Short, ByRef REG_OK As Short, ByRef JOINT_OK As Short, ByRef MAOP_OK As Short, ByRef ADJ_FACT As Single, ByRef BASIS As Short) As Single

        ' K is the running allowed pressure. Each later stage can only lower it, and BASIS records
        ' which stage lowered it last.
        Dim K, FAC_N As Single
        Dim item_data As Long

        ' Zero stays the basis for material 3 when nothing later caps the pressure, because that
        ' material branch never sets BASIS.
        BASIS = 0

        With CK_LST_OTHER
            ' Only the checked options are read. If both 102 and 104 are checked, the one later in
            ' CheckedIndices decides MAOP_OK.
            For Each idx As Short In .CheckedIndices
                item_data = FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, idx)

                ' Code 100 gives a 60 cap and 101 gives a 2.0 cap in the regulator stage. Code 103
                ' turns on the joint stage, 102 selects the MAOP cap with full basis codes, and
                ' 104 selects the MAOP cap that records a basis only for FAC_IDX 2. Other codes,
                ' including 105 and above, have no effect here.
                Select Case item_data
                    Case 100
                        REG_OK = 1
                    Case 101
                        REG_OK = 2
                    Case 103
                        JOINT_OK = 1
                    Case 102
                        MAOP_OK = 0
                    Case 104
                        MAOP_OK = -1
                End Select
            Next idx
        End With

        ' Codes 1, 2 and 3 match the item data Set_DOT_Material gives Plastic, Steel and Cast
        ' Iron. Any other value leaves FAC_N at zero, and the call ends with -5 unless a positive
        ' ADJ_FACT supplies the factor.
        Select Case MTRL_IDX
            ' Plastic always uses a 1.5 test factor and cannot be rated without a test pressure.
            Case 1
                If TP_OK Then
                    BASIS = 1
                    FAC_N = 1.5
                Else
                    BASIS = -1
                    Return -1.0
                End If
            Case 2
                If TP_OK Then

                    ' With a design pressure, the class index picks the factor; for example, class
                    ' 3 gives 1.4. A class outside 0 to 4 leaves FAC_N at zero, which leads to the
                    ' -5 return.
                    If DP_OK Then
                        Select Case CLASS_IDX
                            Case 0
                                FAC_N = 1.25
                            Case 1
                                FAC_N = 1.1
                            Case 2
                                FAC_N = 1.25
                            Case 3
                                FAC_N = 1.4
                            Case 4
                                FAC_N = 1.4
                        End Select
                        BASIS = 1
                    Else
                        ' Without a design pressure, the operating pressure picks one of two
                        ' tables. MOP 80 in class 3 uses 1.5 with basis 12, and MOP 250 in class 3
                        ' uses 2.0 with basis 13.
                        If (MOP < 100.0) Then
                            Select Case CLASS_IDX
                                Case 0
                                    FAC_N = 1.25
                                Case 1
                                    FAC_N = 1.25
                                Case 2
                                    FAC_N = 1.25
                                Case 3
                                    FAC_N = 1.5
                                Case 4
                                    FAC_N = 1.5
                            End Select
                            BASIS = 12
                        Else
                            Select Case CLASS_IDX
                                Case 0
                                    FAC_N = 1.25
                                Case 1
                                    FAC_N = 1.39
                                Case 2
                                    FAC_N = 1.67
                                Case 3
                                    FAC_N = 2.0
                                Case 4
                                    FAC_N = 2.5
                            End Select
                            BASIS = 13
                        End If
                        DESIGN_P = 0.0
                    End If
                Else
                    BASIS = -1
                    Return -1.0
                End If
            ' Cast iron needs no test pressure and uses a factor of 1.0, so K starts equal to TP.
            Case 3
                FAC_N = 1.0
        End Select

        ' Stores the table minimum before the user's adjustment can replace FAC_N.
        MIN_FACT = FAC_N

        ' A positive adjustment factor may only raise the factor. A value below the minimum asks
        ' the user to accept the minimum; if they do, FAC_N stays at the minimum and the override
        ' box is cleared, and if they refuse, the call returns -5. Zero or a negative value means
        ' no adjustment.
        If ADJ_FACT > 0.0 Then
            If (ADJ_FACT < FAC_N) Then
                If MsgBox("The Minimum Adjustment Factor Allowed By The Selected Calculation Method Is " & FAC_N & " - Use Minimum Allowed Factor.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Message...") = vbYes Then
                    CK_OVERRIDE.CheckState = CheckState.Unchecked
                Else
                    Return -5
                End If
            Else
                FAC_N = ADJ_FACT
            End If
        End If

        If FAC_N <> 0.0 Then
            K = TP / FAC_N
        Else
            Return -5
        End If

        ' Design pressure caps the test-based value. For example, steel in class 3 with TP 1000
        ' gives K = 1000 / 1.4 ≈ 714.3; with DESIGN_P 600, K becomes 600 and BASIS becomes 2, or 9
        ' when FAC_IDX is 2. If K is already below design pressure, the basis from the material
        ' step stays.
        If DP_OK Then
            If K > DESIGN_P Then
                K = DESIGN_P
                Select Case FAC_IDX
                    Case 0, 1, 3
                        BASIS = 2
                    Case 2
                        BASIS = 9
                End Select
            End If
        Else
            ' Without a design pressure, only steel rated on the operating-pressure tables
            ' continues. Plastic (basis 1) and cast iron (basis 0) return -2 here.
            Select Case BASIS
                Case 12, 13
                Case Else
                    BASIS = -2
                    Return -2
            End Select
        End If

        ' The regulator caps apply only for FAC_IDX 1 and 2, and each uses its own basis codes (4
        ' and 5, or 6 and 7). The cap lowers K only when K is above it, so a K of 40 stays 40
        ' under the 60 cap with its earlier basis.
        Select Case FAC_IDX
            Case 1
                Select Case REG_OK
                    Case 1
                        If K > 60.0 Then
                            K = 60.0
                            BASIS = 4
                        End If
                    Case 2                                   'Lim_Opr Selection
                        If K > 2.0 Then
                            K = 2.0
                            BASIS = 5
                        End If
                End Select
            Case 2
                Select Case REG_OK
                    Case 1
                        If K > 60.0 Then
                            K = 60.0
                            BASIS = 6
                        End If
                    Case 2                                   'Lim_Opr Selection
                        If K > 2.0 Then
                            K = 2.0
                            BASIS = 7
                        End If
                End Select
        End Select

        ' The joint option caps cast iron at 25 with basis 8. For every other material it aborts
        ' with -3, and BASIS keeps whatever value earlier steps gave it.
        Select Case MTRL_IDX
            Case 3
                If JOINT_OK Then                                        'CI Joint Upgrade Selection
                    If K > 25.0 Then
                        K = 25.0
                        BASIS = 8
                    End If
                End If
            Case Else
                If JOINT_OK Then
                    Return -3
                End If
        End Select

        ' For FAC_IDX 3, K is capped first by MSAOP and then by 2.0, so the 2.0 cap wins when both
        ' apply. For example, K 10 with MSAOP 5 becomes 5 with basis 14, then 2 with basis 15.
        Select Case FAC_IDX
            Case 3
                If K > MSAOP Then                                   'Limited by Parting Pressure of Pipe Joint Selection
                    K = MSAOP
                    BASIS = 14
                End If
                If K > 2.0 Then
                    K = 2.0
                    BASIS = 15
                End If
        End Select

        ' Code 102 caps by MAOP with basis 3, or 10 for FAC_IDX 2. Code 104 caps by MAOP but
        ' records basis 11 only for FAC_IDX 2; for other FAC_IDX values K drops while BASIS still
        ' names the earlier stage. Any other MAOP_OK value applies no MAOP cap.
        Select Case MAOP_OK
            Case 0
                If K > MAOP Then
                    K = MAOP
                    Select Case FAC_IDX
                        Case 0, 1, 3
                            BASIS = 3
                        Case 2
                            BASIS = 10
                    End Select
                End If
            Case -1
                If K > MAOP Then
                    K = MAOP
                    Select Case FAC_IDX
                        Case 2
                            BASIS = 11
                    End Select
                End If
        End Select

        ADJ_FACT = FAC_N

        Return K

    End Function

    ''' <summary>
    ''' Brings the material list in line with METHOD and FAC_IDX without clearing it, unless
    ''' CLEAR_OK is nonzero. Each entry is looked up by item data first, so calling this repeatedly
    ''' never creates duplicates.
    ''' </summary>
    Public Sub Set_DOT_Material(ByRef CLEAR_OK As Short)
        Dim id, item_data As Short
        With LST_MTRL
            If CLEAR_OK Then .Items.Clear()

            Dim item_found As Short

            ' Plastic is offered only for METHOD below 4. With a higher METHOD and no clearing, an
            ' existing Plastic entry is left in place, because this branch only adds.
            If METHOD < 4 Then
                item_found = 0
                item_data = 1
                For id = 0 To .Items.Count - 1
                    If (FNCT_LIST.Get_List_ItemData_Idx(LST_MTRL, id) = item_data) Then
                        item_found = 1
                        Exit For
                    End If
                Next id

                If item_found = 0 Then
                    .Items.Add(New FNCT_LIST.LISTITEM("Plastic", item_data))
                End If
            End If

            'Check for "Steel" in Material List Items else add
            item_found = 0
            ' Steel is offered for every method and facility type.
            item_data = 2
            For id = 0 To .Items.Count - 1
                If (FNCT_LIST.Get_List_ItemData_Idx(LST_MTRL, id) = item_data) Then
                    item_found = 1
                    Exit For
                End If
            Next id

            If item_found = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Steel", item_data))
            End If

            'Check method, line type, and material for options
            Select Case FAC_IDX
                ' Cast Iron appears only for FAC_IDX 2 and 3 and is removed for any other value,
                ' so switching FAC_IDX adds or drops it.
                Case 2, 3
                    item_found = 0
                    item_data = 3                'Check if Cast Iron is in Material List Items, if not add
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(LST_MTRL, id) = item_data) Then
                            item_found = 1
                            Exit For
                        End If
                    Next id

                    If item_found = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Cast Iron", item_data))
                    End If
                Case Else
                    item_data = 3        'Check if Cast Iron is in Material List Items, if so remove
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(LST_MTRL, id) = item_data) Then
                            ' Exit For right after RemoveAt keeps the loop from reaching an index
                            ' past the shortened list, because the loop's upper bound was fixed
                            ' before the removal. One removal is enough, since the add step never
                            ' creates duplicates.
                            .Items.RemoveAt(id)
                            Exit For
                        End If
                    Next id
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the checked option list. With CLEAR_OK nonzero it first unchecks every item and
    ''' then empties the list. It adds the FAC_IDX 2 entries and then runs the cast iron, steel and
    ''' base builders in that order.
    ''' </summary>
    Public Sub Set_DOT_Other(ByRef CLEAR_OK As Short)
        Dim id, item_data As Short

        With CK_LST_OTHER
            If CLEAR_OK Then
                For id = 0 To .Items.Count - 1
                    .SetItemChecked(id, False)
                Next id
                .Items.Clear()
            End If

            ' FAC_IDX 0, 1 and 3 add nothing here. Entries 301 and 303 are never removed by this
            ' method, so they go away only when CLEAR_OK clears the list.
            Select Case FAC_IDX
                Case 0, 1
                Case 2
                    Dim item_found As Short = 0
                    item_data = 301
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                            item_found = 1
                            Exit For
                        End If
                    Next id

                    If item_found = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Service Lines Not Equipped With Series Regulators Or Overpressure Protection Per 192.197(c)", item_data))
                    End If

                    item_found = 0
                    item_data = 303
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                            item_found = 1
                            Exit For
                        End If
                    Next id

                    If item_found = 0 Then
                        .Items.Add(New FNCT_LIST.LISTITEM("Limited By Parting Pressure Of Pipe Joint", item_data))
                    End If
                Case 3
            End Select
        End With
        ' The base builder runs last and with 0, so it does not clear what the earlier steps
        ' added. Its Add calls append 101, 102 and 104 after those entries, while its Insert calls
        ' put the 200s at the top.
        Set_DOT_OtherCI()
        Set_DOT_OtherSteel()
        Set_DOT_OtherBase(0)
    End Sub

    ''' <summary>
    ''' Ensures the options shared by every facility type (101, 102 and 104) are present. It then
    ''' adds or removes the 200-series entries that apply only when FAC_IDX is 0.
    ''' </summary>
    Public Sub Set_DOT_OtherBase(ByRef CLEAR_OK As Short)
        Dim id, item_data As Short

        With CK_LST_OTHER
            If CLEAR_OK Then .Items.Clear()

            Dim item_found As Short = 0
            item_data = 101                          'Check if Add Uprate Less 30 SMYS is in List Items, if not add
            For id = 0 To .Items.Count - 1
                If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                    item_found = 1
                    Exit For
                End If
            Next id

            If item_found = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Uprated Steel Pipeline To Less Than 30% SMYS Or Other Material", item_data))
            End If

            item_found = 0
            item_data = 102
            For id = 0 To .Items.Count - 1
                If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                    item_found = 1
                    Exit For
                End If
            Next id

            If item_found = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Operator Determined Maximum Safe Pressure", item_data))
            End If

            item_found = 0
            item_data = 104
            For id = 0 To .Items.Count - 1
                If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                    item_found = 1
                    Exit For
                End If
            Next id

            If item_found = 0 Then
                .Items.Add(New FNCT_LIST.LISTITEM("Highest Actual Operating Pressure In Accordance With 192.619(a)(3)", item_data))
            End If

            ' Each Insert(0) pushes earlier inserts down, so inserting 201, 202 and then 203
            ' leaves the top of the list as 203, 202, 201.
            Select Case FAC_IDX
                Case 0
                    item_found = 0
                    item_data = 201
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                            item_found = 1
                            Exit For
                        End If
                    Next id

                    If item_found = 0 Then
                        .Items.Insert(0, New FNCT_LIST.LISTITEM("Onshore Gathering Line First Subject To Part 192 After April 13, 2006", item_data))
                    End If

                    item_found = 0
                    item_data = 202
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                            item_found = 1
                            Exit For
                        End If
                    Next id

                    If item_found = 0 Then
                        .Items.Insert(0, New FNCT_LIST.LISTITEM("Onshore Transmission Line That Was Gathering Line Before March 15, 2006", item_data))
                    End If

                    item_found = 0
                    item_data = 203
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                            item_found = 1
                            Exit For
                        End If
                    Next id

                    If item_found = 0 Then
                        .Items.Insert(0, New FNCT_LIST.LISTITEM("Offshore Gathering Line", item_data))
                    End If
                ' For any FAC_IDX other than 0, the 200-series entries are removed one at a time.
                ' A code that is not present is simply skipped.
                Case Else
                    item_data = 201
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                            .Items.RemoveAt(id)
                            Exit For
                        End If
                    Next id

                    item_data = 202
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                            .Items.RemoveAt(id)
                            Exit For
                        End If
                    Next id

                    item_data = 203         'Check if Offshore Gathering line is in List Items
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                            .Items.RemoveAt(id)
                            Exit For
                        End If
                    Next id
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Keeps option 302 only for material 3 with FAC_IDX 2 and removes it for any other material.
    ''' For material 3 with another FAC_IDX, the list is left unchanged.
    ''' </summary>
    Public Sub Set_DOT_OtherCI()
        Dim id, item_data As Short

        With CK_LST_OTHER
            If MTRL_IDX = 3 Then
                Select Case FAC_IDX
                    Case 2
                        Dim item_found As Short = 0
                        item_data = 302                  'Check if Unreinforced Bell and Spigot Joint is in List Items, if not add,
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                item_found = 1
                                Exit For
                            End If
                        Next id

                        If item_found = 0 Then
                            .Items.Add(New FNCT_LIST.LISTITEM("Contains Unreinforced Bell And Spigot Joints", item_data))
                        End If
                End Select
            Else
                item_data = 302
                For id = 0 To .Items.Count - 1
                    If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                        .Items.RemoveAt(id)
                        Exit For
                    End If
                Next id
            End If
        End With
    End Sub

    ''' <summary>
    ''' For FAC_IDX 0 and 1, steel gets options 103 and 105 to 108, and also 111 when METHOD is 0,
    ''' while any other material has 103 to 114 removed. FAC_IDX 2 and 3 leave the list unchanged.
    ''' </summary>
    Public Sub Set_DOT_OtherSteel()
        Dim id, item_data As Short

        With CK_LST_OTHER
            Select Case FAC_IDX
                Case 0, 1
                    If MTRL_IDX = 2 Then
                        Dim item_found As Short = 0
                        ' Code 103 is the entry that makes Calc_MAOP_B318 set JOINT_OK.
                        item_data = 103                 'Check if Add Uprated > 30% SMYS is in List Items, if not add,
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                item_found = 1
                                Exit For
                            End If
                        Next id

                        If item_found = 0 Then
                            .Items.Add(New FNCT_LIST.LISTITEM("Uprated Steel Pipeline To 30% SMYS Or More", item_data))
                        End If

                        item_found = 0
                        ' The inserts run in the order 105, 106, 107, 108 and then 111, so the
                        ' list finally begins 111, 108, 107, 106, 105, followed by the earlier
                        ' entries.
                        item_data = 105                      'Check if Converted per 192.14 is in List Items, if not add
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                item_found = 1
                                Exit For
                            End If
                        Next id

                        If item_found = 0 Then
                            .Items.Insert(0, New FNCT_LIST.LISTITEM("Converted Under 192.14", item_data))
                        End If

                        item_found = 0
                        item_data = 106
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                item_found = 1
                                Exit For
                            End If
                        Next id

                        If item_found = 0 Then
                            .Items.Insert(0, New FNCT_LIST.LISTITEM("Offshore Non-Platform Segment", item_data))
                        End If

                        item_found = 0
                        item_data = 107
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                item_found = 1
                                Exit For
                            End If
                        Next id

                        If item_found = 0 Then
                            .Items.Insert(0, New FNCT_LIST.LISTITEM("Offshore Platform Or Pipe Riser Segment", item_data))
                        End If

                        item_found = 0
                        item_data = 108
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                item_found = 1
                                Exit For
                            End If
                        Next id

                        If item_found = 0 Then
                            .Items.Insert(0, New FNCT_LIST.LISTITEM("Inland Navigable Waters Platform Or Pipe Riser Segment", item_data))
                        End If


                        If METHOD = 0 Then
                            item_found = 0
                            item_data = 111
                            For id = 0 To .Items.Count - 1
                                If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                    item_found = 1
                                    Exit For
                                End If
                            Next id

                            If item_found = 0 Then
                                .Items.Insert(0, New FNCT_LIST.LISTITEM("Pipeline Meeting The Requirements Of 192.620 - Alternative Maximum Allowable Operating Pressure", item_data))
                            End If
                        End If

                    Else
                        ' The removal list also covers 112, 113 and 114, which this method never
                        ' adds. Each code is removed at most once, and an absent code is skipped.
                        item_data = 103
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                .Items.RemoveAt(id)
                                Exit For
                            End If
                        Next id

                        item_data = 105
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                .Items.RemoveAt(id)
                                Exit For
                            End If
                        Next id

                        item_data = 106
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                .Items.RemoveAt(id)
                                Exit For
                            End If
                        Next id

                        item_data = 107
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                .Items.RemoveAt(id)
                                Exit For
                            End If
                        Next id

                        item_data = 108
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                .Items.RemoveAt(id)
                                Exit For
                            End If
                        Next id

                        item_data = 111
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                .Items.RemoveAt(id)
                                Exit For
                            End If
                        Next id

                        item_data = 112
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                .Items.RemoveAt(id)
                                Exit For
                            End If
                        Next id

                        item_data = 113
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                .Items.RemoveAt(id)
                                Exit For
                            End If
                        Next id

                        item_data = 114
                        For id = 0 To .Items.Count - 1
                            If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                                .Items.RemoveAt(id)
                                Exit For
                            End If
                        Next id

                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Shows option 105 only for steel under the B31.8 wording and removes it for materials 1 and
    ''' 3. Any other material value leaves the list untouched.
    ''' </summary>
    Public Sub Set_B318_OtherSteel()
        Dim id, item_data As Short

        Select Case MTRL_IDX
            Case 1, 3
                With CK_LST_OTHER
                    item_data = 105
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = item_data) Then
                            .Items.RemoveAt(id)
                            Exit For
                        End If
                    Next id
                End With

            Case 2
                With CK_LST_OTHER
                    Dim item_found As Short
                    item_data = 105
                    item_found = 0
                    ' This search runs to the end of the list without exiting early. That is
                    ' harmless because the loop only sets a flag and removes nothing.
                    For id = 0 To .Items.Count - 1
                        If (FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, id) = 105) Then
                            item_found = 1
                        End If
                    Next id

                    ' Code 105 is shared with the "Converted Under 192.14" entry. If that entry is
                    ' already present, this text is not added, and the existing entry keeps its
                    ' wording.
                    If item_found = 0 Then
                        .Items.Insert(0, New FNCT_LIST.LISTITEM("Qualification Under 845.214 - Existing Or Converted Natural Gas Pipeline", 105))
                    End If
                End With
        End Select

    End Sub

End Class
