Option Strict Off
Option Explicit On
Partial Friend Class CalcRegulator
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the file strictly in order, so each read must match the saved layout: the version, one
    ''' line, eight numbers, six unit lines, the Z unit, the ST line, three flags, the gas block,
    ''' four header lines and the notes.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByRef verno As Short)

        Dim FIL_NO As Short
        Dim ST As String
        Dim CGCALC As Single
        Dim Q As Single
        Dim PIN As Single
        Dim POUT As Single
        Dim TIN As Single
        Dim Z As Single
        Dim PSET As Single
        Dim DROOP As Single
        Dim QUSUS As String
        Dim PUS1 As String
        Dim PUS2 As String
        Dim TUS As String
        Dim DROOPUS As String
        Dim VELUS As String
        Dim ZUS As String
        Dim CALC_REG As Short

        Dim verstring As String = ""

        ' If a read fails, execution continues with the next statement, so that variable keeps its
        ' default of 0 and its box is shown as "0" instead of the load stopping.
        On Error Resume Next

        CALC_OK = 0

        ' FreeFile supplies a file number not already open, and every read below uses it.
        FIL_NO = FreeFile()
        FileOpen(FIL_NO, DATAFILE, OpenMode.Input)


        ' The version text is read and then dropped, because the caller has already chosen this
        ' reader from it.
        Input(FIL_NO, verstring)

        ' This line is only skipped over: ST is read again before it is used.
        ST = LineInput(FIL_NO)

        Input(FIL_NO, CGCALC)
        ' The format "0.##########" shows up to ten decimals without trailing zeros, so 12.5 shows
        ' as "12.5" and 3 shows as "3".
        DAT_CGCALC.Text = Format(CGCALC, "0.##########")

        Input(FIL_NO, Q)
        DAT_Q.Text = Format(Q, "0.##########")

        Input(FIL_NO, PIN)
        DAT_PIN.Text = Format(PIN, "0.##########")

        Input(FIL_NO, POUT)
        DAT_POUT.Text = Format(POUT, "0.##########")

        Input(FIL_NO, TIN)
        DAT_TIN.Text = Format(TIN, "0.##########")

        Input(FIL_NO, Z)
        DAT_Z.Text = Format(Z, "0.##########")

        Input(FIL_NO, PSET)
        DAT_PSET.Text = Format(PSET, "0.##########")

        Input(FIL_NO, DROOP)
        DAT_LST_DROOP.Text = Format(DROOP, "")

        ' Unit lines are read whole, trimmed, and then matched to their list entries by Set_List.
        QUSUS = LineInput(FIL_NO)
        FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(QUSUS))

        PUS1 = LineInput(FIL_NO)
        FNCT_LIST.Set_List(UNIT_LST_PUS1, Trim(PUS1))

        PUS2 = LineInput(FIL_NO)
        FNCT_LIST.Set_List(UNIT_LST_PUS2, Trim(PUS2))

        TUS = LineInput(FIL_NO)
        FNCT_LIST.Set_List(UNIT_LST_TUS, Trim(TUS))

        DROOPUS = LineInput(FIL_NO)
        FNCT_LIST.Set_List(UNIT_LST_DROOP, Trim(DROOPUS))

        VELUS = LineInput(FIL_NO)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(VELUS))

        ' The Z unit is read here but applied only after the file is closed, and unlike the other
        ' units it is not trimmed.
        ZUS = LineInput(FIL_NO)
        ST = LineInput(FIL_NO)

        Input(FIL_NO, CALC_ITEM)
        Input(FIL_NO, CALC_ITEM_2)

        ' Any nonzero value selects failure mode, and 0 selects normal mode.
        Input(FIL_NO, CALC_REG)

        If CALC_REG <> 0 Then
            OPT_FAIL.Checked = True
        Else
            OPT_NORMAL.Checked = True
        End If

        ' File_Router passes 61 for the newest tag, which sets the flag to 1, and 60 for the older
        ' tag, which sets it to 0, so the gas property block is read with the matching layout.
        If verno > 60 Then
            FNCT_GP.Read_GP_GC60(FIL_NO, GP, 1)
        Else
            FNCT_GP.Read_GP_GC60(FIL_NO, GP, 0)
        End If

        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(FIL_NO)
        LOCAL_PROJECT = LineInput(FIL_NO)
        LOCAL_PREPARED = LineInput(FIL_NO)
        LOCAL_REVIEWED = LineInput(FIL_NO)
        ' The notes are read last from the same file number, so the four header lines must be read
        ' before them.
        LOCAL_NOTES = CalcNotes.Notes_IO(FIL_NO)

        FileClose(FIL_NO)

        ' Restores normal error handling, so failures in the list and click calls below are raised
        ' instead of skipped.
        On Error GoTo 0

        FNCT_LIST.Set_List(UNIT_LST_ZUS, ZUS)
        FNCT_LIST.Set_List(DAT_LST_ST, Trim(ST))

        ' Replays the saved calculated item through the same click handler a user would trigger; a
        ' value outside 0 to 3 selects nothing.
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_P, DAT_POUT)

            Case 1
                Calc_Click(CALC_LBL_CG, DAT_CGCALC)

            Case 2
                Calc_Click(CALC_LBL_Q, DAT_Q)

            Case 3
                Calc_Click(CALC_LBL_PIN, DAT_PIN)

        End Select

        Select Case CALC_ITEM_2
            Case 4
                Calc_Click(CALC_LBL_POUT, DAT_POUT)

            Case 7
                Calc_Click(CALC_LBL_PSET, DAT_PSET)
        End Select

        Clear_Form()

    End Sub


    Private Sub CalcRegulator_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        DAT_LST_ST.Focus()
    End Sub

    ''' <summary>
    ''' Clears the form first, then marks the calculation as requested before running Calculate with
    ''' 1.
    ''' </summary>
    Private Sub MENU_CALC_TABLE_Click(sender As Object, e As EventArgs) Handles MENU_CALC_TABLE.Click
        Clear_Form()
        CALC_OK = 1
        Calculate(1)
    End Sub

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' Every unit or droop change calls Clear_Form, the same step the table calculation takes
    ''' before it runs.
    ''' </summary>
    Private Sub UNIT_LST_QUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub DAT_LST_DROOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DAT_LST_DROOP.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_DROOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_DROOP.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_VELUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Returns 1 when a known tag was loaded, 0 for "CANCEL" and -1 for any other tag; for example,
    ''' "GC60_REG" runs Get_GC60 with 60 and returns 1.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short


        Dim verno As Short = 0
        Select Case ver_str
            Case VER_NO
                Get_GC60(filename, 61)
                verno = 1
            Case "GC60_REG"
                Get_GC60(filename, 60)
                verno = 1
            Case "GC51_REG"
                Get_GC51(filename)
                verno = 1
            Case "GC50_REG"
                Get_GC50(filename)
                verno = 1
            Case "GC40_REG"
                Get_GC40(filename)
                verno = 1
            ' Leaves verno at 0 and loads nothing.
            Case "CANCEL"
            Case Else
                verno = -1
        End Select
        File_Router = verno
    End Function
    ''' <summary>
    ''' A new, separate instance of this form is passed together with the current one to
    ''' Open_Duplicate_Form.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim dup As New CalcRegulator
        Open_Duplicate_Form(Me, dup)
    End Sub

    ''' <summary>
    ''' The tooltip mode follows the label colour: with the second colour, mode 1 is used if the
    ''' label is underlined and 0 if not, and any other colour gives mode 2.
    ''' </summary>
    Private Sub CALC_LBL_PIN_TT()
        Select Case CALC_LBL_PIN.ForeColor
            Case FNCT_COLOR.Set_VB_Color(-2147483630)
                Set_Calc_Tip_(CALC_LBL_PIN, 2, TT)
            Case FNCT_COLOR.Set_VB_Color(255)
                If CALC_LBL_PIN.Font.Underline Then
                    Set_Calc_Tip_(CALC_LBL_PIN, 1, TT)
                Else
                    Set_Calc_Tip_(CALC_LBL_PIN, 0, TT)
                End If
            Case Else
                Set_Calc_Tip_(CALC_LBL_PIN, 2, TT)
        End Select
    End Sub

    ''' <summary>
    ''' In failure mode, any CALC_ITEM other than 0 sets DAT_POUT through Set_Calc with tip mode 2.
    ''' In normal mode, only CALC_ITEM 0 gives both the outlet and set-pressure labels tip mode 1,
    ''' and other cases change nothing.
    ''' </summary>
    Private Sub CALC_LBL_P_TT()
        If OPT_FAIL.Checked Then
            Select Case CALC_ITEM
                Case 0
                Case Else
                    Set_Calc(DAT_POUT, 0, 0, TT)
                    Set_Calc_Tip_(CALC_LBL_POUT, 2, TT)
            End Select
        Else
            Select Case CALC_ITEM
                Case 0
                    Set_Calc_Tip_(CALC_LBL_POUT, 1, TT)
                    Set_Calc_Tip_(CALC_LBL_PSET, 1, TT)
            End Select
        End If
    End Sub
End Class
