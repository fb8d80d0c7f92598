Partial Friend Class CalcPipeFlow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Written as the first line of every saved case by Save_Data.
    ''' </summary>
    Private Const VER_NO As String = "GC61_CLC"

    ''' <summary>
    ''' Returns 1 when the heat transfer inputs are usable and 0 when the temperature calculation
    ''' must be skipped, filling the ByRef outputs for the chosen method. Methods 1 and 4 require a
    ''' positive ambient value after conversion to Rankine. Method 3 also fills PARAM_1 to PARAM_6.
    ''' </summary>
    Public Function Get_T_Vars(ByRef METHOD As Short, ByRef JT As Short, ByRef DEPTH As Single, ByRef TAMB As Single, ByRef PARAM_1 As Single, ByRef PARAM_2 As Single, ByRef PARAM_3 As Single, ByRef PARAM_4 As Single, ByRef PARAM_5 As Single, ByRef PARAM_6 As Single, ByRef PARAM_7 As Single) As Short

        Dim DIAM As Single, DI As Single, PIPE_ROUGH As Single

        Get_T_Vars = 1
        ' CheckState is 0 when unchecked, so any nonzero value means the JT effect is on.
        JT = CK_JT.CheckState
        ' The method is taken from the list item's data, not its text, so the Select below depends
        ' on the item data values loaded into LST_H_METHOD.
        METHOD = FNCT_LIST.Get_List_Itemdata(LST_H_METHOD)

        Select Case METHOD

            ' Rankine is absolute, so a converted value of 0 or below cannot be a real temperature
            ' and is rejected.
            Case 1
                TAMB = FNCT_CALCFACT.Calc_T(UNITS_11.Text, "R", FNCT_CVAL.CVal(DAT_11.Text))
                If TAMB <= 0 Then
                    MsgBox("Unacceptable Pipe Wall Value - Temperature Calculation Will Not Be Performed.", vbExclamation + vbOKOnly, "LantaNia Error...")
                    Get_T_Vars = 0
                End If

            Case 3
                TAMB = FNCT_CALCFACT.Calc_T(UNITS_11.Text, "R", FNCT_CVAL.CVal(DAT_11.Text))
                ' Only PARAM_1 is scaled by the selected diameter unit factor; PARAM_2 to PARAM_5
                ' are passed on exactly as typed.
                PARAM_1 = FNCT_CVAL.CVal(DAT_12.Text) * FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_12.Text, 0)
                PARAM_2 = FNCT_CVAL.CVal(DAT_13.Text)
                PARAM_3 = FNCT_CVAL.CVal(DAT_14.Text)
                PARAM_4 = FNCT_CVAL.CVal(DAT_15.Text)
                PARAM_5 = FNCT_CVAL.CVal(DAT_16.Text)
                ' PARAM_6 comes from Find_D for the chosen pipe size. On failure the GoTo skips
                ' the final Rankine to Fahrenheit step, leaving TAMB unconverted while the result
                ' is 0.
                If Not Find_D(DAT_LST_D.Text, DIAM, PARAM_6, DI, PIPE_ROUGH, 0, 0) Then
                    MsgBox("Unacceptable Pipe Wall Thickness - Temperature Calculation Will Not Be Performed.", vbExclamation + vbOKOnly, "LantaNia Error...")
                    Get_T_Vars = 0
                    GoTo Get_T_Vars_Exit
                End If

            Case 4
                TAMB = FNCT_CALCFACT.Calc_T(UNITS_11.Text, "R", FNCT_CVAL.CVal(DAT_11.Text))
                If TAMB <= 0 Then
                    MsgBox("Unacceptable Pipe Wall Value - Temperature Calculation Will Not Be Performed.", vbExclamation + vbOKOnly, "LantaNia Error...")
                    Get_T_Vars = 0
                End If
                ' The overall coefficient is used as typed, with no unit factor, and must be above
                ' zero.
                PARAM_1 = FNCT_CVAL.CVal(DAT_12.Text)
                If PARAM_1 <= 0 Then
                    MsgBox("Unacceptable Overall Heat Transfer Coefficient - Temperature Calculation Will Not Be Performed.", vbExclamation + vbOKOnly, "LantaNia Error...")
                    Get_T_Vars = 0
                End If

            Case Else
                ' With no heat transfer method, temperature work still goes ahead when the JT box
                ' is checked, matching the rule Set_Out_Temp uses.
                If JT = 0 Then Get_T_Vars = 0

        End Select

        ' Every path except the Find_D failure returns TAMB converted from Rankine to Fahrenheit.
        TAMB = FNCT_CALCFACT.Calc_T("R", "F", TAMB)

Get_T_Vars_Exit:

    End Function

    Public Sub Save_Data(ByRef FILE As String)
        ' A failing open or write closes the file and shows a message.
        On Error GoTo Save_Data_Err
        Dim AFILE As Short
        Dim IX As Short

        AFILE = FreeFile
        FileOpen(AFILE, FILE, OpenMode.Output)

        ' Header lines go out through PrintLine as plain text. The numeric inputs follow through
        ' WriteLine, each passed through CVal so a field is stored as a number rather than its
        ' typed text.
        PrintLine(AFILE, VER_NO)
        PrintLine(AFILE, PRGM_VER)

        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_L.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_E.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_R.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_Q.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_P1.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_P2.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_Z1.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_Z2.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_T1.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_T2.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_11.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_12.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_13.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_14.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_15.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_16.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_17.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_18.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_VEL_ALLOW.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_ZB.Text))
        WriteLine(AFILE, FNCT_CVAL.CVal(DAT_ZF.Text))

        ' Unit selections are stored by their displayed text, one per line, in a fixed order the
        ' reader must follow.
        PrintLine(AFILE, DAT_LST_D.Text)
        PrintLine(AFILE, UNIT_LST_DUS.Text)
        PrintLine(AFILE, UNIT_LST_LUS.Text)
        PrintLine(AFILE, UNIT_LST_EUS.Text)
        PrintLine(AFILE, UNIT_LST_RUS.Text)
        PrintLine(AFILE, UNIT_LST_QUS.Text)
        PrintLine(AFILE, UNIT_LST_PUS.Text)
        PrintLine(AFILE, UNIT_LST_TUS.Text)
        PrintLine(AFILE, UNIT_LST_ZUS.Text)
        PrintLine(AFILE, UNIT_LST_12.Text)
        PrintLine(AFILE, UNIT_LST_14.Text)
        PrintLine(AFILE, UNIT_LST_VELUS.Text)

        ' The pipe equation is stored by item data, while the heat method and size group are
        ' stored by their text.
        PrintLine(AFILE, FNCT_LIST.Get_List_Itemdata(LST_METHOD))
        PrintLine(AFILE, LST_H_METHOD.Text)
        PrintLine(AFILE, LST_SIZEGRP.Text)

        ' Check states are stored as integers: 0, 1 or 2.
        PrintLine(AFILE, CK_JT.CheckState)
        PrintLine(AFILE, CK_COMP.CheckState)

        PrintLine(AFILE, CK_PIPESIZE.CheckState)

        '2-10-2021 - ensure consistent with C# LantaNia
        PrintLine(AFILE, CALC_ITEM)

        ' The count is written as the last index, so an empty list writes -1 and the loop then
        ' writes no entries.
        PrintLine(AFILE, COMP.Items.Count - 1)
        For IX = 0 To COMP.Items.Count - 1
            PrintLine(AFILE, Trim(COMP.Items(IX).ToString))
        Next IX

        ' The gas properties come before the report strings, and the notes are last.
        FNCT_GP.Write_GP(AFILE, GP)
        PrintLine(AFILE, LOCAL_TITLE)
        PrintLine(AFILE, LOCAL_PROJECT)
        PrintLine(AFILE, LOCAL_PREPARED)
        PrintLine(AFILE, LOCAL_REVIEWED)
        PrintLine(AFILE, LOCAL_NOTES)

        FileClose(AFILE)
        CHANGED = 0
        On Error GoTo 0
        Exit Sub

Save_Data_Err:
        FileClose(AFILE)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    ''' <summary>
    ''' Loads a case in the older layout. VERNO 0 means the pipe equation is stored as text, and a
    ''' nonzero VERNO means it is stored as a number. Only VERNO above 1 carries the pipe size check
    ''' state.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String, ByVal VERNO As Short)
        Dim IX As Short, DIM_COMP As Short, DIM_GP As Short
        Dim TMP_VALUE As Single, TMP_COMP As String, AFILE As Short
        Dim UNIT_T_LST_12 As String, UNIT_T_LST_14 As String
        Dim UNIT_Z_LST As String
        Dim TMP_STR As String

        TMP_STR = ""

        ' A read error before error handling is reset near the end closes the file and shows a
        ' message.
        On Error GoTo Get_GC50_Err
        CALC_OK = 0
        TMP_COMP = ""

        AFILE = FreeFile
        FileOpen(AFILE, DATAFILE, OpenMode.Input)

        ' The first token of the header is discarded, and LineInput then consumes the rest of that
        ' line.
        Input(AFILE, TMP_COMP)

        TMP_COMP = LineInput(AFILE)

        ' These header counts only control skipping. For example, DIM_COMP 3 skips four entries,
        ' and DIM_GP 105 skips six (100 to 105), while any DIM_GP below 100 skips none.
        Input(AFILE, DIM_GP)
        Input(AFILE, DIM_COMP)

        For IX = 0 To DIM_COMP
            Input(AFILE, TMP_COMP)
        Next IX

        For IX = 100 To DIM_GP
            Input(AFILE, TMP_COMP)
        Next IX

        Input(AFILE, TMP_VALUE)
        ' The format shows up to ten decimals with no trailing zeros, so 12.5 shows as "12.5" and
        ' 3 as "3".
        DAT_L.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_E.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_R.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_Q.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_P1.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_P2.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_Z1.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_Z2.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_T1.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_T2.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_11.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_12.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_13.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_14.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_15.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_16.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_17.Text = Format(TMP_VALUE, "0.##########")
        Input(AFILE, TMP_VALUE)
        DAT_18.Text = Format(TMP_VALUE, "0.##########")

        Input(AFILE, TMP_VALUE)
        DAT_VEL_ALLOW.Text = Format(TMP_VALUE, "0.##########")

        ' The diameter is read with LineInput, so the whole line, commas included, becomes its
        ' text.
        TMP_STR = LineInput(AFILE)
        DAT_LST_D.Text = TMP_STR

        Input(AFILE, TMP_STR)
        ' Unit names pass through Convert_Legacy_Units before selection. The two heat-tab units
        ' and the velocity unit are not converted.
        TMP_STR = FNCT_UNITS.Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_DUS, TMP_STR)
        Input(AFILE, TMP_STR)
        TMP_STR = FNCT_UNITS.Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_LUS, TMP_STR)
        Input(AFILE, TMP_STR)
        TMP_STR = FNCT_UNITS.Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_EUS, TMP_STR)
        Input(AFILE, TMP_STR)
        TMP_STR = FNCT_UNITS.Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_RUS, TMP_STR)
        Input(AFILE, TMP_STR)
        TMP_STR = FNCT_UNITS.Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_QUS, TMP_STR)
        Input(AFILE, TMP_STR)
        TMP_STR = FNCT_UNITS.Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_PUS, TMP_STR)
        Input(AFILE, TMP_STR)
        ' The elevation unit is held here and only applied after the file is closed.
        UNIT_Z_LST = FNCT_UNITS.Convert_Legacy_Units(TMP_STR)
        Input(AFILE, TMP_STR)
        TMP_STR = FNCT_UNITS.Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_TUS, TMP_STR)
        Input(AFILE, UNIT_T_LST_12)
        Input(AFILE, UNIT_T_LST_14)
        Input(AFILE, TMP_STR)
        Set_List(UNIT_LST_VELUS, TMP_STR)

        '---------------------------------------------------------
        If VERNO <> 0 Then
            ' In the numeric form the value is used directly as the list's item data.
            Input(AFILE, TMP_VALUE)
        Else
            Input(AFILE, TMP_STR)
            ' In the text form Map_PipeEq_Str turns the stored name into the item data value.
            TMP_VALUE = Map_PipeEq_Str(TMP_STR)
        End If
        ' Selects the pipe equation entry by item data rather than by text.
        Set_List_Itemdata(LST_METHOD, TMP_VALUE)
        '---------------------------------------------------------

        Input(AFILE, TMP_STR)
        Set_List(LST_H_METHOD, TMP_STR)
        Input(AFILE, TMP_STR)
        Set_List(LST_SIZEGRP, TMP_STR)

        ' DIM_GP is reused here as a scratch integer for the check states.
        Input(AFILE, DIM_GP)
        CK_JT.CheckState = DIM_GP
        Input(AFILE, DIM_GP)
        CK_COMP.CheckState = DIM_GP

        If VERNO > 1 Then
            Input(AFILE, DIM_GP)
            CK_PIPESIZE.CheckState = DIM_GP
        End If
        Input(AFILE, CALC_ITEM)

        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_D, DAT_LST_D)
            Case 1
                Calc_Click(CALC_LBL_L, DAT_L)
            Case 2
                Calc_Click(CALC_LBL_E, DAT_E)
            Case 3
                Calc_Click(CALC_LBL_R, DAT_R)
            Case 4
                Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 5
                Calc_Click(CALC_LBL_P1, DAT_P1)
            Case 6
                Calc_Click(CALC_LBL_P2, DAT_P2)
        End Select
        '-----------------------------------------------------------
        Input(AFILE, DIM_COMP)
        ' Composition entries are rebuilt from scratch. Empty strings are skipped, and each
        ' remaining entry is reformatted by Get_Comp_Str_GC5.
        COMP.Items.Clear()
        For IX = 0 To DIM_COMP
            Input(AFILE, TMP_COMP)
            If TMP_COMP <> "" Then COMP.Items.Add(Get_Comp_Str_GC5(TMP_COMP))
        Next IX

        ' The pressure and compressibility method settings are applied from the loaded gas
        ' properties straight after they are read.
        Read_GP_GC60(AFILE, GP, 0)
        Call Set_Patm(GP.PATM_METHOD)
        Call Set_ZF(GP.Z_METHOD)
        LOCAL_TITLE = LineInput(AFILE)
        LOCAL_PROJECT = LineInput(AFILE)
        LOCAL_PREPARED = LineInput(AFILE)
        LOCAL_REVIEWED = LineInput(AFILE)
        ' Notes_IO reads the notes from the still-open file before it is closed.
        LOCAL_NOTES = CalcNotes.Notes_IO(AFILE)
        FileClose(AFILE)

        ' The pressure and temperature labels copy the combo text, so they show whatever unit the
        ' load selected.
        UNITS_P.Text = UNIT_LST_PUS.Text
        UNITS_T.Text = UNIT_LST_TUS.Text
        Set_List(UNIT_LST_12, UNIT_T_LST_12)
        Set_List(UNIT_LST_14, UNIT_T_LST_14)
        ' Error trapping ends here, so a failure in the remaining steps is raised directly.
        On Error GoTo 0
        Set_List(UNIT_LST_ZUS, UNIT_Z_LST)

        ' The elevation label is set only after the deferred unit is applied, so it reflects the
        ' loaded value.
        UNITS_Z.Text = UNIT_LST_ZUS.Text
        Call Display_Eq_L()
        Clear_Form()
        Exit Sub

Get_GC50_Err:
        FileClose(AFILE)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    Private Sub TB_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles TAB.SelectedIndexChanged

        ' Each tab gives focus to its main selector: the pipe equation, the size group and the
        ' heat transfer method.
        Select Case TAB.SelectedIndex
            Case 0
                LST_METHOD.Focus()
            Case 1
                LST_SIZEGRP.Focus()
            Case 2
                LST_H_METHOD.Focus()
        End Select
    End Sub

    Private Sub UNIT_LST_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs)
    End Sub

    ''' <summary>
    ''' A new pipe size first updates the diameter through Set_Diameter, then CK_Calc runs on that
    ''' updated value.
    ''' </summary>
    Private Sub DAT_LST_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles DAT_LST_D.SelectedIndexChanged
        Call Set_Diameter(1)

        CK_Calc()
    End Sub

    Public Sub Set_Out_Temp()
        ' The outlet temperature becomes a calculated field when a heat transfer method is chosen
        ' or the JT box is checked. Otherwise it is returned to an entered field.
        If FNCT_LIST.Get_List_Itemdata(LST_H_METHOD) <> 0 Or CK_JT.CheckState <> 0 Then
            Call FNCT_FORMS.Set_Calc(DAT_T2, 1, 0, TT)
        Else
            Call FNCT_FORMS.Set_Calc(DAT_T2, 0, 0, TT)
        End If
    End Sub
End Class
