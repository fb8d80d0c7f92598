''' <summary>
''' Dialog and menu helpers here report a user cancel through the shared APP_CANCEL flag. They set
''' it to 0 before acting and to -1 when the user backs out, and some also return the string
''' "CANCEL", so callers can test either one.
''' </summary>
Module FNCT_APP
    ''' <summary>
    ''' Every slot from index 0 to the upper bound gets 3 decimal places, so the caller must pass an
    ''' array that has already been sized.
    ''' </summary>
    Public Sub Set_Dflt_Dec(ByRef DEC() As Short)
        Dim I As Short
        For I = 0 To UBound(DEC)
            DEC(I) = 3
        Next
    End Sub
    ''' <summary>
    ''' Builds a Format pattern with DEC_DAT zeros after the point. For example, 3 gives "0.000",
    ''' and 0 gives "0" so no bare decimal point is printed. A negative count makes the String
    ''' constructor throw.
    ''' </summary>
    Public Function FDec(ByRef DEC_DAT As Short) As String
        If DEC_DAT = 0 Then
            FDec = "0"
        Else
            FDec = "0." & New String("0", DEC_DAT)
        End If
    End Function
    ''' <summary>
    ''' The external item arrays are used from index 1, so this adds entries 1 through XAPP_COUNT in
    ''' order, and a count of 0 adds nothing.
    ''' </summary>
    Public Sub Set_App_Menu()
        Dim I As Short
        For I = 1 To XAPP_COUNT
            Add_App_Menu(I)
        Next
    End Sub
    ''' <summary>
    ''' FILE_ACTION 1 opens and 2 saves; any other value returns an empty string. FILE_NAME is
    ''' passed on ByRef, so the chosen path comes back to the caller through it.
    ''' </summary>
    Public Function File_IO(ByRef FILE_ACTION As Short, ByRef EXT As String, ByRef FILE_NAME As String, ByRef FILE_TITLE As String, ByRef RECYCLE_OK As Short) As String
        Dim INIT_DIR As String, LOCAL_REPLY As String
        LOCAL_REPLY = ""
        APP_CANCEL = 0
        ' The dialog starts in the folder of the current file when there is one, and otherwise in
        ' the default FILE_PATH.
        If FILE_NAME <> "" Then
            INIT_DIR = Get_Path(FILE_NAME)
        Else
            INIT_DIR = FILE_PATH
        End If
        On Error GoTo ERROR_TAG
        Select Case FILE_ACTION
            Case 1
                LOCAL_REPLY = File_IO_Open(INIT_DIR, EXT, FILE_NAME, FILE_TITLE)
            Case 2
                LOCAL_REPLY = File_IO_Save(INIT_DIR, EXT, FILE_NAME, FILE_TITLE, RECYCLE_OK)
        End Select
END_FUNCT:
        On Error GoTo 0
        File_IO = LOCAL_REPLY
        Exit Function
' A runtime error in either dialog helper ends here and is reported exactly like a user cancel:
' the reply is "CANCEL" and APP_CANCEL is -1.
ERROR_TAG:
        LOCAL_REPLY = "CANCEL"
        APP_CANCEL = -1
        Resume END_FUNCT
    End Function
    ''' <summary>
    ''' Writes one line per control to a text file named after the form. Each line holds the Name
    ''' and Index followed by a comma, then the ToolTipText quoted by WriteLine. Members are reached
    ''' late-bound through CObj, and On Error Resume Next skips any statement that fails, so a
    ''' control without these members gives a partial line.
    ''' </summary>
    Public Sub Get_Tips(ByRef frm As Form)
        Dim J As Short, FIL As Short
        On Error Resume Next
        FIL = FreeFile()
        FileOpen(FIL, "\DEV\GC40DEV\TIPS\" & frm.Name & ".TXT", OpenMode.Output)
        For J = 0 To frm.Controls.Count - 1
            Print(FIL, CObj(frm.Controls(J)).Name & "," & Format(CObj(frm.Controls(J)).Index, "") & ",")
            WriteLine(FIL, CObj(frm.Controls(J)).ToolTipText)
        Next
        FileClose(FIL)
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Returns the text before the first space after trimming, for example "12.5 psig" gives
    ''' "12.5". Text with no space comes back whole and trimmed, and an empty string stays empty.
    ''' </summary>
    Public Function Get_Val_From_Str(ByRef S As String) As String
        Dim T As String, J As Short
        T = Trim(S)
        J = InStr(1, T, " ", CompareMethod.Binary)
        If J <> 0 Then
            Get_Val_From_Str = Left(T, J - 1)
        Else
            Get_Val_From_Str = T
        End If
    End Function
    ''' <summary>
    ''' Cuts a fixed-length or null-terminated buffer at its first null character and trims trailing
    ''' spaces. For example, "ABC  " followed by a null and "xx" gives "ABC". S is ByRef, so the
    ''' caller's variable is cleaned as well.
    ''' </summary>
    Public Function MakeStr(ByRef S As String) As String
        Dim I As Short
        I = InStr(1, S, vbNullChar)
        If I = 0 Then
            S = RTrim(S)
        Else
            S = Left(S, I - 1)
        End If
        MakeStr = RTrim(S)
    End Function
    ''' <summary>
    ''' Pads the cleaned text with nulls up to one more than the original length. For example, "AB
    ''' " (length 4) becomes "AB" plus three nulls, 5 characters in all. Because MakeStr is called
    ''' first, S is also cleaned in place.
    ''' </summary>
    Public Function MakeCStr(ByRef S As String) As String
        Dim K As Short, I As Short, TEMP_STR As String
        K = Len(S) + 1
        TEMP_STR = MakeStr(S)
        I = Len(TEMP_STR)
        For J As Short = I + 1 To K
            TEMP_STR = TEMP_STR & vbNullChar
        Next
        MakeCStr = TEMP_STR
    End Function
    ''' <summary>
    ''' Maps a line-style name to its code: 0 to 6 are drawn styles, and 98 and 99 mark the two
    ''' table entries. Any name not listed falls back to 0, the same as "Default".
    ''' </summary>
    Public Function Set_Pipe_Sym(ByRef SCRATCH As String) As Short
        Select Case SCRATCH
            Case "Default"
                Set_Pipe_Sym = 0
            Case "Solid"
                Set_Pipe_Sym = 1
            Case "Dashed"
                Set_Pipe_Sym = 2
            Case "Dotted"
                Set_Pipe_Sym = 3
            Case "Dash-Dot"
                Set_Pipe_Sym = 4
            Case "Dash-Dot-Dot"
                Set_Pipe_Sym = 5
            Case "Invisible"
                Set_Pipe_Sym = 6
            Case "Facility Table"
                Set_Pipe_Sym = 98
            Case "Pipe Table"
                Set_Pipe_Sym = 99
            Case Else
                Set_Pipe_Sym = 0
        End Select
    End Function
    ''' <summary>
    ''' The five values travel to CalcNotes through the G_ globals. APP_CANCEL is reset first so
    ''' that a stale value cannot cause the copy-back, and the edited globals return to the caller's
    ''' ByRef arguments only when APP_CANCEL is nonzero after the dialog closes.
    ''' </summary>
    Public Sub Show_Notes(ByRef LOCAL_TITLE As String, ByRef LOCAL_PROJECT As String, ByRef LOCAL_PREPARED As String, ByRef LOCAL_REVIEWED As String, ByRef LOCAL_NOTES As String)
        G_TITLE = LOCAL_TITLE
        G_PROJECT = LOCAL_PROJECT
        G_PREPARED = LOCAL_PREPARED
        G_REVIEWED = LOCAL_REVIEWED
        G_NOTES = LOCAL_NOTES
        APP_CANCEL = 0
        CalcNotes.ShowDialog()
        If APP_CANCEL Then
            LOCAL_TITLE = G_TITLE
            LOCAL_PROJECT = G_PROJECT
            LOCAL_PREPARED = G_PREPARED
            LOCAL_REVIEWED = G_REVIEWED
            LOCAL_NOTES = G_NOTES
        End If
    End Sub
    ''' <summary>
    ''' Any exception raised by SendKeys.Send is ignored, so the caller is never told whether the
    ''' keys were delivered.
    ''' </summary>
    Public Sub Send_Key(ByRef KEY As String)
        On Error Resume Next
        SendKeys.Send(KEY)
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' The arguments reach the ShowDevice dialog through the DEV_SHOW record, which is filled
    ''' before the modal call. A nonzero APPLY_OK enables the Apply button; nothing here disables
    ''' it, so a zero value leaves the button as it was.
    ''' </summary>
    Public Sub Show_Device(ByRef STYLE As Short, ByRef APPLY_OK As Short, ByRef IDX As Short, ByRef PUS As String, ByRef DUS As String, ByRef AUS As String, Optional ByRef MAX1 As String = "", Optional ByRef RQD1 As String = "")
        With DEV_SHOW
            .STYLE = STYLE
            .IDX = IDX
            .PUS = PUS
            .DUS = DUS
            .AUS = AUS
            .MAX_1 = MAX1
            .RQD_1 = RQD1
        End With
        If APPLY_OK Then ShowDevice.CMD_APPLY.Enabled = True
        ShowDevice.ShowDialog()
    End Sub
    ''' <summary>
    ''' Measures the pixel width the text would take in Arial 10 using TextRenderer, and narrows the
    ''' result to Short.
    ''' </summary>
    Public Function Text_Width(ByVal STR_VAL As String) As Short
        Dim TEXT_SIZE As Size, FNT As New Font("ARIAL", 10)
        TEXT_SIZE = TextRenderer.MeasureText(STR_VAL, FNT)
        FNT.Dispose()
        Text_Width = TEXT_SIZE.Width
    End Function
    ''' <summary>
    ''' On OK, FILE_NAME receives the chosen path and the first line of that file is returned. The
    ''' result is empty if the line cannot be read, and a cancel returns "CANCEL".
    ''' </summary>
    Public Function File_IO_Open(ByRef INIT_DIR As String, ByRef EXT As String, ByRef FILE_NAME As String, ByRef FILE_TITLE As String) As String
        Dim ofd As New OpenFileDialog(), LOCAL_REPLY As String, RTN As Short, J As Short
        LOCAL_REPLY = ""
        APP_CANCEL = 0
        With ofd
            .DefaultExt = EXT
            ' Only one filter entry is built; for example, EXT "dat" gives "(*.dat)|*.dat".
            .Filter = "(*." & EXT & ")|*." & EXT
            .FilterIndex = 1
            .AddExtension = True
            .CheckFileExists = True
            .Multiselect = False
            If INIT_DIR <> "" Then
                .InitialDirectory = INIT_DIR
            Else
                .InitialDirectory = FILE_PATH
            End If
        End With
        RTN = ofd.ShowDialog()
        If RTN = DialogResult.OK Then
            FILE_NAME = ofd.FileName
        Else
            LOCAL_REPLY = "CANCEL"
            APP_CANCEL = -1
            GoTo ERROR_TAG
        End If
        ' Dir returns an empty string for a missing path. Read errors are skipped, so the reply
        ' stays empty when LineInput fails.
        If Dir(FILE_NAME) <> "" Then
            On Error Resume Next
            J = FreeFile()
            FileOpen(J, FILE_NAME, OpenMode.Input)
            LOCAL_REPLY = LineInput(J)
            FileClose(J)
            On Error GoTo 0
        End If
ERROR_TAG:
        On Error GoTo 0
        File_IO_Open = LOCAL_REPLY
        Exit Function
        LOCAL_REPLY = "CANCEL"
        APP_CANCEL = -1
        Resume ERROR_TAG
    End Function
    ''' <summary>
    ''' Returns an empty string when a name is chosen and "CANCEL" otherwise. A blank FILE_NAME is
    ''' first replaced by "new_calculation." plus EXT, so the dialog always opens with a suggested
    ''' name.
    ''' </summary>
    Public Function File_IO_Save(ByRef INIT_DIR As String, ByRef EXT As String, ByRef FILE_NAME As String, ByRef FILE_TITLE As String, ByRef RECYCLE_OK As Short) As String
        Dim sfd As New SaveFileDialog(), LOCAL_REPLY As String, RTN As Short
        LOCAL_REPLY = ""
        APP_CANCEL = 0
        If String.IsNullOrWhiteSpace(FILE_NAME) Then FILE_NAME = "new_calculation." & EXT
        With sfd
            .Title = FILE_TITLE
            .FileName = FILE_NAME
            .DefaultExt = EXT
            .Filter = "(*." & EXT & ")|*." & EXT
            .FilterIndex = 1
            .AddExtension = True
            ' The user must confirm replacing an existing file before the dialog returns OK.
            .OverwritePrompt = True
            .InitialDirectory = INIT_DIR
        End With
        RTN = sfd.ShowDialog()
        If RTN = DialogResult.OK Then
            FILE_NAME = sfd.FileName
        Else
            LOCAL_REPLY = "CANCEL"
            APP_CANCEL = -1
            GoTo END_FUNCT
        End If
        ' When RECYCLE_OK is nonzero, the confirmed path goes to Recycle_File before control
        ' returns to the caller.
        If RECYCLE_OK Then Recycle_File(FILE_NAME)
END_FUNCT:
        On Error GoTo 0
        File_IO_Save = LOCAL_REPLY
    End Function
    ''' <summary>
    ''' Only -1 shows the wait cursor; every other value restores the default cursor.
    ''' </summary>
    Public Sub Set_App_Wait(ByRef ACTION As Short)
        Select Case ACTION
            Case -1
                Cursor.Current = Cursors.WaitCursor
            Case Else
                Cursor.Current = Cursors.Default
        End Select
    End Sub
    ''' <summary>
    ''' Returns the last CNT characters, for example ("ABCDE", 2) gives "DE". A CNT larger than the
    ''' length returns an empty string instead of the whole text.
    ''' </summary>
    Public Function Right_Str(ByRef STR_VAL As String, CNT As Short) As String
        Dim LN As Short
        LN = Len(STR_VAL)
        If CNT > LN Then
            Right_Str = ""
        Else
            Right_Str = STR_VAL.Substring(LN - CNT, CNT)
        End If
    End Function
    ''' <summary>
    ''' A CNT of zero or less gives an empty string. Substring throws when CNT exceeds the length,
    ''' so callers must keep CNT within the text.
    ''' </summary>
    Public Function Left_Str(ByRef STR_VAL As String, CNT As Short) As String
        If CNT <= 0 Then
            Left_Str = ""
        Else
            Left_Str = STR_VAL.Substring(0, CNT)
        End If
    End Function
    ''' <summary>
    ''' Builds CNT spaces; a CNT of 1 or less still returns a single space.
    ''' </summary>
    Public Function Init_Str(CNT As Short) As String
        Dim j As Short, str As String
        str = " "
        For j = 2 To CNT
            str = str & " "
        Next
        Return str
    End Function
    ''' <summary>
    ''' A nonzero LINE_STYLE joins lines with FNCT_PRINT.LINEFEED, and zero uses vbCr. APP_STYLE
    ''' values other than 0, 1 and 2 add no licence section, and the time-limit line appears only
    ''' when DEMO_DAYS is above 0.
    ''' </summary>
    Public Function Get_About_GC(ByRef LINE_STYLE As Short) As String

        Dim LOCAL_REPLY As String = "", LF As String
        If LINE_STYLE Then
            LF = FNCT_PRINT.LINEFEED
        Else
            LF = vbCr
        End If
        LOCAL_REPLY = COPYRIGHT_STR & LF
        LOCAL_REPLY &= REV & LF & LF
        Select Case APP_STYLE
            Case 0
                LOCAL_REPLY &= LF & LF & "This Is A Demonstration Version." & LF & LF
            Case 1
                LOCAL_REPLY &= "Licensed To: " & CUST_NAME & LF
                LOCAL_REPLY &= "Customer ID: " & CUST_ID & LF & LF
            Case 2
                LOCAL_REPLY &= "Licensed To: " & CUST_NAME & LF & LF
        End Select
        If DEMO_DAYS > 0 Then LOCAL_REPLY &= "This License Is Time Limited - " & Format(DEMO_DAYS, "0") & " Days Of Operation Remain." & LF & LF
        LOCAL_REPLY &= "Application Path: " & APP_PATH & LF
        LOCAL_REPLY &= "Property Tables Path: " & PROP_PATH & LF
        LOCAL_REPLY &= "Specifications Path: " & SPEC_PATH & LF
        LOCAL_REPLY &= "Initialization Files Path: " & INI_PATH & LF
        LOCAL_REPLY &= "Default File Path: " & FILE_PATH & LF & LF
        ' If FileDateTime fails, Resume Next skips the whole statement, so a missing file drops
        ' its date line instead of stopping the text.
        On Error Resume Next
        LOCAL_REPLY &= "LantaNia EXE Date: " & FileDateTime(APP_PATH & "LantaNia.exe") & LF
        LOCAL_REPLY &= "Startup EXE Date: " & FileDateTime(APP_PATH & "gc_startup.exe") & LF
        LOCAL_REPLY &= "LantaNia API Date: " & FileDateTime(APP_PATH & "gcapi.dll") & LF & LF
        On Error GoTo 0
        LOCAL_REPLY &= "Detected Decimal Symbol: " & DECIMAL_SYM & LF
        LOCAL_REPLY &= "Detected Digit Grouping Symbol: " & THOUSAND_SYM & LF & LF
        Get_About_GC = LOCAL_REPLY
    End Function
    ''' <summary>
    ''' The item's Tag stores IDX so that App_Menu_Click can look up the target path in XAPP_P with
    ''' the same index as the caption in XAPP_D.
    ''' </summary>
    Public Sub Add_App_Menu(ByVal IDX As Short)
        Dim FILE_MENU As ToolStripMenuItem
        With LantaNia.mnuApp.DropDownItems
            FILE_MENU = New ToolStripMenuItem With {
                .Text = XAPP_D(IDX),
                .Tag = IDX
            }
            AddHandler FILE_MENU.Click, AddressOf App_Menu_Click
            .Add(FILE_MENU)
        End With
    End Sub
    ''' <summary>
    ''' Removes all XAPP_COUNT items by deleting position 5 repeatedly, which relies on the external
    ''' items following five fixed entries. It then closes the gap in the arrays and blanks the
    ''' freed slots. For example, a count of 3 with IDX 2 leaves a count of 2, old item 3 in slot 2,
    ''' and slot 3 cleared. The menu is not rebuilt here.
    ''' </summary>
    Public Sub Del_App_Menu(ByVal IDX As Short)
        For J As Short = 1 To XAPP_COUNT
            LantaNia.mnuApp.DropDownItems.RemoveAt(5)
        Next
        XAPP_COUNT -= 1
        For J As Short = IDX To XAPP_COUNT
            XAPP_D(J) = XAPP_D(J + 1)
            XAPP_P(J) = XAPP_P(J + 1)
        Next
        For J As Short = XAPP_COUNT + 1 To UBound(XAPP_D)
            XAPP_D(J) = ""
            XAPP_P(J) = ""
        Next
    End Sub
    Public Sub App_Menu_Click(sender As Object, e As EventArgs)
        ' This local APP_PATH hides the module-level one of the same name inside this Sub.
        Dim APP_PATH As String = XAPP_P(sender.Tag), RTN As Integer
        Select Case UCase(Get_Ext(APP_PATH))
            Case "EXE", "BAT", ""
                On Error Resume Next
                RTN = Shell(APP_PATH, AppWinStyle.NormalFocus, False)
                On Error GoTo 0
                If RTN = 0 Then
                    Dim O As MsgBoxStyle
                    O = MsgBoxStyle.Critical
                    MsgBox("An Error Occurred While Trying To Execute The Selected File (" & APP_PATH & ").", O, "LantaNia Error...")
                    Exit Sub
                End If
            Case "PDF", "HTM", "HTML"
                On Error Resume Next
                ' ShellExecute returns a value above 32 on success, which is why 32 or less is
                ' treated as failure.
                RTN = DLL_WIN_API.ShellExecute(LantaNia.Handle.ToInt32, "OPEN", APP_PATH, "", "", vbNormalFocus)
                On Error GoTo 0
                If RTN <= 32 Then
                    Dim O As MsgBoxStyle
                    O = MsgBoxStyle.Critical
                    MsgBox("An Error Occurred While Trying To Display The Selected File (" & APP_PATH & ").", O, "LantaNia Error...")
                End If
            Case Else
                If InStr(1, UCase(APP_PATH), "HTTP://") > 0 OrElse InStr(1, UCase(APP_PATH), "HTTPS://") > 0 Then
                    On Error Resume Next
                    RTN = DLL_WIN_API.ShellExecute(LantaNia.Handle.ToInt32, "OPEN", APP_PATH, "", "", vbNormalFocus)
                    On Error GoTo 0
                    If RTN <= 32 Then
                        Dim O As MsgBoxStyle
                        O = MsgBoxStyle.Critical
                        MsgBox("An Error Occurred While Trying To Display The Selected Web Location (" & APP_PATH & ").", O, "LantaNia Error...")
                    End If
                ElseIf InStr(1, UCase(APP_PATH), "FTP://") Then
                    On Error Resume Next
                    RTN = DLL_WIN_API.ShellExecute(LantaNia.Handle.ToInt32, "OPEN", APP_PATH, "", "", vbNormalFocus)
                    On Error GoTo 0
                    If RTN <= 32 Then
                        Dim O As MsgBoxStyle
                        O = MsgBoxStyle.Critical
                        MsgBox("An Error Occurred While Trying To Display The Selected FTP Site (" & APP_PATH & ").", O, "LantaNia Error...")
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Style 0 turns a number into station text, for example 1234.5 gives "12 + 34.50", and -1234.5
    ''' gives "(12 + 34.50)" with the sign shown as parentheses. Any other style joins "12 + 34"
    ''' back into "1234", and text without a plus sign is returned unchanged.
    ''' </summary>
    Public Function Station_Format(ByRef station As String, Optional style As Short = 0) As String
        Dim val1 As Single, val2 As Single, idx As Integer, rtn As String = ""
        Select Case style
            Case 0
                val1 = CVal(station)
                If val1 < 0 Then
                    val1 = -val1
                    val2 = Math.Abs(val1 Mod 100)
                    idx = CInt(Math.Floor(val1 / 100))
                    rtn = "(" & Format(Math.Abs(idx), "0") & " + " & Format(val2, "00.00") & ")"
                Else
                    val2 = Math.Abs(val1 Mod 100)
                    idx = CInt(Math.Floor(val1 / 100))
                    rtn = Format(idx, "0") & " + " & Format(val2, "00.00")
                End If
            Case Else
                idx = InStr(station, "+")
                If idx Then
                    val1 = CInt(Trim(Left(station, idx - 1)))
                    val2 = CInt(Trim(Right(station, station.Length - idx)))
                    rtn = Format(val1, "0") & Format(val2, "00")
                Else
                    rtn = station
                End If
        End Select
        Station_Format = rtn
    End Function
End Module
