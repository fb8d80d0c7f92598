Partial Class CalcService
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields are read strictly in file order, so every Input must stay in sequence; moving or
    ''' dropping one shifts every later value into the wrong control. VERNO only changes how the
    ''' pipe equation field is stored.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String, ByVal VERNO As Short)
        Dim p, TMP As String
        Dim e, h, l As Short
        Dim DAT_SET_CNT As Short
        Dim x As Single
        Dim x0 As String
        Dim CODE1, CODE2 As Short

        x0 = ""
        TMP = ""
        P = ""
        ' From here until On Error GoTo 0, any failing read or assignment closes the file and
        ' reports the error.
        On Error GoTo Load_Error
        CALC_OK = 0
        e = FreeFile()
        FileOpen(e, DATAFILE, OpenMode.Input)
        Input(e, TMP)
        TMP = LineInput(e)
        Input(e, CODE1)
        Input(e, CODE2)

        ' Reads and discards CODE2 + 1 fields; a CODE2 of 2 skips three values.
        For h = 0 To CODE2
            Input(e, P)
        Next h

        ' Skips CODE1 - 99 fields, so a CODE1 of 102 skips three, and a CODE1 under 100 skips
        ' none.
        For h = 100 To CODE1
            Input(e, P)
        Next h

        Input(e, x)
        ' The format shows up to ten decimals and drops trailing zeros, so 2.5 gives "2.5" and 3
        ' gives "3".
        DAT_PS.Text = Format$(x, "0.##########")
        Input(e, x)
        DAT_ZS.Text = Format$(x, "0.##########")
        Input(e, x)
        DAT_T.Text = Format$(x, "0.##########")
        Input(e, x)
        DAT_E.Text = Format$(x, "0.##########")
        Input(e, x)
        DAT_L.Text = Format$(x, "0.##########")
        Input(e, x)
        DAT_VEL.Text = Format$(x, "0.##########")
        Input(e, x)
        DAT_Q.Text = Format$(x, "0.##########")
        Input(e, x)
        DAT_PD.Text = Format$(x, "0.##########")
        Input(e, x)
        DAT_ZD.Text = Format$(x, "0.##########")
        ' Unit strings are passed through Convert_Legacy_Units before being matched in their
        ' lists.
        Input(e, TMP)
        TMP = FNCT_UNITS.Convert_Legacy_Units(TMP)
        Call Set_List(UNIT_LST_PUS, TMP)
        ' The elevation unit is converted now but held in x0 and applied only after the file is
        ' closed.
        Input(e, TMP) : x0 = FNCT_UNITS.Convert_Legacy_Units(TMP)
        Input(e, TMP)
        TMP = FNCT_UNITS.Convert_Legacy_Units(TMP)
        Call Set_List(UNIT_LST_TUS, TMP)
        Input(e, TMP)
        TMP = FNCT_UNITS.Convert_Legacy_Units(TMP)
        Call Set_List(UNIT_LST_EUS, TMP)
        Input(e, TMP)
        TMP = FNCT_UNITS.Convert_Legacy_Units(TMP)
        Call Set_List(UNIT_LST_DUS, TMP)
        Input(e, TMP)
        TMP = FNCT_UNITS.Convert_Legacy_Units(TMP)
        Call Set_List(UNIT_LST_LUS, TMP)
        Input(e, TMP)
        TMP = FNCT_UNITS.Convert_Legacy_Units(TMP)
        Call Set_List(UNIT_LST_VELUS, TMP)
        Input(e, TMP)
        TMP = FNCT_UNITS.Convert_Legacy_Units(TMP)
        Call Set_List(UNIT_LST_QUS, TMP)
        Input(e, TMP)
        Call Set_List(DAT_LST_TAP, TMP)
        Input(e, TMP)
        Call Set_List(DAT_LST_EFV, TMP)
        ' A positive VERNO stores the equation as a number; otherwise it is a string mapped to a
        ' number by Map_PipeEq_Str.
        If (VERNO > 0) Then
            Input(e, x)
        Else
            Input(e, TMP)
            x = Map_PipeEq_Str(TMP)
        End If
        Call Set_List_Itemdata(DAT_LST_EQ, CShort(x))
        Input(e, TMP)
        DAT_LST_D.Text = TMP
        Input(e, TMP)
        Call Set_List(LST_MTRL, TMP)
        Input(e, TMP)
        Call Set_List(DAT_LST_RISER, TMP)
        Input(e, x)
        ' The stored number maps onto CheckState, where 0 is unchecked and 1 is checked.
        CK_MULTI.CheckState = CInt(x)
        COMP_FIT.Items.Clear()
        ' The fittings are stored as DAT_SET_CNT + 1 lines; a negative count reads no lines.
        Input(e, DAT_SET_CNT)

        If (DAT_SET_CNT >= 0) Then
            For l = 0 To DAT_SET_CNT
                P = LineInput(e)
                ' Blank lines are read but not added, so the list can end up with fewer entries
                ' than the count implies.
                If (P <> "") Then
                    COMP_FIT.Items.Add(Get_Comp_Str_GC5(P))
                End If
            Next l
        End If

        Input(e, CALC_ITEM)

        ' Cases 9 and 10 do nothing, the same as any unlisted value.
        Select Case CALC_ITEM
            Case 1 : Calc_Click(CALC_LBL_PS, DAT_PS)
            Case 7 : Calc_Click(CALC_LBL_D, DAT_LST_D)
            Case 8 : Calc_Click(CALC_LBL_L, DAT_L)
            Case 11 : Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 12 : Calc_Click(CALC_LBL_PD, DAT_PD)
            Case 9
            Case 10
        End Select

        Input(e, CALC_ITEM_2)

        ' Underline, tooltip and calculated state are set to 1 for a calculated velocity and to 0
        ' for an entered one.
        If (CALC_ITEM_2 <> 0) Then
            Set_Font_Underline(CALC_LBL_VEL, 1)
            Call Set_Calc_Tip_(CALC_LBL_VEL, 1, TT)
            Call Set_Calc(DAT_VEL, 1, 0, TT)
        Else
            Set_Font_Underline(CALC_LBL_VEL, 0)
            Call Set_Calc_Tip_(CALC_LBL_VEL, 0, TT)
            Call Set_Calc(DAT_VEL, 0, 0, TT)
        End If

        Read_GP_GC60(e, GP, 0)
        Set_Patm(GP.PATM_METHOD)
        ' The four header lines are read whole, so commas in them are kept.
        LOCAL_TITLE = LineInput(e)
        LOCAL_PROJECT = LineInput(e)
        LOCAL_PREPARED = LineInput(e)
        LOCAL_REVIEWED = LineInput(e)
        LOCAL_NOTES = CalcNotes.Notes_IO(e)

        FileClose(e)
        ' Errors are no longer handled after this point, so a failure in the last two calls is
        ' raised directly.
        On Error GoTo 0
        Call Set_List(UNIT_LST_ZUS, x0)
        Clear_Form()
        Exit Sub

Load_Error:
        FileClose(e)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    Public Sub Clear_All()

        CALC_OK = 0
        DAT_E.Text = ""
        DAT_L.Text = ""
        DAT_PD.Text = ""
        DAT_PS.Text = ""
        DAT_Q.Text = ""
        DAT_T.Text = ""
        DAT_VEL.Text = ""
        DAT_ZD.Text = ""
        DAT_ZS.Text = ""
        ' Each list goes back to its first entry rather than to no selection, while the unit lists
        ' keep whatever they hold.
        DAT_LST_TAP.SelectedIndex = 0
        DAT_LST_EFV.SelectedIndex = 0
        DAT_LST_EQ.SelectedIndex = 0
        LST_MTRL.SelectedIndex = 0
        DAT_LST_RISER.SelectedIndex = 0
        DAT_LST_D.Text = ""
        COMP_FIT.Items.Clear()
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        ' Clear_Form runs after the project details are blanked, and the file name and window
        ' caption are reset last.
        Clear_Form()
        FILENAME = ""
        Me.Text = "Service Line Sizing..."

    End Sub


End Class
