Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class CalcPipeFlow
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Reads the file's values with Input in a fixed order, so the order of reads is the file
    ''' layout, and adding or removing one read shifts every later field. VERNO decides whether the
    ''' block of four pipe strength values is present.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String, VERNO As Short)

        Dim NUM_COMP As Short
        Dim TEMP As Single
        Dim NUM_VAR As Short
        Dim DATAFILENO As Short
        Dim I As Short
        Dim T As String = ""

        ' A failed read or assignment skips only that statement and the load carries on. Until On
        ' Error GoTo 0 further down, no error reaches the caller.
        On Error Resume Next

        CALC_OK = 0
        ' FreeFile returns a file number not already open, which every later Input, the notes
        ' reader and FileClose share.
        DATAFILENO = FreeFile()
        FileOpen(DATAFILENO, DATAFILE, OpenMode.Input)
        Input(DATAFILENO, T)
        ' The header token sets how many leading values to skip: 21 for GC40_CLC and 25 for
        ' GC41_CLC. Any other header leaves NUM_VAR at 0, so nothing is skipped.
        Select Case T
            Case "GC40_CLC"
                NUM_VAR = 21
            Case "GC41_CLC"
                NUM_VAR = 25
        End Select
        ' The skipped values are read into T and discarded so that the next read lands on the pipe
        ' length.
        For I = 1 To NUM_VAR
            Input(DATAFILENO, T)
        Next
        'Get length of pipe
        Input(DATAFILENO, TEMP)

        ' The "0.##########" format keeps at least one integer digit and up to ten decimals, with
        ' trailing zeros dropped. For example, 12.50 shows as "12.5" and 0 shows as "0".
        DAT_L.Text = Format$(TEMP, "0.##########")

        'Get absolute roughness
        Input(DATAFILENO, TEMP)
        DAT_E.Text = Format$(TEMP, "0.##########")


        'Get relative roughness
        Input(DATAFILENO, TEMP)
        DAT_R.Text = Format$(TEMP, "0.##########")

        'Get flow of pipe
        Input(DATAFILENO, TEMP)
        DAT_Q.Text = Format$(TEMP, "0.##########")


        'Get pressure out
        Input(DATAFILENO, TEMP)
        DAT_P1.Text = Format$(TEMP, "0.##########")

        'Get pressure in
        Input(DATAFILENO, TEMP)
        DAT_P2.Text = Format$(TEMP, "0.##########")

        'Get elevation out
        Input(DATAFILENO, TEMP)
        DAT_Z1.Text = Format$(TEMP, "0.##########")

        'Get elevation in
        Input(DATAFILENO, TEMP)
        DAT_Z2.Text = Format$(TEMP, "0.##########")

        'Get temperature out
        Input(DATAFILENO, TEMP)
        DAT_T1.Text = Format$(TEMP, "0.##########")

        'Get temperature in
        Input(DATAFILENO, TEMP)
        DAT_T2.Text = Format$(TEMP, "0.##########")

        ' Four values follow in file order and fill the boxes in reverse: the first read goes to
        ' DAT_14 and the last to DAT_11.
        For I = 10 To 13
            Input(DATAFILENO, TEMP)
            Select Case I
                    Case 10
                        DAT_14.Text = Format$(TEMP, "0.##########")
                    Case 11
                        DAT_13.Text = Format$(TEMP, "0.##########")
                    Case 12
                        DAT_12.Text = Format$(TEMP, "0.##########")
                    Case 13
                        DAT_11.Text = Format$(TEMP, "0.##########")
            End Select
        Next I

        ' With VERNO equal to 0 these four values are not in the file. Reading them anyway would
        ' shift the size line and every unit read after it.
        If VERNO <> 0 Then
            'Get wall hardness
            Input(DATAFILENO, TEMP)
            DAT_15.Text = Format$(TEMP, "0.##########")

            'Get weld factor
            Input(DATAFILENO, TEMP)
            DAT_16.Text = Format$(TEMP, "0.##########")

            'Get temper factor
            Input(DATAFILENO, TEMP)
            DAT_17.Text = Format$(TEMP, "0.##########")

            'Get pipe yield stress
            Input(DATAFILENO, TEMP)
            DAT_18.Text = Format$(TEMP, "0.##########")

        End If

        ' The pipe size is taken as a whole line, not as a comma-split field. It is written
        ' straight into the combo's Text instead of being selected through Set_List.
        T = LineInput(DATAFILENO)
        DAT_LST_D.Text = T

        'Get Size UOM
        For I = 1 To 14
            ' Fourteen strings follow in fixed positions. Most are unit names passed through
            ' Convert_Legacy_Units before being selected in their combo. Position 6 is mapped to a
            ' number and selected by item data, position 10 becomes the Z method index, and
            ' positions 12 and 13 are selected unchanged.
            Input(DATAFILENO, T)
            Select Case I
                Case 1
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_DUS, T)
                Case 2
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_LUS, T)
                Case 3
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_EUS, T)
                Case 4
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_RUS, T)
                Case 5
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_QUS, T)
                Case 6
                    TEMP = FNCT_PROP.Map_PipeEq_Str(T)
                    Call FNCT_LIST.Set_List_Itemdata(LST_METHOD, CShort(TEMP))
                Case 7
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_PUS, T)
                Case 8
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_ZUS, T)
                Case 9
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_TUS, T)
                Case 10
                    GP.Z_METHOD = FNCT_BASE.Get_Z_Idx(T)
                    Call Set_ZF(GP.Z_METHOD)
                Case 11
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_VELUS, T)
                Case 12
                    Call FNCT_LIST.Set_List(LST_SIZEGRP, T)
                Case 13
                    Call FNCT_LIST.Set_List(LST_H_METHOD, T)
                Case 14
                    T = FNCT_UNITS.Convert_Legacy_Units(T)
                    Call FNCT_LIST.Set_List(UNIT_LST_12, T)
            End Select
        Next

        Input(DATAFILENO, I)
        CK_JT.CheckState = I

        Input(DATAFILENO, CALC_ITEM)
        ' Calc_Click receives the label and input control of the solved quantity. A value outside
        ' 0 to 6 calls nothing.
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_D, DAT_LST_D)
            Case 1
                Call Calc_Click(CALC_LBL_L, DAT_L)
            Case 2
                Call Calc_Click(CALC_LBL_E, DAT_E)
            Case 3
                Call Calc_Click(CALC_LBL_R, DAT_R)
            Case 4
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 5
                Call Calc_Click(CALC_LBL_P1, DAT_P1)
            Case 6
                Call Calc_Click(CALC_LBL_P2, DAT_P2)
        End Select

        'Input and add compressors
        Input(DATAFILENO, NUM_COMP)
        ' The list is cleared first, so the loaded compressors replace any shown before.
        Call COMP.Items.Clear()
        ' The loop runs from 0 to NUM_COMP and so reads NUM_COMP + 1 entries. For example, a count
        ' of 2 reads three strings. Empty strings are read but not added.
        For I = 0 To NUM_COMP
            Input(DATAFILENO, T)
            If T <> "" Then Call COMP.Items.Add(FNCT_COMP.Get_Comp_Str_GC4(T))

        Next

        'Display titles

        LOCAL_TITLE = LineInput(DATAFILENO)

        'displays notes
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(DATAFILENO)

        ' The file is closed only after Notes_IO, because the notes reader reads from the same
        ' open file number.
        FileClose(DATAFILENO)

        ' The unit captions are copied from their combos only after every unit list has been set
        ' by the loop above.
        UNITS_P.Text = UNIT_LST_PUS.Text
        UNITS_Z.Text = UNIT_LST_ZUS.Text
        UNITS_T.Text = UNIT_LST_TUS.Text
        ' The allowed velocity is not read from the file. It is always 600 times the factor
        ' Calc_Fact returns for the selected velocity unit, so a factor of 0.5 shows "300".
        DAT_VEL_ALLOW.Text = CStr(600 * FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0))

        UNITS_VEL.Text = UNIT_LST_VELUS.Text
        UNITS_L.Text = UNIT_LST_LUS.Text


        ' From here on, errors propagate to the caller instead of being skipped.
        On Error GoTo 0

        ' Project, prepared-by and reviewed-by are never read by this load. They are blanked so
        ' values from an earlier calculation do not carry over.
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""

        ' The compressor box is left unchecked even when compressors were added to the list above.
        CK_COMP.CheckState = System.Windows.Forms.CheckState.Unchecked

        ' These two calls run last, after every field, unit and method has been restored.
        Call Display_Eq_L()
        Call Clear_Form()

    End Sub

End Class
