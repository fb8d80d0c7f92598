Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the file in a fixed order: version tag, skipped leading fields, 21 numbers, eleven
    ''' unit and equipment lines, three component lists, the configuration index, the title and the
    ''' notes. Every read is by position, so each version's field count must be consumed in order,
    ''' or every later value lands in the wrong control. After closing the file it derives dependent
    ''' fields, and for GC41 and GC44 it also reruns the regulator list handlers.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String)
        Dim I, FILENUM As Short
        Dim TYPENUM As Short
        Dim LIMMAX As Short
        Dim DATA As Single
        Dim DATAS As String
        Dim LINE_VAL As String
        ' Both read targets start empty, so a failed first read leaves a known value rather than
        ' Nothing.
        DATAS = ""
        LINE_VAL = ""
        ' From here until On Error GoTo 0, a statement that raises an error is skipped and the
        ' next one runs. A short file does not stop the load, and the assignments after a failed
        ' read use whatever value the read variable held last.
        On Error Resume Next
        ' Nothing in this method sets CALC_OK back, so every load leaves it at 0.
        CALC_OK = 0
        ' FreeFile gives an unused file number, which the FileOpen, Input and LineInput calls
        ' share until FileClose.
        FILENUM = FreeFile()
        FileOpen(FILENUM, DATAFILE, OpenMode.Input)
        ' The first field is the version tag. An unrecognised tag matches no case, so TYPENUM
        ' keeps its default of 0 and the file is parsed with the GC40_MON layout.
        Input(FILENUM, LINE_VAL)
        Select Case LINE_VAL
            Case "GC40_MON"
                TYPENUM = 0
            Case "GC41_MON"
                TYPENUM = 1
            Case "GC42_MON"
                TYPENUM = 2
            Case "GC43_MON"
                TYPENUM = 3
            Case "GC44_MON"
                TYPENUM = 4
            Case Else
                '* default
        End Select
        ' Leading fields this loader does not use are read and discarded: 27 for GC41 and GC44, 26
        ' for GC40, GC42 and GC43. TYPENUM is always 0 to 4 here, so the Else branch never runs.
        Select Case TYPENUM
            Case 1, 4
                For I = 0 To 26
                    Input(FILENUM, LINE_VAL)
                Next I
            Case 0, 2, 3
                For I = 0 To 25
                    Input(FILENUM, LINE_VAL)
                Next I
            Case Else
                '* default
        End Select

        ' Exactly 21 numbers are read for every version, so the file position after the loop is
        ' the same for all of them; only the mapping from index to control differs. The format
        ' "0.##########" keeps up to ten decimals and drops trailing zeros, so 12.5 shows as
        ' "12.5" and 3 as "3".
        For I = 0 To 20

            Input(FILENUM, DATA)

            Select Case TYPENUM
                ' GC41 and GC44 use only indices 0 to 4, 13 and 20; the other fourteen values are
                ' read just to keep the position.
                Case 1, 4
                    Select Case I
                        Case 0
                            DAT_EFF_S.Text = Format(DATA, "0.##########")
                        Case 1
                            DAT_PSET_DN.Text = Format(DATA, "0.##########")
                        Case 2
                            DAT_PIN_S.Text = Format(DATA, "0.##########")
                        Case 3
                            DAT_Z.Text = Format(DATA, "0.##########")
                        Case 4
                            DAT_T_S.Text = Format(DATA, "0.##########")

                        ' One stored value feeds both the upstream set pressure and the monitor
                        ' pressure, so the two start equal.
                        Case 13
                            DAT_PSET_UP.Text = Format(DATA, "0.##########")
                            DAT_PMON_UP.Text = Format(DATA, "0.##########")

                        Case 20
                            DAT_QREQ.Text = Format(DATA, "0.##########")

                        Case Else
                            ''Dummy Var
                    End Select

                ' These versions also carry stream results: indices 5 and 6 for supply, 7 to 9 for
                ' the upstream regulator, 10 to 12 for the intermediate stream, 15 to 17 for the
                ' downstream regulator, 18 for outlet inlet pressure and 20 for the required flow.
                Case 0, 2, 3
                    Select Case I
                        Case 0
                            DAT_EFF_S.Text = Format(DATA, "0.##########")
                        Case 1
                            DAT_PSET_DN.Text = Format(DATA, "0.##########")
                        Case 2
                            DAT_PIN_S.Text = Format(DATA, "0.##########")
                        Case 3
                            DAT_Z.Text = Format(DATA, "0.##########")
                        Case 4
                            DAT_T_S.Text = Format(DATA, "0.##########")
                        Case 5
                            DAT_Q_S.Text = Format(DATA, "0.##########")
                        Case 6
                            DAT_POUT_S.Text = Format(DATA, "0.##########")

                        Case 7
                            DAT_PIN_UP.Text = Format(DATA, "0.##########")
                        Case 8
                            DAT_POUT_UP.Text = Format(DATA, "0.##########")
                        Case 9
                            DAT_Q_UP.Text = Format(DATA, "0.##########")

                        Case 10
                            DAT_PIN_I.Text = Format(DATA, "0.##########")
                        Case 11
                            DAT_POUT_I.Text = Format(DATA, "0.##########")
                        Case 12
                            DAT_Q_I.Text = Format(DATA, "0.##########")

                        Case 13
                            DAT_PSET_UP.Text = Format(DATA, "0.##########")
                            DAT_PMON_UP.Text = Format(DATA, "0.##########")

                        ' Index 14 is read but not shown, because the downstream set pressure was
                        ' already taken from index 1.
                        Case 14
                            ''skips next value (pset_dn)

                        Case 15
                            DAT_PIN_DN.Text = Format(DATA, "0.##########")
                        Case 16
                            DAT_POUT_DN.Text = Format(DATA, "0.##########")
                        Case 17
                            DAT_Q_DN.Text = Format(DATA, "0.##########")

                        Case 18
                            DAT_PIN_O.Text = Format(DATA, "0.##########")
                        Case 19
                            DAT_Q_O.Text = Format(DATA, "0.##########")
                        Case 20
                            DAT_QREQ.Text = Format(DATA, "0.##########")

                        Case Else
                            ''Dummy Var
                    End Select

                Case Else
                    '* default
            End Select
        Next I

        ' GC42 and later have one extra text field after the numeric block; reading it here keeps
        ' the unit lines that follow in step.
        If TYPENUM > 1 Then
            Input(FILENUM, DATAS)

            Select Case I
                Case 38
                    DAT_STA_ID.Text = MakeStr(DATAS)
                Case 39
                    DAT_DIST_ID.Text = MakeStr(DATAS)
                Case 40
                    DAT_DATE.Text = MakeStr(DATAS)
                Case 41
                    DAT_NEXT.Text = MakeStr(DATAS)
                Case 42
                    DAT_LEGAL.Text = MakeStr(DATAS)
                Case 43
                    DAT_STA_DESC.Text = MakeStr(DATAS)
                Case 44
                    DAT_LOC.Text = MakeStr(DATAS)

                Case Else
            End Select
        End If

        ' Emptied on every load; nothing later in this method writes it again.
        DAT_OPCONFIG.Text = ""
        '* unit systems used
        For I = 0 To 10
            ' From here on, entries are read with LineInput as whole lines, spaces included, and
            ' Trim strips surrounding blanks before a value is matched against a list. Entries 0
            ' to 4 and 10 pass through Convert_Legacy_Units first; the regulator lines and entry 9
            ' are matched as stored.
            LINE_VAL = LineInput(FILENUM)

            Select Case I
                Case 0
                    Dim X As Short
                    X = 0
                    LINE_VAL = Convert_Legacy_Units(LINE_VAL)
                    Call Set_List(UNIT_LST_EUS, Trim(LINE_VAL))
                    '* suction line
                Case 1
                    Dim X As Short
                    X = 2
                    LINE_VAL = Convert_Legacy_Units(LINE_VAL)
                    Call Set_List(UNIT_LST_PUS1, Trim(LINE_VAL))
                    '* suction pipe
                Case 2
                    Dim X As Short
                    X = 11
                    LINE_VAL = Convert_Legacy_Units(LINE_VAL)
                    Call Set_List(UNIT_LST_QUS, Trim(LINE_VAL))
                    '* output stream
                Case 3
                    Dim X As Short
                    X = 3
                    LINE_VAL = Convert_Legacy_Units(LINE_VAL)
                    Call Set_List(UNIT_LST_ZUS, Trim(LINE_VAL))
                    '* Elevation
                Case 4
                    Dim X As Short
                    X = 4
                    LINE_VAL = Convert_Legacy_Units(LINE_VAL)
                    Call Set_List(UNIT_LST_TUS, Trim(LINE_VAL))
                    '* suction temp.
                Case 5
                    Dim X As Short
                    X = 1
                    ' Pipe equipment lines are turned into a number by Map_PipeEq_Str and passed
                    ' to Set_List_Itemdata, not matched as text; DATA is reused to hold that
                    ' number.
                    DATA = Map_PipeEq_Str(LINE_VAL)
                    Call Set_List_Itemdata(DAT_LST_EQ_S, DATA)
                    '* suction pipe eq
                Case 6
                    Dim X As Short
                    X = 5
                    Call Set_List(DAT_LST_UPREG, Trim(LINE_VAL))
                    '* suction regulato
                Case 7
                    Dim X As Short
                    X = 8
                    Call Set_List(DAT_LST_DNREG, Trim(LINE_VAL))
                    '* disch regulator
                Case 8
                    Dim X As Short
                    X = 12
                    DATA = Map_PipeEq_Str(LINE_VAL)
                    Call Set_List_Itemdata(DAT_LST_EQ_D, DATA)
                    '* disch pipe eq
                Case 9
                    Dim X As Short
                    X = 7
                    Call Set_List(UNIT_LST_PUS2, Trim(LINE_VAL))
                    ' The monitor pressure unit list follows entry 9 for GC41 and GC44 and entry
                    ' 10 for the other versions. The copy made after the file is closed then sets
                    ' its text from UNIT_LST_PUS2 for every version.
                    If (TYPENUM = 1 Or TYPENUM = 4) Then
                        Call Set_List(UNIT_LST_PUS4, Trim(LINE_VAL))
                    End If
                    '* upstream reg
                Case 10
                    Dim X As Short
                    X = 9
                    LINE_VAL = Convert_Legacy_Units(LINE_VAL)
                    Call Set_List(UNIT_LST_PUS3, Trim(LINE_VAL))
                    If (TYPENUM <> 1 And TYPENUM <> 4) Then
                        Call Set_List(UNIT_LST_PUS4, Trim(LINE_VAL))
                    End If
                    '* downstream reg
                Case Else
                    '* default
            End Select
        Next I

        COMP_SUPPLY.Items.Clear()
        ' Each component list is preceded by its highest index. A value of 2 reads three lines,
        ' and -1 reads none and leaves the list empty. A blank line still uses up one slot but
        ' adds no item, so the file position stays correct.
        Input(FILENUM, LIMMAX)
        If LIMMAX >= 0 Then
            '* get supply comp list (up to 20 comp)
            '* if none then no comps are used
            For I = 0 To LIMMAX
                DATAS = LineInput(FILENUM)
                If DATAS <> "" Then
                    COMP_SUPPLY.Items.Add(Get_Comp_Str_GC4(DATAS))
                End If
            Next I
        End If

        COMP_INT.Items.Clear()
        ' The intermediate stream components use the same layout: highest index first, then one
        ' line per slot.
        Input(FILENUM, LIMMAX)
        If LIMMAX >= 0 Then
            '* get supply comp list (up to 20 comp)
            '* if none then no comps are used
            For I = 0 To LIMMAX
                DATAS = LineInput(FILENUM)
                If DATAS <> "" Then
                    COMP_INT.Items.Add(Get_Comp_Str_GC4(DATAS))
                End If
            Next I
        End If

        COMP_OUT.Items.Clear()
        ' The outlet stream components use the same layout as the two lists above.
        Input(FILENUM, LIMMAX)
        If LIMMAX >= 0 Then
            '* get disch comp list (up to 10 comp)
            '* if none then no comps are used
            For I = 0 To LIMMAX
                DATAS = LineInput(FILENUM)
                If DATAS <> "" Then
                    COMP_OUT.Items.Add(Get_Comp_Str_GC4(DATAS))
                End If
            Next I
        End If
        Input(FILENUM, I)
        Call Set_List_Itemdata(LST_CONFIG, I)

        ' GC43 and GC44 have one more field before the title; it is read and discarded.
        If TYPENUM > 2 Then
            Input(FILENUM, DATAS)
        End If

        LOCAL_TITLE = LineInput(FILENUM)

        ' Notes_IO reads the remaining notes from the same open file number, so it must run before
        ' FileClose.
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENUM)

        FileClose(FILENUM)

        ' Statement skipping ends here, so any error in the derived-field updates below is raised
        ' to the caller.
        On Error GoTo 0

        '* update calced fields
        DAT_PMON_UP.Text = DAT_PSET_UP.Text
        ' Together with the line above, this makes the monitor regulator's pressure and unit
        ' mirror the upstream regulator for every version, replacing the unit chosen in the unit
        ' loop.
        UNIT_LST_PUS4.Text = UNIT_LST_PUS2.Text

        Select Case TYPENUM
            Case 0, 2, 3
                ' For these versions, the upstream MAOP comes from the supply inlet pressure, the
                ' intermediate MAOP from the upstream set pressure and the downstream MAOP from
                ' the downstream set pressure. The intermediate pipe equipment copies the supply
                ' selection.
                DAT_MAOPUP.Text = DAT_PIN_S.Text
                DAT_MAOPINT.Text = DAT_PSET_UP.Text
                DAT_MAOPDN.Text = DAT_PSET_DN.Text
                Call Set_List(DAT_LST_EQ_I, DAT_LST_EQ_S.Text)
            Case 1, 4
                DAT_PMON_UP.Text = DAT_PSET_UP.Text
                UNIT_LST_PUS4.Text = UNIT_LST_PUS2.Text

                ' For GC41 and GC44, the intermediate MAOP equals the upstream MAOP (the supply
                ' inlet pressure) and the outlet MAOP follows the downstream one. Efficiency and
                ' pipe equipment are copied from supply to the later streams, because only the
                ' supply efficiency was read from the file.
                DAT_MAOPUP.Text = DAT_PIN_S.Text
                DAT_MAOPINT.Text = DAT_MAOPUP.Text
                DAT_MAOPDN.Text = DAT_PSET_DN.Text
                DAT_MAOPOUT.Text = DAT_MAOPDN.Text

                DAT_EFF_I.Text = DAT_EFF_S.Text
                Call Set_List(DAT_LST_EQ_I, DAT_LST_EQ_S.Text)
                DAT_EFF_D.Text = DAT_EFF_S.Text

                ' The configuration decides which regulator is nulled. Example: with item data 0
                ' and a downstream set pressure of "60", DAT_PSET_UP becomes "60" and
                ' UNIT_LST_PUS2 follows UNIT_LST_PUS3. DAT_PMON_UP was already copied above, so it
                ' keeps the file's upstream value. Item data 1 works the other way round, and any
                ' other value changes nothing.
                Select Case Get_List_Itemdata(LST_CONFIG)
                    Case 0
                        '* item 1 = supply reg, 2 = upstream reg
                        '* null 2nd reg
                        DAT_PSET_UP.Text = DAT_PSET_DN.Text
                        Call Set_List(UNIT_LST_PUS2, UNIT_LST_PUS3.Text)
                    Case 1
                        '* item 1 = upstream reg, 2 = disch reg
                        '* null 1st reg / single stream flow
                        DAT_PSET_DN.Text = DAT_PSET_UP.Text
                        Call Set_List(UNIT_LST_PUS3, UNIT_LST_PUS2.Text)
                    Case Else
                        '* default
                End Select
                ''* recalc all disabled fields
                DAT_LST_UPREG_SelectedIndexChanged(DAT_LST_UPREG, New System.EventArgs())
                ' Both handlers are called directly, after the set pressures and units above are
                ' final, so the fields they recompute see the adjusted values. They run only for
                ' GC41 and GC44.
                DAT_LST_DNREG_SelectedIndexChanged(DAT_LST_DNREG, New System.EventArgs())
            Case Else
                '* default
        End Select

        ' The model list always ends on the item whose item data is 0, whatever was selected
        ' before loading.
        Call Set_List_Itemdata(LST_MDL, 0)

    End Sub

    ''' <summary>
    ''' Blanks every computed result and leaves the entered data in place: supply pressure,
    ''' elevation, temperature, set and monitor pressures, efficiency, MAOP values, lists and
    ''' components. CHANGED is set before the loading check, so a call made during loading still
    ''' records the change but returns before touching any control.
    ''' </summary>
    Public Sub Clear_Form()
        CHANGED = 1
        ' FORM_LOADING is a Short, so any nonzero value counts as True here.
        If FORM_LOADING Then Exit Sub

        DAT_POUT_S.Text = ""
        DAT_Q_S.Text = ""
        DAT_CGCALC_UP.Text = ""
        DAT_RATIO_UP.Text = ""
        DAT_PIN_UP.Text = ""
        DAT_POUT_UP.Text = ""
        DAT_Q_UP.Text = ""
        DAT_PIN_I.Text = ""
        DAT_POUT_I.Text = ""
        DAT_Q_I.Text = ""
        DAT_CGCALC_DN.Text = ""
        DAT_RATIO_DN.Text = ""
        DAT_PIN_DN.Text = ""
        DAT_POUT_DN.Text = ""
        DAT_Q_DN.Text = ""
        DAT_PIN_O.Text = ""
        DAT_POUT_O.Text = ""
        DAT_Q_O.Text = ""
        DAT_MODE_UP.Text = ""
        DAT_MODE_DN.Text = ""
        DAT_TF_S.Text = ""
        DAT_VEL_UP.Text = ""
        DAT_MAXCAP.Text = ""
        DAT_REQCAP.Text = ""
        DAT_ALLOWUP.Text = ""
        DAT_CALCUP.Text = ""
        DAT_PMAOPUP.Text = ""
        DAT_ALLOWINT.Text = ""
        DAT_CALCINT.Text = ""
        DAT_PMAOPINT.Text = ""
        DAT_ALLOWDN.Text = ""
        DAT_CALCDN.Text = ""
        DAT_PMAOPDN.Text = ""
        DAT_PIN_D.Text = ""
        DAT_POUT_D.Text = ""
        DAT_Q_D.Text = ""

        DAT_VEL_S.Text = ""
        DAT_VEL_I.Text = ""
        DAT_VEL_D.Text = ""
        DAT_VEL_O.Text = ""
        DAT_T_UP.Text = ""
        DAT_SOUND_UP.Text = ""
        DAT_TF_I.Text = ""
        DAT_VEL_DN.Text = ""
        DAT_T_DN.Text = ""
        DAT_SOUND_DN.Text = ""
        DAT_TF_D.Text = ""
        DAT_SOUND_D.Text = ""
        DAT_TF_O.Text = ""

        DAT_ALLOWOUT.Text = ""
        DAT_CALCOUT.Text = ""
        DAT_PMAOPOUT.Text = ""

        ' Only DAT_POUT_S has its text color reset; the other result fields keep theirs.
        DAT_POUT_S.ForeColor = Set_VB_Color(&H80000008)
        Dim I As Short

        With GRD_LIMITS
            ' Rows run from 0 to RowCount - 1, so an empty grid skips the loop entirely.
            For I = 0 To .RowCount - 1
                .Rows(I).Cells(3).Value = ""
                .Rows(I).Cells(5).Value = ""
            Next
        End With

        With GRD_REQS
            For I = 0 To .RowCount - 1
                .Rows(I).Cells(4).Value = ""
                .Rows(I).Cells(5).Value = ""
            Next
        End With

        Call Reset_TMR(1)

        ' Marks the results as not calculated. It is reset together with the button caption below,
        ' which returns to the starred prompt.
        CALC_DONE = 0

        ' The ampersand makes L the button's access key, so Alt+L triggers it in Windows Forms.
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
End Class
