Partial Friend Class CalcCone
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------
    ' Reads data from GC60/GC60V CONE Data File (fName$)
    '-----------------------------------------------------------
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim fnum As Short
        Dim J As String = ""
        Dim DAT As Single
        Dim K$ = ""
        ' Any failing read or parse does not stop the load; execution goes on with the next
        ' statement, so a short or malformed file still reaches the later steps.
        On Error Resume Next
        CALC_OK = 0

        ' FreeFile supplies an unused file number that every read below and Notes_IO share until
        ' FileClose.
        fnum = FreeFile()
        FileOpen(fnum, DATAFILE, OpenMode.Input)

        'input from data file
        Input(fnum, J)
        ' The first field and then the rest of the header line are read and dropped; the numeric
        ' fields start on the next record.
        J = LineInput(fnum)
        ' Fourteen values follow in a fixed order that must match the saved file; most use
        ' "0.##########", so 2.5 shows as "2.5" with up to ten decimals, while meter, X values and
        ' factor use FNCT_APP.FDec formats.
        Input(fnum, DAT)
        DAT_METER.Text = Format(DAT, FNCT_APP.FDec(4))
        Input(fnum, DAT)
        DAT_CONE.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_DP.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_Q.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_SP.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_Z.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_TF.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_ZB.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_ZF.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_TR_CONE.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_TR_TUBE.Text = Format$(DAT, "0.##########")
        Input(fnum, DAT)
        DAT_XCONE.Text = Format(DAT, FNCT_APP.FDec(8))
        Input(fnum, DAT)
        DAT_XTUBE.Text = Format(DAT, FNCT_APP.FDec(8))
        Input(fnum, DAT)
        DAT_MFACTOR.Text = Format(DAT, FNCT_APP.FDec(3))


        ' Each unit choice is a whole line handed to Set_List for its combo box.
        J = LineInput(fnum)
        Set_List(UNIT_LST_DUS, J)
        J = LineInput(fnum)
        Set_List(UNIT_LST_DPUS, J)
        J = LineInput(fnum)
        Set_List(UNIT_LST_QUS, J)
        J = LineInput(fnum)
        Set_List(UNIT_LST_PUS, J)
        ' This line is the compressibility unit; it is held in K$ and applied only after Set_ZF
        ' has run and the file is closed.
        K$ = LineInput(fnum)

        J = LineInput(fnum)
        Set_List(UNIT_LST_TUS, J)
        J = LineInput(fnum)
        Set_List(UNIT_LST_TRUS, J)
        J = LineInput(fnum)
        Set_List(UNIT_LST_XUS, J)
        J = LineInput(fnum)
        Set_List(UNIT_LST_VELUS, J)
        J = LineInput(fnum)
        ' The tube entry is written straight into the combo text rather than through Set_List.
        DAT_LST_TUBE.Text = J
        J = LineInput(fnum)
        Set_List(LST_METHOD, J)

        'input now just saves the value
        Input(fnum, CALC_ITEM)
        '4-27-05, Corrected to preset the output text
        Select Case CALC_ITEM
            ' Calc_Click presets which label and field act as the output; a saved value other than
            ' 1, 2 or 3 matches no case and presets nothing.
            Case CALC_ITEM_CONE
                Calc_Click(CALC_LBL_CONE, DAT_CONE)
            Case CALC_ITEM_DP
                Calc_Click(CALC_LBL_DP, DAT_DP)
            Case CALC_ITEM_Q
                Calc_Click(CALC_LBL_Q, DAT_Q)
        End Select

        ' File_Router passes 61 for the newer format, giving flag 1 to Read_GP_GC60, and 60 for
        ' the older one, giving flag 0.
        If verno > 60 Then
            Read_GP_GC60(fnum, GP, 1)
        Else
            Read_GP_GC60(fnum, GP, 0)
        End If
        Set_ZF(GP.Z_METHOD)
        Set_Patm(GP.PATM_METHOD)

        ' Four project header lines come next, then CalcNotes.Notes_IO reads the notes from the
        ' same open file.
        LOCAL_TITLE = LineInput(fnum)
        LOCAL_PROJECT = LineInput(fnum)
        LOCAL_PREPARED = LineInput(fnum)
        LOCAL_REVIEWED = LineInput(fnum)
        LOCAL_NOTES = CalcNotes.Notes_IO(fnum)

        FileClose(fnum)
        '--------------------------------
        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, K$)
        ' Clear_Form runs only after every field, list and setting has been restored.
        Clear_Form()
    End Sub
    Private Sub CalcCone_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus starts on the method list when the form first appears.
        LST_METHOD.Focus()
    End Sub
    '-----------------------------------------------------------
    ' v4.04 moved code into screen
    '-----------------------------------------------------------

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        ' The context menu is shown relative to the button that was clicked.
        Show_Context_Menu(CON_MEN, sender)
    End Sub
    Private Sub MENU_CALC_TABLE_Click(sender As Object, e As EventArgs) Handles MENU_CALC_TABLE.Click
        ' CALC_OK is set to 1 after Clear_Form and before Calculate(1).
        Clear_Form()
        CALC_OK = 1
        Calculate(1)
    End Sub
    ''' <summary>
    ''' Returns 1 after a recognised format is loaded, -1 for an unknown version string, and 0 for
    ''' "CANCEL", since Exit Function leaves the first assigned value.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case VER_NO
                Get_GC60(filename, 61)
            Case "GC60_VCONE"
                Get_GC60(filename, 60)
            Case "GC51_VCONE"
                ' The older GC51 format goes through Get_GC50 instead of Get_GC60.
                Call Get_GC50(filename)
            Case "CANCEL"
                Exit Function
            Case Else
                Return -1
        End Select
        Return 1
    End Function
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new CalcCone is handed to Open_Duplicate_Form together with this form.
        Dim NEW_INST As New CalcCone

        Open_Duplicate_Form(Me, NEW_INST)

    End Sub

End Class
