Option Strict Off
Option Explicit On

Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validates base conditions, then runs the capacity calculation for the selected mode,
    ''' stopping at the first step that reports failure.
    ''' </summary>
    Sub Calculate()

        Dim ALLOW_EMPTY As Short

        ' Each run starts from a clean error state, so an earlier failed run doesn't carry over.
        CALC_ERR = 0

        verbose = 1
        ignored = 0
        err_no = 0

        Call Clear_Form()

        'INITIALIZE LOCAL VARIABLES
        ALLOW_EMPTY = PREF(PREF_IDX_ALLOW_EMPTY)

        ' A negative return means the base conditions can't be used; focus moves to the base
        ' button and CALC_DONE is left as it was.
        If Get_GP_Calc_Values(GP, pb, tb, sg, mu, cpcv, hv, prp_file, patm_method, z_method, 0) < 0 Then

            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub

        End If

        ' Item data, not the list position, picks the routine: 0 single failure, 1 to 7 the paired
        ' failure and normal combinations; any other value runs no routine but still reaches
        ' Ck_Error.
        Select Case Get_List_Itemdata(LST_MODE)

            Case 0

                ' A nonzero return from any mode routine skips Ck_Error and leaves CALC_DONE
                ' unset.
                If Calc_Fail_Single(ALLOW_EMPTY) <> 0 Then
                    Exit Sub
                End If

            Case 1

                If Calc_Fail_Fail_1(ALLOW_EMPTY) <> 0 Then
                    Exit Sub
                End If

            Case 2

                If Calc_Normal_Normal(ALLOW_EMPTY) <> 0 Then
                    Exit Sub
                End If

            Case 3

                If Calc_UpFail_DnNorm(ALLOW_EMPTY) <> 0 Then
                    Exit Sub
                End If

            Case 4

                If Calc_UpNorm_DnFail(ALLOW_EMPTY) <> 0 Then
                    Exit Sub
                End If

            Case 5

                If Calc_Normal_Max(ALLOW_EMPTY) <> 0 Then
                    Exit Sub
                End If

            Case 6

                If Calc_Fail_Fail_2(ALLOW_EMPTY) <> 0 Then
                    Exit Sub
                End If

            Case 7

                If Calc_Fail_Fail_3(ALLOW_EMPTY) <> 0 Then
                    Exit Sub
                End If

        End Select

        ' Reached only after a mode routine returned 0 or no case matched.
        Call Ck_Error()

        CALC_DONE = 1
        ' The ampersand makes L the button's access key.
        CMD_CALC.Text = "Ca&lculate"

    End Sub


    ''' <summary>
    ''' Reads one station record from DATAFILE, whose field order must match the reads below
    ''' exactly, because each value is taken purely by position.
    ''' </summary>
    Sub Get_GC42(ByRef DATAFILE As String)

        Dim fnum As Short
        Dim i As Short
        Dim j As Short
        Dim ReadValue As Single
        Dim nstr, mstr As String
        Dim x As Short
        ' Read errors don't stop the load; each failing statement is skipped until error handling
        ' is restored after the file closes.
        On Error Resume Next

        nstr = ""
        mstr = ""

        CALC_OK = 0
        ' Controls are cleared first, so any field the file fails to supply stays cleared.
        Call Clear_All()
        OK_A_LIST = 0

        fnum = FreeFile()
        FileOpen(fnum, DATAFILE, OpenMode.Input)

        'READ PIPELINE COMP STATION RECORD
        Input(fnum, nstr) 'units string

        'READ THE 1ST COMP/SRVY STATION RECORD
        For i = 0 To 74 'comp/srvy rec
            ' The 75 fields of the first station record are read only to advance past them.
            Input(fnum, nstr)
        Next i

        'READ COMPRESSOR STATION DATA--------------------------------------------
        For i = 0 To 37

            ' Each pass reads one number; indexes with no Case are read and discarded to keep the
            ' position in step.
            Input(fnum, ReadValue)

            With Me

                Select Case i

                    Case 0

                        x = 0

                        'DAT_EFF_SUP1
                        .DAT_EFF_SUP1.Text = Format(ReadValue, "0.##########")

                    Case 1

                        x = 25

                        'DAT_UP_SUP1
                        .DAT_UP_SUP1.Text = Format(ReadValue, "0.##########")

                    Case 2

                        x = 1

                        'DAT_MINP_SUP1
                        .DAT_MINP_SUP1.Text = Format(ReadValue, "0.##########")

                        'DAT_MAXP_SUP1
                        .DAT_MAXP_SUP1.Text = Format(ReadValue, "0.##########")

                        x = 2

                    Case 3

                        x = 3

                        'DAT_ELEV_SUP1
                        .DAT_ELEV_SUP1.Text = Format(ReadValue, "0.##########")

                    Case 4

                        x = 4

                        'DAT_TEMP_SUP1
                        .DAT_TEMP_SUP1.Text = Format(ReadValue, "0.##########")

                    Case 21

                        x = 9

                        'DAT_SETP_RLF1
                        .DAT_SETP_RLF1.Text = Format(ReadValue, "0.##########")

                    Case 22

                        x = 26

                        'DAT_INT1
                        .DAT_INT1.Text = Format(ReadValue, "0.##########")

                        'DAT_UP_SUP2
                        .DAT_UP_SUP2.Text = Format(ReadValue, "0.##########")

                        x = 27

                    Case 28

                        'DAT_LST_NO_RLF1
                        Set_List(.DAT_LST_NO_RLF1, Format(ReadValue, ""))

                End Select

            End With

        Next i

        ' Indexes 38 to 44 are text fields, read in this exact order.
        For i = 38 To 44

            Input(fnum, nstr)

            With Me

                Select Case i

                    Case 38 'DAT_STA_ID
                        .DAT_STA_ID.Text = MakeStr(nstr)

                    Case 39 'DAT_DIST_ID
                        .DAT_DIST_ID.Text = MakeStr(nstr)

                    Case 40 'DAT_REV_DATE
                        .DAT_REV_DATE.Text = MakeStr(nstr)

                    Case 41 'DAT_NEXT_REV
                        .DAT_NEXT_REV.Text = MakeStr(nstr)

                    Case 42 'DAT_LEGAL
                        .DAT_LEGAL.Text = MakeStr(nstr)

                    Case 43 'DAT_STA_DESC
                        .DAT_STA_DESC.Text = MakeStr(nstr)

                    Case 44 'DAT_LOC
                        .DAT_LOC.Text = MakeStr(nstr)

                End Select

            End With

        Next i

        ' Indexes 45 to 71 hold setpoints and flow limits; only the listed indexes are used.
        For i = 45 To 71

            'Get Header and Setpoints
            Input(fnum, ReadValue)

            With Me

                Select Case i

                    Case 45

                        x = 6

                        'DAT_SETP_REG1
                        .DAT_SETP_REG1.Text = Format(ReadValue, "0.##########")

                    Case 50

                        x = 15

                        'DAT_SETP_REG2
                        .DAT_SETP_REG2.Text = Format(ReadValue, "0.##########")

                    Case 57

                        x = 23

                        'DAT_MINQ_DOWN
                        .DAT_MINQ_DOWN.Text = Format(ReadValue, "0.##########")

                        'DAT_MAXQ_DOWN
                        .DAT_MAXQ_DOWN.Text = Format(ReadValue, "0.##########")

                        x = 24

                    Case 59

                        x = 18

                        'DAT_SETP_RLF2
                        .DAT_SETP_RLF2.Text = Format(ReadValue, "0.##########")

                    Case 60

                        'DAT_LST_NO_RLF2
                        Set_List(.DAT_LST_NO_RLF2, Format(ReadValue, ""))

                    Case 70

                        x = 28

                        'DAT_INT2
                        .DAT_INT2.Text = Format(ReadValue, "0.##########")

                    Case 71

                        x = 29

                        'DAT_OUTLET
                        .DAT_OUTLET.Text = Format(ReadValue, "0.##########")

                End Select

            End With

        Next i

        ' Relief buildup values are read as the last two numbers before the whole-line fields.
        For i = 72 To 74

            Input(fnum, ReadValue)

            With Me

                Select Case i

                    Case 73

                        x = 10

                        'DAT_BUILD_RLF1
                        .DAT_BUILD_RLF1.Text = Format(ReadValue, "0.##########")

                    Case 74

                        x = 19

                        'DAT_BUILD_RLF2
                        .DAT_BUILD_RLF2.Text = Format(ReadValue, "0.##########")

                End Select

            End With

        Next i

        'DAT_LST_RLF1
        nstr = LineInput(fnum)
        Set_List(Me.DAT_LST_RLF1, MakeStr(nstr))

        'DAT_LST_EQN_SUP1
        nstr = LineInput(fnum)
        ' The equation text is mapped to a numeric code, and the equation list is selected by item
        ' data rather than by text.
        ReadValue = Map_PipeEq_Str(nstr)
        Call Set_List_Itemdata(Me.DAT_LST_EQN_SUP1, CShort(ReadValue))

        'DAT_LST_REG1
        nstr = LineInput(fnum)
        Set_List(Me.DAT_LST_REG1, MakeStr(nstr))

        'DAT_LST_REG2
        nstr = LineInput(fnum)
        Set_List(Me.DAT_LST_REG2, MakeStr(nstr))

        nstr = LineInput(fnum)
        Call Set_List(Me.DAT_LST_RLF2, MakeStr(nstr))

        nstr = LineInput(fnum)

        ' Only the first six characters count, in upper case, so "Double-cut" and "DOUBLE" both
        ' select item data 1; anything else selects 0.
        Select Case UCase(Strings.Left(MakeStr(nstr), 6))

            Case "DOUBLE"

                Call Set_List_Itemdata(Me.LST_MODE, 1)
                nstr = Convert_Legacy_Units(nstr)

            Case Else

                Call Set_List_Itemdata(Me.LST_MODE, 0)

        End Select

        'READ THE PIPELINE COMPRESSIBILTY FACTORS
        Me.COMP_SUP1.Items.Clear()
        ' Each list begins with a count j, and the loop reads j + 1 lines; with j = 2, three lines
        ' are read and blank ones are skipped.
        Input(fnum, j)

        For i = 0 To j
            mstr = LineInput(fnum)
            If mstr <> "" Then
                Call Me.COMP_SUP1.Items.Add(Get_Comp_Str_GC4(mstr))
            End If
        Next

        Me.COMP_INT1.Items.Clear()
        Input(fnum, j)
        For i = 0 To j
            mstr = LineInput(fnum)
            If mstr <> "" Then Call Me.COMP_INT1.Items.Add(Get_Comp_Str_GC4(mstr))
        Next

        Me.COMP_STK1.Items.Clear()
        Input(fnum, j)
        For i = 0 To j
            mstr = LineInput(fnum)
            If mstr <> "" Then Call Me.COMP_STK1.Items.Add(Get_Comp_Str_GC4(mstr))
        Next

        Me.COMP_SUP2.Items.Clear()
        Input(fnum, j)
        For i = 0 To j
            mstr = LineInput(fnum)
            If mstr <> "" Then Call Me.COMP_SUP2.Items.Add(Get_Comp_Str_GC4(mstr))
        Next

        Me.COMP_INT2.Items.Clear()
        Input(fnum, j)
        For i = 0 To j
            mstr = LineInput(fnum)
            If mstr <> "" Then Call Me.COMP_INT2.Items.Add(Get_Comp_Str_GC4(mstr))
        Next

        Me.COMP_STK2.Items.Clear()
        Input(fnum, j)
        For i = 0 To j
            mstr = LineInput(fnum)
            If mstr <> "" Then Call Me.COMP_STK2.Items.Add(Get_Comp_Str_GC4(mstr))
        Next


        'READ COMMON CONTROL PREFERENCES
        Input(fnum, i)
        Input(fnum, i)

        'READ ATMOSPHERIC PRESSURE PREFS
        Input(fnum, i)

        ' The title line must come straight after the preferences, and the notes block follows it.
        LOCAL_TITLE = LineInput(fnum)

        ' Notes_IO is given the open file number, so it must run before the file is closed.
        LOCAL_NOTES = CalcNotes.Notes_IO(fnum)

        'DONE READING FROM FILE
        FileClose(fnum)

        OK_A_LIST = 1

        ' From here, errors are raised again, so failures in the copying and handler calls below
        ' are no longer ignored.
        On Error GoTo 0

        ' The intermediate and stack sections take their efficiency and equation from the first
        ' supply section, so the file needs only one set of these values.
        Me.DAT_EFF_INT1.Text = Me.DAT_EFF_SUP1.Text
        Set_List(Me.DAT_LST_EQN_INT1, Me.DAT_LST_EQN_SUP1.Text)

        Me.DAT_EFF_STK1.Text = Me.DAT_EFF_SUP1.Text
        Set_List(Me.DAT_LST_EQN_STK1, Me.DAT_LST_EQN_SUP1.Text)

        Me.DAT_EFF_INT2.Text = Me.DAT_EFF_SUP1.Text
        Set_List(Me.DAT_LST_EQN_INT2, Me.DAT_LST_EQN_SUP1.Text)

        ' Both atmospheric stack boxes are checked after every load, whatever was on the form
        ' before.
        Me.CK_ATMP_STK1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_ATMP_STK2.CheckState = System.Windows.Forms.CheckState.Checked

        ' The handlers are called directly after OK_A_LIST is set, so their updates follow the
        ' selections just loaded.
        Call DAT_LST_REG1_SelectedIndexChanged(Me.DAT_LST_REG1, New System.EventArgs())
        Call DAT_LST_RLF1_SelectedIndexChanged(Me.DAT_LST_RLF1, New System.EventArgs())

        Call DAT_LST_REG2_SelectedIndexChanged(Me.DAT_LST_REG2, New System.EventArgs())
        Call DAT_LST_RLF2_SelectedIndexChanged(Me.DAT_LST_RLF2, New System.EventArgs())

    End Sub

End Class
