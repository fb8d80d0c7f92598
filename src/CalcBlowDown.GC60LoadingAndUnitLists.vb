Partial Class CalcBlowDown
    Inherits System.Windows.Forms.Form

    '#################################################################################
    Private Const VER_NO As String = "GC61_BLD"
    Private GC60_LOAD_FAILED As Boolean

    ''' <summary>
    ''' Switches the shared DAT_Z row by method: 0 disables it, 11 makes it an absolute-pressure
    ''' entry, and any other value makes it an elevation entry; the argument is only read.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim PAT As String
        Dim A1 As Short
        ' The current unit is saved before Make_List_Units refills the list, so it can be selected
        ' again afterwards.
        PAT = UNIT_LST_ZUS.Text
        A1 = 0
        ' A1 becomes 1 only when the row already showed atmospheric pressure, meaning the saved
        ' unit is a pressure unit worth keeping.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then A1 = 1
        Select Case PA_METHOD
            Case 0
                ' Method 0 keeps the label text and unit list as they were and only greys them
                ' out.
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                ' When the row was previously elevation, the saved unit is a length unit, so an
                ' absolute pressure unit is derived from the main pressure unit instead.
                If A1 Then
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, PAT)
                Else
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' Reselects the saved unit in the elevation list.
                FNCT_LIST.Set_List(UNIT_LST_ZUS, PAT)
        End Select
    End Sub
    ''' <summary>
    ''' Shared by all the Enter-key handlers: recalculates when CALC_OK is nonzero, otherwise clears
    ''' the results.
    ''' </summary>
    Sub CK_Calc()
        If (CALC_OK) Then
            ' Runs the Calculate button handler directly with a fresh EventArgs, so keyboard entry
            ' and the button take the same path.
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Me.Clear_Form()
        End If
    End Sub
    ''' <summary>
    ''' Makes LBL and DAT the unknown. All five label/input pairs are first reset to plain input,
    ''' then only the chosen pair is marked; reversing that order would unmark the choice.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)
        '------------------------------------------------------------------------------------------------------
        Call FNCT_FORMS.Set_Font_Underline(Me.CALC_LBL_CHOKE, 0)
        Call FNCT_FORMS.Set_Font_Underline(Me.CALC_LBL_DIN, 0)
        Call FNCT_FORMS.Set_Font_Underline(Me.CALC_LBL_PF, 0)
        Call FNCT_FORMS.Set_Font_Underline(Me.CALC_LBL_PI, 0)
        Call FNCT_FORMS.Set_Font_Underline(Me.CALC_LBL_TIME, 0)
        Call FNCT_FORMS.Set_Calc_Tip_(Me.CALC_LBL_CHOKE, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(Me.CALC_LBL_DIN, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(Me.CALC_LBL_PF, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(Me.CALC_LBL_PI, 0, TT)
        Call FNCT_FORMS.Set_Calc_Tip_(Me.CALC_LBL_TIME, 0, TT)
        '------------------------------------------------------------------------------------------------------
        Call FNCT_FORMS.Set_Calc(Me.DAT_LST_CHOKE, 0, 1, TT)
        Call FNCT_FORMS.Set_Calc(Me.DAT_LST_DIN, 0, 4, TT)
        Call FNCT_FORMS.Set_Calc(Me.DAT_PF, 0, 0, TT)
        Call FNCT_FORMS.Set_Calc(Me.DAT_PI, 0, 0, TT)
        Call FNCT_FORMS.Set_Calc(Me.DAT_TIME, 0, 0, TT)
        '------------------------------------------------------------------------------------------------------
        CALC_ITEM = CShort(LBL.Tag)
        '------------------------------------------------------------------------------------------------------
        If CALC_ITEM <> 2 Then
            Me.CMD_SEL_PIPE.Enabled = True
            Me.CMD_PIPE_INFO.Enabled = True
        Else
            Me.CMD_SEL_PIPE.Enabled = False
            Me.CMD_PIPE_INFO.Enabled = False
        End If
        '------------------------------------------------------------------------------------------------------
        Call FNCT_FORMS.Set_Font_Underline(LBL, 1)
        Call FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
        Call FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
        ' Focus moves on when the field being marked as calculated currently has it.
        If DAT.Focused Then Me.SelectNextControl(DAT, True, True, True, True)
        ' Results are cleared because they no longer match the newly chosen unknown.
        Call Me.Clear_Form()
    End Sub

    ''' <summary>
    ''' Both diameter unit labels follow the single diameter unit list.
    ''' </summary>
    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        '--------------------------------------------------------------------------------------------------------
        Me.UNITS_D2.Text = Me.UNIT_LST_DUS.Text
        Me.UNITS_D3.Text = Me.UNIT_LST_DUS.Text
    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        '--------------------------------------------------------------------------------------------------------
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = Keys.Enter Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        '--------------------------------------------------------------------------------------------------------
        Me.UNITS_PF.Text = Me.UNIT_LST_PUS.Text
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        '--------------------------------------------------------------------------------------------------------
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = Keys.Enter Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TIMEUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TIMEUS.KeyPress
        '--------------------------------------------------------------------------------------------------------
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = Keys.Enter Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        '--------------------------------------------------------------------------------------------------------
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = Keys.Enter Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_VOLUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS.KeyPress
        '--------------------------------------------------------------------------------------------------------
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = Keys.Enter Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        '--------------------------------------------------------------------------------------------------------
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = Keys.Enter Then Call CK_Calc()
    End Sub
    ''' <summary>
    ''' Reads a saved calculation field by field in a fixed order that must match the writer.
    ''' A statement that fails stops loading, closes the file and sets GC60_LOAD_FAILED.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        '----------------------------------------------------------------------
        Dim DATA, FILENO, L As Short
        Dim OPT2 As Single
        Dim FNAME, Temp1, TEMP As String
        FNAME = ""
        GC60_LOAD_FAILED = False
        On Error GoTo READ_FAIL
        '-----------------------------------------------------------------------
        CALC_OK = 0
        FILENO = FreeFile()
        FileOpen(FILENO, DATAFILE, OpenMode.Input)
        Input(FILENO, FNAME)
        ' Discards the rest of the header line after the leading name field.
        Temp1 = LineInput(FILENO)
        '----------------------------------------------------------------------
        'READ CALC INFO
        Input(FILENO, OPT2)
        ' The format keeps up to ten decimals and drops trailing zeros, so 12.5 shows as "12.5"
        ' and 3.0 as "3".
        DAT_PI.Text = Format(OPT2, "0.##########")
        Input(FILENO, OPT2)
        DAT_PF.Text = Format(OPT2, "0.##########")
        Input(FILENO, OPT2)
        DAT_TIME.Text = Format(OPT2, "0.##########")
        Input(FILENO, OPT2)
        ' DAT_Z holds either atmospheric pressure or elevation, depending on the method read later
        ' into GP.
        DAT_Z.Text = Format(OPT2, "0.##########")
        Input(FILENO, OPT2)
        DAT_T.Text = Format(OPT2, "0.##########")
        '   Get D1 Gauge
        Temp1 = LineInput(FILENO)
        ' Inlet and D2/D3 sizes are set through Text, so values missing from the list still show;
        ' choke and Cf entries go through Set_List.
        DAT_LST_DIN.Text = Trim(Temp1)
        'GET D2   Orifice
        Temp1 = LineInput(FILENO)
        FNCT_LIST.Set_List(DAT_LST_CHOKE, Trim(Temp1))
        Temp1 = LineInput(FILENO)
        DAT_LST_D2.Text = Trim(Temp1)
        '   Get D2 Cf
        Temp1 = LineInput(FILENO)
        FNCT_LIST.Set_List(DAT_LST_CF2, Trim(Temp1))
        '  get d3 test gauge tap
        Temp1 = LineInput(FILENO)
        DAT_LST_D3.Text = Trim(Temp1)
        'GET D3 Gauge  Actual Meter
        Temp1 = LineInput(FILENO)
        FNCT_LIST.Set_List(DAT_LST_CF3, Trim(Temp1))
        'GET PUS
        Temp1 = LineInput(FILENO)
        FNCT_LIST.Set_List(UNIT_LST_PUS, Trim(Temp1))
        'GET DUS
        Temp1 = LineInput(FILENO)
        FNCT_LIST.Set_List(UNIT_LST_DUS, Trim(Temp1))
        '   get tus
        Temp1 = LineInput(FILENO)
        FNCT_LIST.Set_List(UNIT_LST_TIMEUS, Trim(Temp1))
        'GET ZUS
        TEMP = LineInput(FILENO)
        Temp1 = LineInput(FILENO)
        FNCT_LIST.Set_List(UNIT_LST_TUS, Trim(Temp1))
        Temp1 = LineInput(FILENO)
        FNCT_LIST.Set_List(UNIT_LST_VOLUS, Trim(Temp1))
        COMP_SEG.Items.Clear()
        ' DATA is the last index, so 0 To DATA reads DATA+1 lines; for example DATA = 2 reads
        ' three lines. Blank lines are read but not added, and a negative value reads none.
        Input(FILENO, DATA) 'GET TOTAL COMP LINES

        If DATA >= 0 Then
            For L = 0 To DATA
                Temp1 = LineInput(FILENO)
                If Temp1 <> "" Then COMP_SEG.Items.Add(Temp1)
            Next
        End If
        Input(FILENO, OPT2)
        ' The stored number converts to a CheckState, where 0 is unchecked and 1 is checked.
        CK_D2.CheckState = OPT2
        Input(FILENO, OPT2)
        CK_D3.CheckState = OPT2
        ' The handlers are called explicitly so their effects apply even when the loaded state
        ' matches the current one and no change event fires.
        CK_D3_CheckStateChanged(Me.CK_D3, New System.EventArgs())
        CK_D2_CheckStateChanged(Me.CK_D2, New System.EventArgs())
        ' For codes other than 0, 1, 2, 3 and 8 no pair is marked, but CALC_ITEM keeps the code
        ' from the file.
        Input(FILENO, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_PI, DAT_PI)
            Case 1
                Call Calc_Click(CALC_LBL_PF, DAT_PF)
            Case 2
                Call Calc_Click(CALC_LBL_DIN, DAT_LST_DIN)
            Case 3
                Call Calc_Click(CALC_LBL_CHOKE, DAT_LST_CHOKE)
            Case 8
                Call Calc_Click(CALC_LBL_TIME, DAT_TIME)
        End Select
        '-----------------------------------------------------------------------------------------
        If verno > 60 Then
            FNCT_GP.Read_GP_GC60(FILENO, GP, 1)
        Else
            FNCT_GP.Read_GP_GC60(FILENO, GP, 0)
        End If
        ' Must follow the GP read, because the method comes from the file.
        Call Set_Patm(GP.PATM_METHOD)
        '-----------------------------------------------------------------------------------------
        LOCAL_TITLE = LineInput(FILENO)
        LOCAL_PROJECT = LineInput(FILENO)
        LOCAL_PREPARED = LineInput(FILENO)
        LOCAL_REVIEWED = LineInput(FILENO)
        ' Notes are read by CalcNotes.Notes_IO from the same open file, after the four header
        ' lines.
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)
        FileClose(FILENO)
        ' Error trapping is restored before the final unit selection and Clear_Form, so failures
        ' there reach the caller instead of READ_FAIL.
        On Error GoTo 0
        FNCT_LIST.Set_List(UNIT_LST_ZUS, TEMP)
        ' Results are cleared rather than recalculated, since CALC_OK is now 0.
        Me.Clear_Form()
        Exit Sub
READ_FAIL:
        Resume READ_CLOSE
READ_CLOSE:
        On Error Resume Next
        FileClose(FILENO)
        GC60_LOAD_FAILED = True
    End Sub

    Private Sub CK_D3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CK_D3.KeyPress
        '--------------------------------------------------------------------------------------------------
        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, False) = Keys.Enter Then Call CK_Calc()
    End Sub

    Private Sub CalcBlowDown_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '-----------------------------------------------------------------------------------------
        If Me.DAT_PI.ReadOnly Then
            Me.DAT_PF.Focus()
        Else
            Me.DAT_PI.Focus()
        End If
    End Sub
    '=================================================================================
    Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        '----------------------------------------------------------------------------------------
        File_Router = 0
        ' Returns 0 for "CANCEL", -1 for an unknown version string or a failed 6.x read, and 1 after
        ' a loader ran; both 6.x formats share Get_GC60 and are told apart by the number passed.
        Select Case ver_str
            Case "GC40_BLD"
                Call Get_GC40(filename)
            Case "GC50_BLD"
                Call Get_GC50(filename)
            Case "GC60_BLD"
                Call Get_GC60(filename, 60)
                If GC60_LOAD_FAILED Then
                    File_Router = -1
                    Exit Function
                End If
            Case VER_NO
                Call Get_GC60(filename, 61)
                If GC60_LOAD_FAILED Then
                    File_Router = -1
                    Exit Function
                End If
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function
        End Select
        File_Router = 1
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        '----------------------------------------------------------------------------------------------------
        Call FNCT_FORMS.Show_Context_Menu(Me.CON_MEN, sender)
    End Sub
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        '-----------------------------------------------------------------------------------------
        Dim NCALC As New CalcBlowDown
        Call FNCT_FORMS.Open_Duplicate_Form(Me, NCALC)
    End Sub

    Private Sub FRM_CALC_Enter(sender As Object, e As EventArgs) Handles FRM_CALC.Enter

    End Sub

End Class
