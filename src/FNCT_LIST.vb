Partial Module FNCT_LIST
    ''' <summary>
    ''' Category codes step by 100 and are declared as Short, so the largest, 2000, stays well
    ''' inside the Short range.
    ''' </summary>
    Public Const UNIT_LUS As Short = 100
    Public Const UNIT_HVUS As Short = 200
    Public Const UNIT_PUS As Short = 300
    Public Const UNIT_QUS As Short = 400
    Public Const UNIT_VOLUS As Short = 500
    Public Const UNIT_MUUS As Short = 600
    Public Const UNIT_TUS As Short = 700
    Public Const UNIT_VELUS As Short = 800
    Public Const UNIT_AUS As Short = 900
    Public Const UNIT_DENSITY As Short = 1000
    Public Const UNIT_WTUS As Short = 1100
    Public Const UNIT_WTLUS As Short = 1200
    Public Const UNIT_DENSITYWT As Short = 1300
    Public Const UNIT_TIMEUS As Short = 1400
    Public Const UNIT_JTUS As Short = 1500
    Public Const UNIT_ENERGY As Short = 1600
    Public Const UNIT_XUS As Short = 1700
    Public Const UNIT_POWER As Short = 1800
    Public Const UNIT_MOMENT As Short = 1900
    Public Const UNIT_ENTHALPY As Short = 2000

    '*** MAKE_LIST_MOE ***************************************************************

    Public Sub Make_List_MOE(ByRef LST As ComboBox, ByRef UNITS As String, ByRef PE_OK As Short)

        ' Calc_Fact's result for "PUS" into UNITS is inverted so the fixed values below can be
        ' multiplied rather than divided. If Calc_Fact returned 2, FACT would be 0.5 and 21000
        ' would be listed as "10500".
        Dim FACT As Single = 1 / Calc_Fact("PUS", UNITS, 0) ' get the conversion factor

        LST.Items.Clear()
        ' PE_OK is a Short used as a flag, so any nonzero value adds these three low values first.
        ' The list then has five entries instead of two, which shifts the index of every later
        ' entry.
        If PE_OK Then
            LST.Items.Add(Format(21000 * FACT, "0"))
            LST.Items.Add(Format(27000 * FACT, "0"))
            LST.Items.Add(Format(28000 * FACT, "0"))
        End If
        ' Format "0" rounds each converted value to a whole number, so any fractional part from
        ' the factor is dropped from the displayed text.
        LST.Items.Add(Format(29000000 * FACT, "0"))
        LST.Items.Add(Format(30000000 * FACT, "0"))

    End Sub
    '*** MAKE_LIST_SMYS *************************************************************

    Public Sub Make_List_SMYS(ByRef LST As ComboBox, ByRef UNITS As String, ByRef NA_OK As Short, ByRef DEC_DAT As Short)

        Dim FACT As Single = 1 / Calc_Fact("PUS", UNITS, 0) ' get the conversion factor
        Dim DEC_LST As Short

        LST.Items.Clear()
        ' A DEC_DAT of -1 asks for zero decimals. Any other value goes to FDec unchanged to build
        ' the format string.
        If DEC_DAT = -1 Then
            DEC_LST = 0
        Else
            DEC_LST = DEC_DAT
        End If

        ' When NA_OK is nonzero, the "0 - N/A" entry takes index 0 and moves all thirteen numeric
        ' entries down by one. Code that picks entries by position must allow for this.
        If NA_OK Then
            LST.Items.Add("0 - N/A")
        End If
        LST.Items.Add(Format(24000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(25000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(30000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(35000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(42000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(46000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(52000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(56000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(60000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(65000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(70000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(80000 * FACT, FDec(DEC_LST)))
        LST.Items.Add(Format(100000 * FACT, FDec(DEC_LST)))

    End Sub
    '*** SET_LIST *******************************************************************

    Public Function Set_List(ByRef LST As Object, ByRef VALUE As String) As Short

        ' LST is late bound. Assigning Text makes a ComboBox select the item whose text matches,
        ' and SelectedIndex stays -1 when nothing matches.
        LST.text = VALUE
        Set_List = LST.selectedindex

        ' On no match the result becomes 0, and the first item is selected only when one exists.
        ' An empty list therefore also returns 0, even though nothing is selected.
        If Set_List < 0 Then
            Set_List = 0
            If LST.ITEMS.COUNT > 0 Then
                LST.selectedindex = Set_List
            End If
        End If
    End Function
    '*** GET_LIST_ITEMDATA ***************************************************************

    Public Function Get_List_Itemdata(ByRef LST As ComboBox) As Long

        ' -1 is returned when nothing is selected. Otherwise the itemdata member is read late
        ' bound from the selected item object, so items must expose such a member.
        Get_List_Itemdata = -1

        With LST
            If (.SELECTEDINDEX <> -1) Then
                Get_List_Itemdata = .ITEMS.ITEM(.SELECTEDINDEX).itemdata
            End If
        End With

        Exit Function

    End Function
    '*** GET_CHECKEDLIST_ITEMDATA ***************************************************************

    Public Function Get_CheckedList_Itemdata(ByRef LST As CheckedListBox) As Long

        ' This follows the same -1 default and late-bound itemdata read as Get_List_Itemdata,
        ' applied to a CheckedListBox.
        Get_CheckedList_Itemdata = -1

        With LST
            If (.SELECTEDINDEX <> -1) Then
                Get_CheckedList_Itemdata = .ITEMS.ITEM(.SELECTEDINDEX).itemdata
            End If
        End With

        Exit Function

    End Function
    '*** READ_SIZE_TABLE ************************************************************

    Public Function Read_Size_Table(ByRef FILENAME As String, ByRef PB As Single, ByRef TB As Single, ByRef P1_TB() As Single, ByRef P2_TB() As Single, ByRef Q_TB() As Double) As Short

        Read_Size_Table = 0 ' not found in table

        If File_Ck(PROP_PATH & FILENAME, 0) <> 1 Then
            Exit Function
        End If

        Exit Function

    End Function
    '*** SET_LIST_ITEMDATA **********************************************************
    ' OVERLOAD 1

    Public Function Set_List_Itemdata(ByRef LST As ComboBox, VALUE As Short) As Short

        Dim CNT As Short

        ' The search scans in order and selects the first item whose itemdata equals VALUE,
        ' returning its index. Later duplicates are never reached.
        Set_List_Itemdata = -1 ' flag as not assigned

        With LST
            For CNT = 0 To .Items.Count - 1

                If (.ITEMS(CNT).itemdata = VALUE) Then
                    .SelectedIndex = CNT
                    Set_List_Itemdata = CNT
                    Exit Function
                End If

            Next CNT
        End With

        ' When nothing matches, the first item is still selected, but the function returns -1.
        ' Callers must not treat the return value as the current selection.
        If Set_List_Itemdata < 0 Then
            ' On an empty list, setting SelectedIndex to 0 raises an error, so errors are
            ' suppressed for this one assignment and restored right after.
            On Error Resume Next
            LST.SelectedIndex = 0
            On Error GoTo 0
        End If

        Exit Function

    End Function
    '*** SET_CHECKEDLIST_ITEMDATA **********************************************************
    ' OVERLOAD 1

    Public Function Set_CheckedList_Itemdata(ByRef LST As CheckedListBox, VALUE As Short) As Short

        Dim CNT As Short

        ' This works like Set_List_Itemdata: first match wins, and a miss returns -1 while
        ' selecting item 0 if possible.
        Set_CheckedList_Itemdata = -1 ' flag as not assigned

        With LST
            For CNT = 0 To .Items.Count - 1

                If (.ITEMS(CNT).itemdata = VALUE) Then
                    .SelectedIndex = CNT
                    Set_CheckedList_Itemdata = CNT
                    Exit Function
                End If

            Next CNT
        End With

        ' Error suppression here covers an empty CheckedListBox, where index 0 does not exist.
        If Set_CheckedList_Itemdata < 0 Then
            On Error Resume Next
            LST.SelectedIndex = 0
            On Error GoTo 0
        End If

        Exit Function

    End Function
    '*** SET_LIST_BOX ***************************************************************
    ' Sets the selectedindex to the item with VALUE
    ' Returns in SET_LIST_BOX the selectededitem index number

    Public Function Set_List_Box(ByRef LST As ListBox, ByRef VALUE As String) As Short


        Dim CNT As Short

        ' VALUE is compared with each item's ToString text. The first exact match is kept.
        Set_List_Box = -1 ' flag as not assigned

        With LST
            For CNT = 0 To .Items.Count - 1

                If (.Items.Item(CNT).ToString = VALUE) Then
                    Set_List_Box = CNT
                    Exit For
                End If

            Next CNT
        End With

        ' A miss selects item 0 when the list is non-empty but still returns -1, the same split
        ' between return value and selection as the itemdata setters.
        If Set_List_Box < 0 Then
            If LST.ITEMS.COUNT > 0 Then
                LST.SelectedIndex = (0)
            End If
        Else
            LST.SelectedIndex = (Set_List_Box)
        End If

    End Function
    '*** REMOVE_LIST_ITEM ***********************************************************
    ' Removes the list item from the combo list

    Public Sub Remove_List_Item(ByVal LST As Object, ByVal LST_STR As String)

        Dim CNT As Short

        With LST
            ' The loop bound is fixed when the loop starts, so after RemoveAt the list is shorter.
            ' Exit For stops the loop before it could index past the new end, which also means
            ' only the first matching item is removed.
            For CNT = 0 To .ITEMS.COUNT - 1

                If .items(CNT).ToString = LST_STR Then
                    .items.REMOVEAT(CNT)
                    Exit For
                End If

            Next CNT
        End With

    End Sub
    '*** GET_LIST_ITEMSTR_IDX **************************************************************

    ' Returns in GET_LIST_ITEMSTR_IDX the strings in the combo box with the itemidx index number

    Public Function Get_List_ItemStr_Idx(ByRef LST As Object, ByRef IDX As Integer) As String

        ' Any index below 0 or beyond the last item returns an empty string instead of raising an
        ' error.
        Get_List_ItemStr_Idx = ""

        If IDX < 0 Then
            Exit Function
        End If

        If IDX > LST.Items.COUNT - 1 Then
            Exit Function
        End If
        Get_List_ItemStr_Idx = LST.Items.Item(IDX).ToString()

    End Function
    '*** GET_LIST_ITEMDATA_IDX *************************************************************

    ' Returns in GET_LIST_ITEMDATA_IDX the combo box itemdata at index IDX

    Public Function Get_List_ItemData_Idx(ByRef LST As Object, ByRef IDX As Integer) As Long

        ' Out-of-range indexes return -1. A valid index reads itemdata late bound from the item
        ' object, as the other itemdata functions do.
        Get_List_ItemData_Idx = -1

        If IDX < 0 Then
            Exit Function
        End If

        If IDX > LST.Items.COUNT - 1 Then
            Exit Function
        End If

        Get_List_ItemData_Idx = LST.Items.Item(IDX).Itemdata

    End Function

End Module
