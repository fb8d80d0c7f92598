Module FNCT_STA

    ''' <summary>
    ''' Reads one station's match limits from FILE_NAME and converts them with Calc_Fact and Calc_T.
    ''' STA_OK is cleared first and set only from the file. A missing file, a missing
    ''' [/MATCH_VALUES] marker or a read error leaves it 0, and the routine then returns without
    ''' converting. In that case the outputs hold whatever was read, or the caller's values if
    ''' nothing was.
    ''' </summary>
    Sub Get_Match_Sta_Data(ByRef FILE_NAME As String, ByRef STA_OK As Short, ByRef Q_MIN As Double, ByRef Q_MAX As Double, ByRef P1_MIN As Single, ByRef P1_MAX As Single, ByRef P2_MIN As Single, ByRef P2_MAX As Single, ByRef STA_DESC As String, ByRef STA_DWG As String)
        Dim FF As Short                          'file number of opened disk file
        Dim LINE_CNT As Short
        Dim TMP_LINE_OUT As String = ""          'line read from the file
        Dim QUS_CK As String = ""                'flow rate units in the file
        Dim PUS_CK As String = ""                'inlet pressure units in the file
        Dim PUS2_CK As String = ""               'outlet pressure units in the file
        Dim BASE_PUS_CK As String = ""           'base pressure units in the file
        Dim TUS_CK As String = ""                'base temperature units in the file
        Dim INST_CK As String = ""
        Dim BASE_PRESSURE As Single
        Dim TMP_T As Single
        Dim QUS_CONV_FACT As Single
        Dim PUS_CONV_FACT As Single

        LINE_CNT = 0

        STA_OK = 0

        '***************************************************
        '***** READ STATION DATA FROM DISK FILE ************
        '***************************************************
        FF = FreeFile() 'get a free file handle from the OS
        ' File errors from here until error handling is reset are skipped rather than raised, so
        ' the outputs keep whatever values were read before a failure.
        On Error Resume Next        'bypass error -- do not save to the datafile
        FileOpen(FF, FILE_NAME, OpenMode.Input)
        If Err.Number <> 0 Then Exit Sub

        ' The first comma-delimited field goes into INST_CK, which later decides whether base
        ' pressure and temperature are converted. The LineInput that follows discards the rest of
        ' that first line.
        Input(FF, INST_CK)
        TMP_LINE_OUT = LineInput(FF)
        While Not EOF(FF)
            TMP_LINE_OUT = LineInput(FF)

            '*** SEE IF LINE_CNT AHS BEEN SET -- THEN SKIP TO THE GOOD STUFF ***
            If TMP_LINE_OUT = "[/MATCH_VALUES]" Then
                ' This inner loop runs at most once: it keeps the reads from starting when the
                ' marker is the last line, then exits.
                While Not EOF(FF)
                    Input(FF, STA_OK) ' For Reading from File Use Input.
                    Input(FF, Q_MIN) ' For Reading from File Use Input.
                    Input(FF, Q_MAX) ' For Reading from File Use Input.
                    Input(FF, QUS_CK) ' For Reading from File Use Input.

                    Input(FF, P1_MIN) ' For Reading from File Use Input.
                    Input(FF, P1_MAX) ' For Reading from File Use Input.
                    Input(FF, PUS_CK) ' For Reading from File Use Input.

                    Input(FF, P2_MIN) ' For Reading from File Use Input.
                    Input(FF, P2_MAX) ' For Reading from File Use Input.
                    Input(FF, PUS2_CK) ' For Reading from File Use Input.

                    Input(FF, BASE_PRESSURE) ' For Reading from File Use Input.
                    Input(FF, BASE_PUS_CK) ' For Reading from File Use Input.
                    Input(FF, TMP_T) ' For Reading from File Use Input.
                    Input(FF, TUS_CK) ' For Reading from File Use Input.

                    Input(FF, STA_DESC) ' For Reading from File Use Input.
                    Input(FF, STA_DWG) ' For Reading from File Use Input.

                    LINE_CNT = 1
                    Exit While
                End While

                ' Leaves the line scan once the values are read, so later lines are ignored.
                Exit While 'Loop

            End If
        End While

        ' Closes the file before any conversion; if STA_OK was not read as non-zero, the routine
        ' returns straight after.
        FileClose(FF) 'close the file
        On Error GoTo 0 'turn on off error handling (was bypassed)

        '******************************************************
        '**** HOOK IN FORM DATA *******************************
        '******************************************************
        If STA_OK = 0 Then Exit Sub

        ' Only when the first field is GC61_MON or GC61_RRS is the base pressure scaled by its PUS
        ' factor and the base temperature passed through Calc_T with "R". For any other value,
        ' both are used exactly as read.
        If INST_CK = "GC61_MON" OrElse INST_CK = "GC61_RRS" Then
            BASE_PRESSURE = BASE_PRESSURE * Calc_Fact("PUS", BASE_PUS_CK, 0)
            TMP_T = Calc_T(TUS_CK, "R", TMP_T)
        End If
        '************************************************
        '*** CONVERT DATA ONCE IT IS READ **********
        '************************************************
        'QUS CONVERSION FACTOR
        QUS_CONV_FACT = Calc_Fact("QUS", QUS_CK, 0) * BASE_PRESSURE / 14.7 * 520.0 / TMP_T
        ' Flows are scaled by the unit factor times BASE_PRESSURE/14.7 times 520/TMP_T. Example: a
        ' base of 15.025 with TMP_T 520 gives 1.0221 times the unit factor, while 14.7 and 520
        ' leave the unit factor unchanged. TMP_T must be non-zero for the ratio to be finite.
        Q_MIN = Q_MIN * QUS_CONV_FACT
        Q_MAX = Q_MAX * QUS_CONV_FACT

        'PUS CONVERSION FACTOR
        PUS_CONV_FACT = Calc_Fact("PUS", PUS_CK, 0)
        P1_MIN = P1_MIN * PUS_CONV_FACT
        P1_MAX = P1_MAX * PUS_CONV_FACT

        'PUS CONVERSION FACTOR
        PUS_CONV_FACT = Calc_Fact("PUS", PUS2_CK, 0)
        ' P2 limits get their own factor from PUS2_CK, because the file carries a separate unit
        ' for each pressure pair; PUS_CONV_FACT is simply reused.
        P2_MIN = P2_MIN * PUS_CONV_FACT
        P2_MAX = P2_MAX * PUS_CONV_FACT
    End Sub
    ''' <summary>
    ''' Reads the same file layout as Get_Match_Sta_Data, but it discards the first field instead of
    ''' keeping it. Base pressure and temperature are always converted before the flow factor is
    ''' formed.
    ''' </summary>
    Sub Get_Match_Sta_Data_rev1(ByRef FILE_NAME As String, ByRef STA_OK As Short, ByRef Q_MIN As Double, ByRef Q_MAX As Double, ByRef P1_MIN As Single, ByRef P1_MAX As Single, ByRef P2_MIN As Single, ByRef P2_MAX As Single, ByRef STA_DESC As String, ByRef STA_DWG As String)
        Dim FF As Short                          'file number of opened disk file
        Dim TMP_LINE_OUT As String = ""          'line read from the file
        Dim LINE_CNT As Short
        Dim QUS_CK As String = ""                'flow rate units in the file
        Dim PUS_CK As String = ""                'inlet pressure units in the file
        Dim PUS2_CK As String = ""               'outlet pressure units in the file
        Dim QUS_CONV_FACT As Single
        Dim PUS_CONV_FACT As Single
        Dim BASE_PRESSURE As Single
        Dim BASE_PUS_CK As String = ""           'base pressure units in the file
        Dim TMP_T As Single
        Dim TUS_CK As String = ""                'base temperature units in the file

        LINE_CNT = 0

        STA_OK = 0

        '***************************************************
        '***** READ STATION DATA FROM DISK FILE ************
        '***************************************************
        FF = FreeFile() 'get a free file handle from the OS
        On Error Resume Next        'bypass error -- do not save to the datafile
        FileOpen(FF, FILE_NAME, OpenMode.Input)
        If Err.Number <> 0 Then Exit Sub

        Input(FF, TMP_LINE_OUT)
        TMP_LINE_OUT = LineInput(FF)
        While Not EOF(FF)
            TMP_LINE_OUT = LineInput(FF)

            '*** SEE IF LINE_CNT AHS BEEN SET -- THEN SKIP TO THE GOOD STUFF ***
            If TMP_LINE_OUT = "[/MATCH_VALUES]" Then
                While Not EOF(FF)
                    Input(FF, STA_OK) ' For Reading from File Use Input.
                    Input(FF, Q_MIN) ' For Reading from File Use Input.
                    Input(FF, Q_MAX) ' For Reading from File Use Input.
                    Input(FF, QUS_CK) ' For Reading from File Use Input.

                    Input(FF, P1_MIN) ' For Reading from File Use Input.
                    Input(FF, P1_MAX) ' For Reading from File Use Input.
                    Input(FF, PUS_CK) ' For Reading from File Use Input.

                    Input(FF, P2_MIN) ' For Reading from File Use Input.
                    Input(FF, P2_MAX) ' For Reading from File Use Input.
                    Input(FF, PUS2_CK) ' For Reading from File Use Input.

                    Input(FF, BASE_PRESSURE) ' For Reading from File Use Input.
                    Input(FF, BASE_PUS_CK) ' For Reading from File Use Input.
                    Input(FF, TMP_T) ' For Reading from File Use Input.
                    Input(FF, TUS_CK) ' For Reading from File Use Input.

                    Input(FF, STA_DESC) ' For Reading from File Use Input.
                    Input(FF, STA_DWG) ' For Reading from File Use Input.

                    LINE_CNT = 1
                    Exit While
                End While

                Exit While 'Loop

            End If
        End While

        FileClose(FF) 'close the file
        On Error GoTo 0 'turn on off error handling (was bypassed)

        '******************************************************
        '**** HOOK IN FORM DATA *******************************
        '******************************************************
        If STA_OK = 0 Then Exit Sub

        ' Applied for every file here, with no tag check, so the flow factor always uses the
        ' converted base values.
        BASE_PRESSURE = BASE_PRESSURE * Calc_Fact("PUS", BASE_PUS_CK, 0)
        TMP_T = Calc_T(TUS_CK, "R", TMP_T)
        '************************************************
        '*** CONVERT DATA ONCE IT IS READ **********
        '************************************************
        'QUS CONVERSION FACTOR
        QUS_CONV_FACT = Calc_Fact("QUS", QUS_CK, 0) * BASE_PRESSURE / 14.7 * 520.0 / TMP_T
        Q_MIN = Q_MIN * QUS_CONV_FACT
        Q_MAX = Q_MAX * QUS_CONV_FACT

        'P1 CONVERSION FACTOR
        PUS_CONV_FACT = Calc_Fact("PUS", PUS_CK, 0)
        P1_MIN = P1_MIN * PUS_CONV_FACT
        P1_MAX = P1_MAX * PUS_CONV_FACT

        'P2 CONVERSION FACTOR
        PUS_CONV_FACT = Calc_Fact("PUS", PUS2_CK, 0)
        P2_MIN = P2_MIN * PUS_CONV_FACT
        P2_MAX = P2_MAX * PUS_CONV_FACT
    End Sub

End Module
