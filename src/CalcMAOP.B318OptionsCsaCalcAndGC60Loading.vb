Partial Class CalcMAOP
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the "other limiting condition" checklist for the facility type selected in LST_FAC.
    ''' When CLEAR_OK is nonzero, every item is unchecked and then removed. Without clearing, items
    ''' added for an earlier facility type stay in the list. Facility item data 1 adds codes 100 and
    ''' 101, and 2 adds 100, 101 and 104. Facility 0 and 3 add nothing here. The CI and base steps
    ''' always run afterwards.
    ''' </summary>
    Public Sub Set_B318_Other(ByRef CLEAR_OK As Short)
        Dim I, MATCH_OK, ARRAY_VAL, MAX_IDX As Short
        Dim CHECK_IDX As Long
        With CK_LST_OTHER
            If CLEAR_OK Then
                MAX_IDX = .Items.Count - 1
                For I = 0 To MAX_IDX
                    .SetItemChecked(I, False)
                Next I
                .Items.Clear()
            End If

            ' Each add below first scans the list for an item with the same item data, so repeated
            ' calls never create duplicates.
            Select Case Get_List_Itemdata(LST_FAC)
                Case 0
                Case 1 'Distribution System - Gas

                    ' MATCH_OK ends as 1 only if the scan finds ARRAY_VAL already present, and the
                    ' add is skipped in that case.
                    MATCH_OK = 0
                    ARRAY_VAL = 100
                    MAX_IDX = .Items.Count - 1
                    For I = 0 To MAX_IDX
                        CHECK_IDX = Get_List_ItemData_Idx(CK_LST_OTHER, I)
                        If CHECK_IDX = ARRAY_VAL Then
                            MATCH_OK = 1
                            Exit For
                        End If
                    Next I
                    If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Service Lines Not Equipped With Series Regulators Or Overpressure Protection Per 845.243", ARRAY_VAL))

                    MATCH_OK = 0
                    ARRAY_VAL = 101
                    MAX_IDX = .Items.Count - 1
                    For I = 0 To MAX_IDX
                        CHECK_IDX = Get_List_ItemData_Idx(CK_LST_OTHER, I)
                        If CHECK_IDX = ARRAY_VAL Then
                            MATCH_OK = 1
                            Exit For
                        End If
                    Next I
                    If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Service Regulators Not Meeting 845.241 And Not Equipped With Overpressure Protection Per 845.242", ARRAY_VAL))

                ' Facility 2 gets the same two service entries as facility 1, plus code 104.
                Case 2

                    MATCH_OK = 0
                    ARRAY_VAL = 100
                    MAX_IDX = .Items.Count - 1
                    For I = 0 To MAX_IDX
                        CHECK_IDX = Get_List_ItemData_Idx(CK_LST_OTHER, I)
                        If CHECK_IDX = ARRAY_VAL Then
                            MATCH_OK = 1
                            Exit For
                        End If
                    Next I
                    If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Service Lines Not Equipped With Series Regulators Or Overpressure Protection Per 845.243", ARRAY_VAL))

                    MATCH_OK = 0
                    ARRAY_VAL = 101
                    MAX_IDX = .Items.Count - 1
                    For I = 0 To MAX_IDX
                        CHECK_IDX = Get_List_ItemData_Idx(CK_LST_OTHER, I)
                        If CHECK_IDX = ARRAY_VAL Then
                            MATCH_OK = 1
                            Exit For
                        End If
                    Next I
                    If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Service Regulators Not Meeting 845.241 And Not Equipped With Overpressure Protection Per 845.242", ARRAY_VAL))

                    MATCH_OK = 0
                    ARRAY_VAL = 104
                    MAX_IDX = .Items.Count - 1
                    For I = 0 To MAX_IDX
                        CHECK_IDX = Get_List_ItemData_Idx(CK_LST_OTHER, I)
                        If CHECK_IDX = ARRAY_VAL Then
                            MATCH_OK = 1
                            Exit For
                        End If
                    Next I
                    If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Limited By Parting Pressure Of Pipe Joint", ARRAY_VAL))

                Case 3

            End Select
        End With

        ' The order matters: the cast-iron entry depends on MTRL_IDX, and the base entry is added
        ' last with CLEAR_OK 0 so it does not wipe what was just built.
        Call Set_B318_OtherCI()
        Call Set_B318_OtherBase(0)

    End Sub

    ''' <summary>
    ''' Keeps code 103 in step with the current material, for facility 2 only. When MTRL_IDX is 3
    ''' the entry is added if it is absent. For any other material the first item carrying 103 is
    ''' removed. For other facility types the list is left untouched, so a 103 added earlier stays.
    ''' MTRL_IDX is form state and must already hold the chosen material before this runs.
    ''' </summary>
    Public Sub Set_B318_OtherCI()
        Dim I, MATCH_OK, ARRAY_VAL, MAX_IDX As Short
        Dim CHECK_IDX As Long
        If Get_List_Itemdata(LST_FAC) <> 2 Then Exit Sub
        With CK_LST_OTHER
            If MTRL_IDX = 3 Then
                MATCH_OK = 0
                ARRAY_VAL = 103
                MAX_IDX = .Items.Count - 1
                For I = 0 To MAX_IDX
                    CHECK_IDX = Get_List_ItemData_Idx(CK_LST_OTHER, I)
                    If CHECK_IDX = ARRAY_VAL Then
                        MATCH_OK = 1
                        Exit For
                    End If
                Next I
                If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Contains Bell And Spigot Joints Not Equipped With Bell Joint Clamps Or Effective Leak Sealing Device", ARRAY_VAL))
            Else
                ARRAY_VAL = 103
                MAX_IDX = .Items.Count - 1
                ' Exit For right after RemoveAt stops the loop before it reaches indexes that
                ' shifted down after the removal.
                For I = 0 To MAX_IDX
                    CHECK_IDX = Get_List_ItemData_Idx(CK_LST_OTHER, I)
                    If CHECK_IDX = ARRAY_VAL Then
                        .Items.RemoveAt(I)
                        Exit For
                    End If
                Next I
            End If
        End With
    End Sub

    ''' <summary>
    ''' Ensures code 102 is in the checklist whatever the facility type. It is added only if no item
    ''' already carries that item data. A nonzero CLEAR_OK empties the list first, and unlike
    ''' Set_B318_Other it does not uncheck items before clearing.
    ''' </summary>
    Public Sub Set_B318_OtherBase(ByRef CLEAR_OK As Short)
        Dim I, MATCH_OK, ARRAY_VAL, MAX_IDX As Short
        Dim CHECK_IDX As Long
        With CK_LST_OTHER
            If CLEAR_OK Then
                .Items.Clear()
            End If
            MATCH_OK = 0
            ARRAY_VAL = 102
            MAX_IDX = .Items.Count - 1
            For I = 0 To MAX_IDX
                CHECK_IDX = Get_List_ItemData_Idx(CK_LST_OTHER, I)
                If CHECK_IDX = ARRAY_VAL Then
                    MATCH_OK = 1
                    Exit For
                End If
            Next I
            If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Operator Determined Maximum Safe Pressure", ARRAY_VAL))

        End With
    End Sub

    ''' <summary>
    ''' Fills the material list. Codes 1 and 2 are always present. Code 3 is offered only when
    ''' LST_FAC item data is 2 or 3, and is removed otherwise. Without CLEAR_OK, existing entries
    ''' are kept and the item-data scan prevents duplicates. Because of that, switching facility
    ''' type can add or drop the code 3 entry in place.
    ''' </summary>
    Public Sub Set_B318_Material(ByRef CLEAR_OK As Short)
        Dim I, MATCH_OK, ARRAY_VAL, MAX_IDX As Short
        Dim CHECK_IDX As Long

        With LST_MTRL
            If CLEAR_OK Then
                .Items.Clear()
            End If

            MATCH_OK = 0
            ARRAY_VAL = 1
            MAX_IDX = .Items.Count - 1
            For I = 0 To MAX_IDX
                CHECK_IDX = Get_List_ItemData_Idx(LST_MTRL, I)
                If CHECK_IDX = ARRAY_VAL Then
                    MATCH_OK = 1
                    Exit For
                End If
            Next I
            If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Plastic", ARRAY_VAL))

            MATCH_OK = 0
            ARRAY_VAL = 2
            MAX_IDX = .Items.Count - 1
            For I = 0 To MAX_IDX
                CHECK_IDX = Get_List_ItemData_Idx(LST_MTRL, I)
                If CHECK_IDX = ARRAY_VAL Then
                    MATCH_OK = 1
                    Exit For
                End If
            Next I
            If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Steel", ARRAY_VAL))

            Select Case Get_List_Itemdata(LST_FAC)
                Case 2, 3
                    MATCH_OK = 0
                    ARRAY_VAL = 3
                    MAX_IDX = .Items.Count - 1
                    For I = 0 To MAX_IDX
                        CHECK_IDX = Get_List_ItemData_Idx(LST_MTRL, I)
                        If CHECK_IDX = ARRAY_VAL Then
                            MATCH_OK = 1
                            Exit For
                        End If
                    Next I
                    If MATCH_OK = 0 Then .Items.Add(New LISTITEM("Cast Iron", ARRAY_VAL))
                Case Else
                    ARRAY_VAL = 3
                    MAX_IDX = .Items.Count - 1
                    For I = 0 To MAX_IDX
                        CHECK_IDX = Get_List_ItemData_Idx(LST_MTRL, I)
                        If CHECK_IDX = ARRAY_VAL Then
                            .Items.RemoveAt(I)
                            Exit For
                        End If
                    Next I

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Reruns the calculation through the Calculate button's click handler when CALC_OK shows a
    ''' result is on screen. Otherwise it clears the outputs, so a unit change never leaves a stale
    ''' answer.
    ''' </summary>
    Public Sub CK_Calc()
        If CALC_OK <> 0 Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If
    End Sub

    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        ' Form_Key_Press_Clear returning 13 means Enter was pressed, which triggers the
        ' recalculate-or-clear step; other keys fall through to that helper's own handling.
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS1.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS2.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS3.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS3.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS4_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS4.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS4.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS5_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS5.SelectedIndexChanged
        ' This unit list also supplies the unit labels shown beside the HOP and MSP values, so
        ' both labels follow its text before the form is cleared.
        UNITS_HOP.Text = UNIT_LST_PUS5.Text
        UNITS_MSP.Text = UNIT_LST_PUS5.Text
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS5.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS6_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS6.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS6.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    ''' <summary>
    ''' Loads a saved calculation file into the screen. Fields are read in a fixed order that the
    ''' VERNO value changes: MSP needs VERNO &gt; 0; HOP and a numeric method need VERNO &gt; 1; the
    ''' override flag and factor need VERNO &gt; 2. Under On Error Resume Next a read or parse error
    ''' is skipped, so a short or damaged file leaves the remaining controls as they were. Errors
    ''' are raised again only for the checklist step after the file is closed.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByRef VERNO As Short)

        Dim INP_LINE As String = ""

        On Error Resume Next

        Dim K As Short

        Dim VAR_COUNT As Short

        Dim TEMP_DEV As Short

        Dim I As Short

        Dim MAXPASS_AR() As Short

        Dim PASS As Single = 0

        ' CALC_OK is reset so the Clear_Form call at the end clears results instead of
        ' recalculating from half-loaded inputs.
        CALC_OK = 0

        K = FreeFile()

        FileOpen(K, DATAFILE, OpenMode.Input)
        ' The first field is read and the rest of that line is then discarded by LineInput,
        ' leaving the reader at the dates.
        Input(K, INP_LINE)
        INP_LINE = LineInput(K)

        Input(K, INP_LINE)
        ' Dates are parsed and written with the invariant culture, so a file reads the same
        ' whatever the machine's regional settings.
        DAT_IDATE.Text = DateTime.Parse(INP_LINE, System.Globalization.CultureInfo.InvariantCulture).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)

        Input(K, INP_LINE)
        DAT_TDATE.Text = DateTime.Parse(INP_LINE, System.Globalization.CultureInfo.InvariantCulture).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Input(K, PASS) : DAT_MAXIOP.Text = Format(PASS, "0.##########")

        Dim TEMP_FLT As Single
        ' The test pressure is read here but held in TEMP_FLT until the end. In older files its
        ' target control depends on CK_UNK_TP, which is stored later in the file.
        Input(K, TEMP_FLT)
        Input(K, PASS) : DAT_DP.Text = Format(PASS, "0.##########")

        Input(K, PASS) : DAT_YTP.Text = Format(PASS, "0.##########")

        Input(K, PASS) : DAT_MSAOP.Text = Format(PASS, "0.##########")

        If VERNO > 0 Then
            Input(K, PASS) : DAT_MSP.Text = Format(PASS, "0.##########")
        End If

        If VERNO > 1 Then
            Input(K, PASS) : DAT_HOP.Text = Format(PASS, "0.##########")
        End If

        INP_LINE = LineInput(K)
        ' Set_List reports no match for a diameter that is not a list entry, and the raw text is
        ' then kept as typed.
        If Not Set_List(DAT_LST_OD, INP_LINE) Then DAT_LST_OD.Text = INP_LINE


        INP_LINE = LineInput(K)
        Set_List(UNIT_LST_DUS, INP_LINE)

        INP_LINE = LineInput(K) : Set_List(UNIT_LST_PUS5, INP_LINE)

        INP_LINE = LineInput(K)
        Set_List(UNIT_LST_PUS4, INP_LINE)

        INP_LINE = LineInput(K)
        Set_List(UNIT_LST_PUS1, INP_LINE)

        INP_LINE = LineInput(K)
        Set_List(UNIT_LST_PUS2, INP_LINE)

        INP_LINE = LineInput(K)
        Set_List(UNIT_LST_PUS3, INP_LINE)

        INP_LINE = LineInput(K)
        Set_List(UNIT_LST_PUS6, INP_LINE)

        If VERNO > 1 Then
            Input(K, PASS)
            ' From version 2 on the method is stored as its item data; older files store text that
            ' Map_MAOP_Method turns into that item data.
            Set_List_Itemdata(LST_METHOD, CShort(PASS))
        Else
            INP_LINE = LineInput(K)
            PASS = Map_MAOP_Method(INP_LINE)
            Set_List_Itemdata(LST_METHOD, CShort(PASS))
        End If


        INP_LINE = LineInput(K)
        ' Facility, material and class are restored by their displayed text, so the entries must
        ' already exist in those lists.
        Set_List(LST_FAC, INP_LINE)

        INP_LINE = LineInput(K)
        Set_List(LST_MTRL, INP_LINE)

        INP_LINE = LineInput(K)
        Set_List(LST_CLASS, INP_LINE)

        ' VAR_COUNT is the number of checked condition codes that follow. ReDim gives VAR_COUNT +
        ' 1 slots, of which only the first VAR_COUNT are filled. A count of 0 reads no codes.
        Input(K, VAR_COUNT)
        ReDim MAXPASS_AR(VAR_COUNT)
        For TEMP_DEV = 0 To VAR_COUNT - 1
            Input(K, MAXPASS_AR(TEMP_DEV))
        Next

        ' Check states are stored as numbers and cast straight to CheckState, so 0, 1 and 2 map to
        ' unchecked, checked and indeterminate.
        Input(K, PASS) : CK_UNK_ID.CheckState = CInt(PASS)
        Input(K, PASS) : CK_UNK_TP.CheckState = CInt(PASS)
        Input(K, PASS) : CK_UNK_DP.CheckState = CInt(PASS)
        Input(K, PASS) : CK_UNK_YTP.CheckState = CInt(PASS)

        If VERNO < 1 Then
            ' Files older than version 1 carry one extra value at this point, which is read only
            ' to keep the later fields aligned.
            Input(K, PASS)
        End If

        If VERNO > 2 Then
            Input(K, PASS) : CK_OVERRIDE.CheckState = CInt(PASS)
            ' The stored factor is always read to keep the position, but it reaches DAT_ADJF only
            ' when the override flag just restored is checked.
            Input(K, PASS)
            If CK_OVERRIDE.Checked = True Then
                DAT_ADJF.Text = Format(PASS, "0.##########")
            End If
        End If

        LOCAL_TITLE = LineInput(K)
        LOCAL_PROJECT = LineInput(K)
        LOCAL_PREPARED = LineInput(K)
        LOCAL_REVIEWED = LineInput(K)

        ' Notes_IO reads from the same open file number, so the notes must be the last block read
        ' before the file is closed.
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(K)

        FileClose(K)

        On Error GoTo 0
        With CK_LST_OTHER
            ' The saved codes are matched against each checklist item's item data, not its
            ' position. The list must therefore already hold the entries for the current facility
            ' and material, and codes with no matching item are ignored.
            For I = 0 To .Items.Count - 1
                For TEMP_DEV = 0 To VAR_COUNT - 1
                    If MAXPASS_AR(TEMP_DEV) = Get_List_ItemData_Idx(CK_LST_OTHER, I) Then
                        .SetItemChecked(I, True)
                        Exit For
                    End If
                Next TEMP_DEV
            Next I
        End With

        If VERNO > 1 Then
            DAT_TP.Text = Format(TEMP_FLT, "0.##########")
        Else
            ' In files before version 2, a checked unknown-test-pressure box means the stored
            ' pressure goes to HOP and condition 104 is checked. Otherwise it is the test
            ' pressure.
            If CK_UNK_TP.Checked = True Then
                With CK_LST_OTHER
                    For I = 0 To .Items.Count - 1
                        Select Case Get_List_ItemData_Idx(CK_LST_OTHER, I)
                            Case 104
                                CK_LST_OTHER.SetItemChecked(I, True)
                            Case Else

                        End Select
                    Next I
                    DAT_HOP.Text = Format(TEMP_FLT, "0.##########")
                End With
            Else
                DAT_TP.Text = Format(TEMP_FLT, "0.##########")
            End If
        End If

        Call Clear_Form()
    End Sub

    Private Sub CK_LST_OTHER_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CK_LST_OTHER.MouseUp
    End Sub

    Private Sub CalcMAOP_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LST_METHOD.Focus()
    End Sub

    ''' <summary>
    ''' Works out the maximum operating pressure. A material branch first picks a minimum adjustment
    ''' factor and a starting BASIS code, or rejects the inputs. Option, user factor, design
    ''' pressure, regulator, option, MSAOP and MOP limits then apply in that order. Each limit that
    ''' lowers the result overwrites BASIS, so the caller sees the last binding limit. BASIS and
    ''' ADJ_FACT are written back through ByRef. A negative return from -1 to -7 marks rejected
    ''' inputs instead of a pressure.
    ''' </summary>
    Private Function Calc_MOP_CSA(ByRef METHOD_IDX As Short, ByRef FAC_IDX As Short, ByRef MTRL_IDX As Short, ByRef CLASS_IDX As Short, ByRef TP As Single, ByRef DESIGN_P As Single, ByRef IOP As Single, ByRef MOP As Single, ByRef MSAOP As Single, ByRef OPT_IDX As Short, ByRef MAOP_OK As Short, ByRef REG_OK As Short, ByRef ADJ_FACT As Single, ByRef BASIS As Short) As Single
        BASIS = 0
        Dim PASS, MIN_ALLOWED As Single
        Dim TEMPDEVICE As String = "PUS"
        Dim FROM_UNIT As String = "KPA"
        Dim TEMPFACT As Single = 0.0#

        PASS = 0.0#
        MIN_ALLOWED = 0.0#

        ' Thresholds below compare a pressure divided by this Calc_Fact result against fixed
        ' numbers, and caps multiply fixed numbers by it. All those constants are therefore on the
        ' scale this factor converts to.
        Dim CONVERSION_FACTOR As Single = Calc_Fact(TEMPDEVICE, FROM_UNIT, TEMPFACT)

        Select Case MTRL_IDX
            Case 1
                Select Case FAC_IDX
                    Case 0
                        ' Material 1, facility 0: the test pressure must lie between 1.25 and 2
                        ' times design pressure. For example, design 400 accepts test 500 to 800;
                        ' anything outside returns -2.
                        If TP < DESIGN_P * 1.25 Or TP > DESIGN_P * 2# Then
                            Calc_MOP_CSA = -2
                            Exit Function
                        End If
                        MIN_ALLOWED = 1.25
                        BASIS = 16
                    Case 1
                        If TP / CONVERSION_FACTOR < 350 Or TP > DESIGN_P * 2# Then
                            Calc_MOP_CSA = -3
                            Exit Function
                        End If
                        MIN_ALLOWED = 1.4
                        BASIS = 15
                End Select
            Case 2
                ' For steel, a pressure above the 700 threshold takes its minimum factor from the
                ' class: 1.25 for classes 1 and 2, 1.4 for classes 3 and 4. Another class leaves
                ' it at 0.
                If IOP / CONVERSION_FACTOR > 700.0001 Then
                    BASIS = 1
                    Select Case CLASS_IDX
                        Case 1
                            MIN_ALLOWED = 1.25
                        Case 2
                            MIN_ALLOWED = 1.25
                        Case 3
                            MIN_ALLOWED = 1.4
                        Case 4
                            MIN_ALLOWED = 1.4
                    End Select
                Else
                    Select Case FAC_IDX
                        Case 0
                            If TP / CONVERSION_FACTOR > 1400# Then
                                Calc_MOP_CSA = -1
                                Exit Function
                            End If
                            ' At or below the threshold with facility 0, the starting result is
                            ' the fixed 700 cap and the minimum factor is 0. BASIS only records
                            ' whether the test pressure reached 700.
                            PASS = 700# * CONVERSION_FACTOR
                            If TP / CONVERSION_FACTOR < 700# Then
                                BASIS = 6
                            Else
                                BASIS = 5
                            End If
                            MIN_ALLOWED = 0
                        Case 1
                            ' Steel facility 1 needs a test pressure of at least 700 that does not
                            ' exceed design pressure, or the result is -6.
                            If TP / CONVERSION_FACTOR < 700# Or TP > DESIGN_P Then
                                Calc_MOP_CSA = -6
                                Exit Function
                            End If
                            BASIS = 7
                            MIN_ALLOWED = 1.4
                    End Select
                End If
        End Select

        Select Case OPT_IDX
            Case 402
                If IOP / CONVERSION_FACTOR > 700# Then
                    MIN_ALLOWED = 1.4
                    BASIS = 2
                End If
            Case 408 To 411
                ' Options 408 to 411 reject low test pressures with -4 or -5. Below an operating
                ' pressure of 3.5, the result starts as IOP. That value survives only if no
                ' minimum factor is set, because a nonzero factor replaces PASS further down.
                If IOP / CONVERSION_FACTOR < 3.5 Then
                    If TP / CONVERSION_FACTOR < 70# Then
                        Calc_MOP_CSA = -4
                        Exit Function
                    End If
                    PASS = IOP
                    BASIS = 17
                Else
                    If TP / CONVERSION_FACTOR < 340 Then
                        Calc_MOP_CSA = -5
                        Exit Function
                    End If
                    MIN_ALLOWED = 1.5
                    BASIS = 17
                End If
            Case Else
        End Select
        ' min_fact keeps the method's own minimum before any user factor can replace it.
        min_fact = MIN_ALLOWED
        ' A user factor of 0 or less means none was given. A factor below the minimum asks the
        ' user: Yes drops the override and continues with the minimum, and No returns -7. A larger
        ' factor replaces the minimum.
        If ADJ_FACT > 0.0# Then
            If ADJ_FACT < MIN_ALLOWED Then
                If MsgBox("The Minimum Adjustment Factor Allowed By The Selected Calculation Method Is " & MIN_ALLOWED & " - Use Minimum Allowed Factor.", vbQuestion + vbYesNo, "LantaNia Message...") = vbYes Then
                    CK_OVERRIDE.CheckState = CheckState.Unchecked
                Else
                    Calc_MOP_CSA = -7
                    Exit Function
                End If
            Else
                MIN_ALLOWED = ADJ_FACT 'Use User Request
            End If
        End If

        ' With a factor, the result is test pressure divided by it. For example, test 1400 with
        ' factor 1.4 gives 1000. A zero factor keeps the fixed value set earlier.
        If MIN_ALLOWED <> 0.0# Then PASS = TP / MIN_ALLOWED

        ' Design pressure is an upper limit. For example, 1000 against design 900 becomes 900,
        ' with BASIS 3 for steel without option 402. For material 1, facility 0 the result is
        ' instead reset to 0.8 times the test pressure.
        If PASS > DESIGN_P Then
            PASS = DESIGN_P
            Select Case MTRL_IDX
                Case 1
                    Select Case FAC_IDX
                        Case 0
                            PASS = TP * 0.8
                            MIN_ALLOWED = 1.25
                            BASIS = 16
                        Case 1
                            BASIS = 18
                    End Select
                Case 2
                    Select Case OPT_IDX
                        Case 402
                            BASIS = 4
                        Case Else
                            BASIS = 3
                    End Select
            End Select
        End If

        ' Regulator flag 1 caps at 860 and flag 2 at 14, both on the factor's scale; other flag
        ' values leave the result alone.
        Select Case REG_OK
            Case 1
                If PASS / CONVERSION_FACTOR > 860# Then
                    PASS = 860 * CONVERSION_FACTOR
                    BASIS = 8
                End If
            Case 2
                If PASS / CONVERSION_FACTOR > 14# Then
                    PASS = 14 * CONVERSION_FACTOR
                    BASIS = 9
                End If
        End Select

        ' Options 408 to 411 each cap the result at their own fixed limit, and each records its
        ' own BASIS.
        Select Case OPT_IDX
            Case 408
                If PASS / CONVERSION_FACTOR > 450# Then
                    PASS = 450 * CONVERSION_FACTOR
                    BASIS = 10
                End If
            Case 409
                If PASS / CONVERSION_FACTOR > 140# Then
                    PASS = 140 * CONVERSION_FACTOR
                    BASIS = 11
                End If
            Case 410
                If PASS / CONVERSION_FACTOR > 14# Then
                    PASS = 14 * CONVERSION_FACTOR
                    BASIS = 12
                End If
            Case 411
                If PASS / CONVERSION_FACTOR > 860# Then
                    PASS = 860 * CONVERSION_FACTOR
                    BASIS = 13
                End If
            Case Else
        End Select

        ' An MSAOP of 0 means no such limit; any other value caps the result.
        If MSAOP <> 0 Then
            If PASS > MSAOP Then
                PASS = MSAOP
                BASIS = 14
            End If
        End If

        ' MAOP_OK values -1 and 0 cap the result at MOP with different BASIS codes. Any other
        ' value skips this limit.
        Select Case MAOP_OK
            Case -1
                If PASS > MOP Then
                    PASS = MOP
                    BASIS = 20
                End If
            Case 0
                If PASS > MOP Then
                    PASS = MOP
                    BASIS = 21
                End If
            Case Else
        End Select

        ' The factor actually used is returned through ADJ_FACT. This is the user factor when
        ' accepted, otherwise the minimum, and 0 when only fixed limits applied.
        ADJ_FACT = MIN_ALLOWED

        Calc_MOP_CSA = PASS

    End Function

    ''' <summary>
    ''' Switches the screen to this calculation method. It relabels the outputs and loads the
    ''' facility list, with distribution as item data 1 and non-distribution as 0. It reloads
    ''' materials and classes while keeping their selections, enables design pressure input, and
    ''' hides the inputs this method does not use. Finally it calls the dependent handlers directly
    ''' so the rest of the form matches.
    ''' </summary>
    Public Sub Setup_CSA()
        LBL_MSP.Text = "Operator Established MOP:"
        LBL_MAOP.Text = "Maximum Operating Pressure:"

        LST_FAC.Visible = True
        LBL_FAC.Visible = True
        Dim temp_str As String
        With LST_FAC
            .Items.Clear()
            .Items.Add(New LISTITEM("Distribution System - Gas", 1))
            .Items.Add(New LISTITEM("Non-Distribution System - Gas", 0))
        End With

        ' FAC_IDX is read after the list is refilled so the material list built next matches the
        ' facility now selected.
        FAC_IDX = Get_List_Itemdata(LST_FAC)

        Call Set_CSA_Material(1)
        ' The material list is rebuilt first, and the selection is then restored from MTRL_IDX by
        ' item data.
        Call Set_List_Itemdata(LST_MTRL, MTRL_IDX)

        With LST_CLASS
            ' The class text is saved before clearing and reselected afterwards, so a chosen class
            ' survives the rebuild.
            temp_str = .Text
            .Items.Clear()
            .Items.Add(New LISTITEM("Class 1", 1))
            .Items.Add(New LISTITEM("Class 2", 2))
            .Items.Add(New LISTITEM("Class 3", 3))
            .Items.Add(New LISTITEM("Class 4", 4))
        End With
        Call Set_List(LST_CLASS, temp_str)

        CMD_DFACT.Enabled = True
        DAT_DP.Enabled = True
        Call Set_Calc(DAT_DP, 0, 0, TT)

        ' The unknown-value boxes are unchecked as well as hidden, so no hidden check state can
        ' affect a later calculation.
        CK_UNK_YTP.Checked = False : CK_UNK_YTP.Visible = False
        CK_UNK_DP.Checked = False : CK_UNK_DP.Visible = False
        CK_UNK_TP.Checked = False : CK_UNK_TP.Visible = False

        DAT_YTP.Visible = False
        LBL_YTP.Visible = False
        UNIT_LST_PUS2.Visible = False

        DAT_LST_OD.Visible = False
        LBL_OD.Visible = False
        UNIT_LST_DUS.Visible = False

        DAT_MSAOP.Visible = False
        LBL_MSAOP.Visible = False
        UNIT_LST_PUS3.Visible = False

        Call CK_UNK_TP_CheckStateChanged(CK_UNK_TP, New EventArgs())
        ' The checklist handler is fed a synthetic event for item 0 when CK_LST_OTHER holds one (it
        ' is empty when this is the first method picked in a new window).
        If CK_LST_OTHER.Items.Count > 0 Then Call CK_LST_OTHER_ItemCheck(CK_LST_OTHER, New System.Windows.Forms.ItemCheckEventArgs(0, System.Windows.Forms.CheckState.Unchecked, CK_LST_OTHER.GetItemCheckState(0)))
    End Sub

End Class
