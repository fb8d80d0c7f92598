Partial Friend Class CalcLoss
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads a sequential file field by field in a fixed order, so every read here must stay in the
    ''' same order as the file's layout; verno chooses how the GP block is read.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, verno As Short)
        Dim FILE_NO As Short
        Dim BL_ST1, NO_COMP As String
        Dim TEMP_VAR As Single
        Dim SETSEL As Object
        Dim H, J, N As Short
        Dim DUMMY_STRING As String
        Dim DUMMY_STRING2 As String
        DUMMY_STRING = ""
        DUMMY_STRING2 = ""

        ' With errors suppressed, a failed read or conversion does not stop the load, and later
        ' statements still run against whatever position the file has reached.
        On Error Resume Next
        ' Marks that no result exists for the values about to be loaded.
        CALC_OK = 0
        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input)

        'read shape data portion
        Input(FILE_NO, DUMMY_STRING2)
        ' The Input above takes the first field of the header line, and LineInput discards the
        ' rest of that line so the numeric fields start on the next one.
        BL_ST1 = LineInput(FILE_NO)
        Input(FILE_NO, TEMP_VAR)
        ' This format shows at least one integer digit and up to ten decimals without trailing
        ' zeros, so 3 shows as "3", 0.125 as "0.125" and 2.50 as "2.5".
        DAT_D.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_DIMX.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_DIMY.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_AREA.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_SHAPEFACT.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_ZBREAK.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_HR.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_MIN.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_E.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_P1.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_Z1.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_T1.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_QLIM1.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_P2.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_Z2.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_T2.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_QLIM2.Text = Format(TEMP_VAR, "0.##########")
        Input(FILE_NO, TEMP_VAR)
        DAT_UNITVAL.Text = Format(TEMP_VAR, "0.##########")

        'Read Unit Lists
        Input(FILE_NO, BL_ST1)
        ' SETSEL is an Object so it can be passed ByRef to Set_List, and the result is assigned
        ' back to the control; the unit lists are stored in the order DUS, LUS, COSTUS, AUS,
        ' VOLUS1, EUS, PUS, TUS, QUS1, VOLUS2, QUS2.
        SETSEL = UNIT_LST_DUS
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_DUS = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_LUS
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_LUS = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_COSTUS
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_COSTUS = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_AUS
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_AUS = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_VOLUS1
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_VOLUS1 = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_EUS
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_EUS = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_PUS
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_PUS = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_TUS
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_TUS = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_QUS1
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_QUS1 = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_VOLUS2
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_VOLUS2 = SETSEL
        Input(FILE_NO, BL_ST1)
        SETSEL = UNIT_LST_QUS2
        Set_List(SETSEL, BL_ST1)
        UNIT_LST_QUS2 = SETSEL

        ' This value is kept and applied to UNIT_LST_ZUS only after the file is closed.
        Input(FILE_NO, DUMMY_STRING)

        Input(FILE_NO, TEMP_VAR)
        ' The equation list is selected by item data rather than by index.
        Set_List_Itemdata(LST_EQ, TEMP_VAR)

        Input(FILE_NO, N)
        ' The handler is also called directly, so it runs even when the stored state equals the
        ' current one and no change event would fire.
        CK_2WAY.CheckState = N
        Call CK_2WAY_CheckStateChanged(CK_2WAY, New System.EventArgs)


        Input(FILE_NO, N)
        CK_QLIM1.CheckState = N
        Call CK_QLIM1_CheckStateChanged(CK_QLIM1, New System.EventArgs)

        Input(FILE_NO, N)
        CK_QLIM2.CheckState = N
        Call CK_QLIM2_CheckStateChanged(CK_QLIM2, New System.EventArgs)

        Input(FILE_NO, N)
        ' Any nonzero value selects a severed pipe, and 0 selects a puncture.
        If N Then
            OPT_SEVERED.Checked = True
        Else
            OPT_PUNCTURE.Checked = True
        End If
        Input(FILE_NO, N)
        ' The values 2, 3 and 4 select circle, rectangle and irregular; any other value leaves the
        ' shape buttons as they were.
        Select Case N
            Case 2
                OPT_CIRCLE.Checked = True
            Case 3
                OPT_RECT.Checked = True
            Case 4
                OPT_IRREG.Checked = True
        End Select
        With COMP_1
            .Items.Clear()
            ' J is read first, and the loop then reads J+1 lines; for example, J=2 reads three
            ' lines. Empty lines are not added, so three lines with one blank give two items.
            Input(FILE_NO, J)
            For H = 0 To J
                NO_COMP = LineInput(FILE_NO)
                If NO_COMP <> "" Then
                    .Items.Add(NO_COMP)
                End If
            Next
        End With

        With COMP_2
            .Items.Clear()
            Input(FILE_NO, J)
            For H = 0 To J
                NO_COMP = LineInput(FILE_NO)
                If NO_COMP <> "" Then
                    .Items.Add(NO_COMP)
                End If
            Next
        End With

        ' A file of version 61 passes 1 to Read_GP_GC60 and a version 60 file passes 0; Set_Patm
        ' then applies the pressure method just read.
        If verno > 60 Then
            Read_GP_GC60(FILE_NO, GP, 1)
        Else
            Read_GP_GC60(FILE_NO, GP, 0)
        End If
        Set_Patm(GP.PATM_METHOD)

        ' The four header lines come next, and the notes follow through CalcNotes.Notes_IO, which
        ' reads from the same open file.
        LOCAL_TITLE = LineInput(FILE_NO)
        LOCAL_PROJECT = LineInput(FILE_NO)
        LOCAL_PREPARED = LineInput(FILE_NO)
        LOCAL_REVIEWED = LineInput(FILE_NO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
        FileClose(FILE_NO)
        ' Normal error handling resumes once the file is closed, so errors from the steps below
        ' are raised.
        On Error GoTo 0

        'set unit lists

        SETSEL = UNIT_LST_ZUS
        Set_List(SETSEL, DUMMY_STRING)
        UNIT_LST_ZUS = SETSEL
        ' The form is cleared last, after every value and unit has been set.
        Call Clear_Form()
    End Sub

    ''' <summary>
    ''' Handles eight of the unit lists; changing the ZUS, PUS, TUS or QUS1 lists does not run this
    ''' handler.
    ''' </summary>
    Private Sub UNIT_LST_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_VOLUS1.SelectedIndexChanged, UNIT_LST_COSTUS.SelectedIndexChanged, UNIT_LST_DUS.SelectedIndexChanged, UNIT_LST_LUS.SelectedIndexChanged, UNIT_LST_AUS.SelectedIndexChanged, UNIT_LST_VOLUS2.SelectedIndexChanged, UNIT_LST_QUS2.SelectedIndexChanged, UNIT_LST_EUS.SelectedIndexChanged
        'this sub calls clear_form if Unit List is clicked as this prevents the total loss rate from being
        'incorrectly calculated based upon prior calculations
        Call Clear_Form()
    End Sub

    ''' <summary>
    ''' Runs the tab-change handler for the current tab once the form is first displayed.
    ''' </summary>
    Private Sub CalcLoss_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TB_SelectedIndexChanged(TAB, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Dispatches on the version tag read from the file. It returns 1 after a load, 0 for "CANCEL",
    ''' and -1 for an unknown tag. GC40/GC41 pass type 0/1 to Get_GC40, and GC50/GC51/GC52 pass type
    ''' 0/1/2 to Get_GC50.
    ''' </summary>
    Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        Dim verno As Short = 0
        Select Case ver_str
            Case "GC40_LOS"
                Dim type As Short
                type = 0
                Call Get_GC40(filename, type)
            Case "GC41_LOS"
                Dim type As Short
                type = 1
                Call Get_GC40(filename, type)
            Case "GC50_LOS"
                Dim type As Short
                type = 0
                Call Get_GC50(filename, type)
            Case "GC51_LOS"
                Dim type As Short
                type = 1
                Call Get_GC50(filename, type)
            Case "GC52_LOS"
                Dim type As Short
                type = 2
                Call Get_GC50(filename, type)
            Case "GC60_LOS"
                Call Get_GC60(filename, 60)
            Case VER_NO
                Call Get_GC60(filename, 61)
            Case "CANCEL"
                'do nothing
                Return verno
            Case Else
                verno = -1
                Return verno
        End Select

        verno = 1
        Return verno
    End Function


    ''' <summary>
    ''' Shows the form's context menu, with the clicked control passed as sender.
    ''' </summary>
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(Me.CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' A new CalcLoss instance is handed with this form to Open_Duplicate_Form, which sets up the
    ''' second window.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim frm As CalcLoss
        frm = New CalcLoss
        Call Open_Duplicate_Form(Me, frm)
    End Sub

End Class
