Partial Friend Class CalcThermal
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in order: reset the state flags, build the unit lists, set the number formats,
    ''' call Form_Initialize, colour the result boxes, then clear FORM_LOADING. FORMNO is used
    ''' here and in Paint and FormClosed, so all of them address the same form slot.
    ''' </summary>
    Private Sub CalcThermal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        APPLY_OK = 0
        CALC_OK = 0

        ZF = 1

        FORM_LOADING = 1

        CALC_DONE = 0

        CMD_CALC.Text = "*** Ca&lculate ***"

        'locate form on the screen
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        'set the help ID and make a call to Windows Help
        Enable_Help_CMD(Name, CMD_HELP)

        'set the form style
        APPFORM(FORMNO).Style = 1

        ' The lists must be filled before Form_Initialize or any loader calls Set_List on them.
        Make_List_Units(UNIT_LST_LUS1, "LUS", -1)
        Make_List_Units(UNIT_LST_LUS2, "LUS", -1)
        Make_List_Units(UNIT_LST_XUS, "XUS", -1)
        Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Make_List_Units(UNIT_LST_SUS1, "PUS", -1)
        Make_List_Units(UNIT_LST_SUS2, "PUS", -1)

        ' DEC(33) gets zero decimals, and Get_GC50 uses it later to write the zeroed delta-length
        ' and temperature fields.
        DEC(35).FORMAT_STR = Set_Dec(2)
        DEC(33).FORMAT_STR = Set_Dec(0)

        ' This runs while FORM_LOADING is still 1, so any Clear_Form reached from here only marks
        ' CHANGED.
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        'lock fields
        DAT_STRESSMAX.BackColor = Set_VB_Color(CALC_COLOR)
        ' The four computed boxes share one background colour that sets them apart from the input
        ' boxes.
        DAT_STRESSMIN.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_DLMINCALC.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_DLMAXCALC.BackColor = Set_VB_Color(CALC_COLOR)

        FIRST_PAINT = -1

        FORM_LOADING = 0

        If CMD_CLOSE.Text <> "&Close" Then
            APPLY_OK = 1

            OPT_MAXTEMP.Visible = True
            OPT_MINTEMP.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Shared pipe data is loaded here rather than in Load, and only on the first paint after Load.
    ''' CHANGED is cleared on that first paint only, so edits made before it are no longer
    ''' flagged afterwards.
    ''' </summary>
    Private Sub CalcThermal_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        'put data to the form
        If FIRST_PAINT Then
            With SHARED_PIPE_DATA
                ' Nothing is copied unless the PREF(2) preference is set.
                If PREF(PREF_IDX_SHARE_DATA) Then
                    ' shared form data
                    Select Case Ck_Shared_Form(FORMNO)
                        ' A result of 2 hands the whole form to Set_Shared_Form, and 0 leaves the
                        ' fields untouched.
                        Case SHARE_FORMNO.SAME
                            Set_Shared_Form(Me)
                        Case SHARE_FORMNO.NONE
                        Case Else
                            ' Each shared value is copied only when it is non-empty, together with
                            ' its unit, so blank entries keep what Form_Initialize loaded.
                            If .L <> "" Then
                                DAT_OL.Text = .L
                                Set_List(UNIT_LST_LUS1, .LUS)
                            End If

                            If .T1 <> "" Then
                                DAT_TI.Text = .T1
                                Set_List(UNIT_LST_TUS, .TUS)
                                ' The handler is called directly so its unit logic runs before the
                                ' temperature texts are filled.
                                UNIT_LST_TUS_SelectedIndexChanged(sender, New System.EventArgs)
                                ' When no second temperature is shared, the minimum temperature
                                ' takes the first one, so both boxes start equal.
                                If .T2 <> "" Then
                                    DAT_TMIN.Text = .T2
                                Else
                                    DAT_TMIN.Text = .T1
                                End If
                            End If

                            If .SMYS <> "" Then
                                DAT_SMYS.Text = .SMYS
                                Set_List(UNIT_LST_SUS1, .SUS)
                            End If

                            If .PSMYS <> "" Then DAT_PSMYS.Text = .PSMYS

                            If .MOE <> "" Then
                                DAT_MOE.Text = .MOE
                                Set_List(UNIT_LST_SUS2, .MUS)
                            End If

                    End Select
                End If
            End With
            FIRST_PAINT = 0
            CHANGED = 0
        End If


    End Sub

    ''' <summary>
    ''' The file layout is two header lines, ten numbers, six unit captions, two selectors, the
    ''' temperature flag, four text lines and the notes. The order of these values differs from the
    ''' order both legacy readers expect.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        ' Any failure, such as a bad path or an unconvertible text, closes the file and is
        ' reported.
        On Error GoTo SAVE_ERR
        Dim F As Short

        F = FreeFile()
        FileOpen(F, FILE, OpenMode.Output)

        ' The header is VER_NO followed by PRGM_VER.
        PrintLine(F, VER_NO)
        PrintLine(F, PRGM_VER)

        ' The number order is OL, XCOEFF, TI, SMYS, PSMYS, MOE, DLMIN, DLMAX, TMIN, TMAX.
        WriteLine(F, CVal(DAT_OL.Text))
        WriteLine(F, CVal(DAT_XCOEFF.Text))
        WriteLine(F, CVal(DAT_TI.Text))
        WriteLine(F, CVal(DAT_SMYS.Text))
        WriteLine(F, CVal(DAT_PSMYS.Text))
        WriteLine(F, CVal(DAT_MOE.Text))
        WriteLine(F, CVal(DAT_DLMIN.Text))
        WriteLine(F, CVal(DAT_DLMAX.Text))
        WriteLine(F, CVal(DAT_TMIN.Text))
        WriteLine(F, CVal(DAT_TMAX.Text))

        PrintLine(F, UNIT_LST_LUS1.Text)
        PrintLine(F, UNIT_LST_LUS2.Text)
        PrintLine(F, UNIT_LST_XUS.Text)
        PrintLine(F, UNIT_LST_TUS.Text)
        PrintLine(F, UNIT_LST_SUS1.Text)
        PrintLine(F, UNIT_LST_SUS2.Text)

        PrintLine(F, CALC_ITEM)
        PrintLine(F, CALC_ITEM_2)

        ' The flag is 1 when the maximum-temperature option is checked and 0 otherwise.
        If OPT_MAXTEMP.Checked Then
            PrintLine(F, 1)
        Else
            PrintLine(F, 0)
        End If
        PrintLine(F, LOCAL_TITLE)
        PrintLine(F, LOCAL_PROJECT)
        PrintLine(F, LOCAL_PREPARED)
        PrintLine(F, LOCAL_REVIEWED)
        PrintLine(F, LOCAL_NOTES)
        FileClose(F)
        CHANGED = 0

        On Error GoTo 0
        Exit Sub

SAVE_ERR:
        FileClose(F)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    ''' <summary>
    ''' Reads the older format: one header token, nine skipped tokens, six numbers, six unit codes,
    ''' then SMYS and MOE as raw text, followed by the two selectors, the title and the notes.
    ''' Project, prepared and reviewed are blanked because this format has no such lines.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String)

        Dim F, I As Short
        Dim A As String = ""

        ' A failed Input is skipped, so the next Format line shows whatever VAL still held from
        ' the previous read.
        On Error Resume Next

        CALC_OK = 0

        F = FreeFile()

        FileOpen(F, DATAFILE, OpenMode.Input)

        Input(F, A)

        ' Nine tokens are discarded here, for I = 0 through 8.
        For I = 0 To 8
            Input(F, A)
        Next I

        ' grab data from data file
        Dim VAL As Single
        Input(F, VAL)
        DAT_OL.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_DLMIN.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_XCOEFF.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_TI.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_TMIN.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_PSMYS.Text = Format(VAL, "0.##########")

        'grab data from data file
        Input(F, A)
        ' Each legacy unit code passes through Convert_Legacy_Units before it is selected in its
        ' list.
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_LUS1, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_LUS2, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_XUS, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_TUS, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_SUS1, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_SUS2, A)

        Input(F, A)
        DAT_SMYS.Text = A

        Input(F, A)
        DAT_MOE.Text = A
        ' Here 0 to 3 select OL, DL, TI or TCK. Any other value marks nothing.
        Input(F, I)

        'test type
        Select Case I
            Case 0
                Calc_Click(CALC_LBL_OL, DAT_OL, 0)
            Case 1
                Calc_Click(CALC_LBL_DL, DAT_DLMIN, 0)
            Case 2
                Calc_Click(CALC_LBL_TI, DAT_TI, 0)
            Case 3
                Calc_Click(CALC_LBL_TCK, DAT_TMIN, 0)
        End Select
        ' Values 5 and 6 mark SMYS or PSMYS as the stress to solve for.
        Input(F, CALC_ITEM_2)
        Select Case CALC_ITEM_2
            Case 5
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS, 0)
            Case 6
                Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS, 0)
        End Select

        LOCAL_TITLE = LineInput(F)
        LOCAL_NOTES = CalcNotes.Notes_IO(F)
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        FileClose(F)

        On Error GoTo 0

        ' After the file is closed, DLMIN, DLMAX, TMIN and TMAX are forced to "0", which replaces
        ' the DLMIN and TMIN values read above.
        VAL = 0
        DAT_DLMIN.Text = Format(VAL, "0.##########")
        DAT_DLMAX.Text = Format(VAL, "0.##########")
        DAT_TMIN.Text = Format(VAL, "0.##########")
        DAT_TMAX.Text = Format(VAL, "0.##########")
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Invalidates the previous results. Load, both loaders and Clear_All call it, so any input
    ''' change clears the computed boxes and restores the calculate caption.
    ''' </summary>
    Public Sub Clear_Form()
        CHANGED = 1
        ' During Load only the CHANGED flag is set.
        If FORM_LOADING Then Exit Sub
        DAT_DLMINCALC.Text = ""
        DAT_STRESSMIN.Text = ""
        DAT_STRESSMAX.Text = ""
        DAT_DLMAXCALC.Text = ""
        DAT_PSMYS.ForeColor = Set_VB_Color(WINDOW_TEXT)
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub

    ''' <summary>
    ''' Reads the newer legacy format. It skips a header token, one whole line and two counted
    ''' blocks, then reads eight numbers and six unit codes, followed by the selectors, the
    ''' temperature flag, four text lines and the notes.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim F, I, J As Short
        Dim A As String = ""
        Dim TICK As Short

        On Error Resume Next

        CALC_OK = 0

        F = FreeFile()

        FileOpen(F, DATAFILE, OpenMode.Input)

        Input(F, A)
        A = LineInput(F)

        Dim VAL As Single

        ' TICK and J size the two blocks that are skipped next.
        Input(F, TICK)
        Input(F, J)

        ' The loop skips J+1 tokens, for example 3 when J is 2.
        For I = 0 To J
            Input(F, A)
        Next I

        ' The loop skips TICK-99 tokens, so TICK = 102 skips 3 and any value below 100 skips none.
        For I = 100 To TICK
            Input(F, A)
        Next I

        ' The number order is OL, DLMIN, XCOEFF, TI, TMIN, SMYS, PSMYS, MOE.
        Input(F, VAL)
        DAT_OL.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_DLMIN.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_XCOEFF.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_TI.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_TMIN.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_SMYS.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_PSMYS.Text = Format(VAL, "0.##########")
        Input(F, VAL)
        DAT_MOE.Text = Format(VAL, "0.##########")

        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_LUS1, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_LUS2, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_XUS, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_TUS, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_SUS1, A)
        Input(F, A)
        A = Convert_Legacy_Units(A)
        Set_List(UNIT_LST_SUS2, A)

        'calc where?
        Input(F, CALC_ITEM)

        'test type
        Select Case CALC_ITEM
            ' Selector 2 has no case here, so it marks no field.
            Case 0
                Calc_Click(CALC_LBL_OL, DAT_OL, 0)
            Case 1
                Calc_Click(CALC_LBL_DL, DAT_DLMIN, 0)
            Case 3
                Calc_Click(CALC_LBL_TI, DAT_TI, 0)
            Case 4
                Calc_Click(CALC_LBL_TCK, DAT_TMIN, 0)
        End Select

        Input(F, CALC_ITEM_2)
        Select Case CALC_ITEM_2
            Case 5
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS, 0)
            Case 6
                Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS, 0)
        End Select

        Input(F, I)

        ' A nonzero flag selects the minimum-temperature option. This is the reverse of Save_Data,
        ' where 1 means the maximum option was checked.
        If I Then
            OPT_MINTEMP.Checked = True
        Else
            OPT_MAXTEMP.Checked = True
        End If
        LOCAL_TITLE = LineInput(F)
        LOCAL_PROJECT = LineInput(F)
        LOCAL_PREPARED = LineInput(F)
        LOCAL_REVIEWED = LineInput(F)
        LOCAL_NOTES = CalcNotes.Notes_IO(F)
        FileClose(F)

        On Error GoTo 0

        VAL = 0
        ' DEC(33) was set to zero decimals in Load, so each of these fields shows "0".
        DAT_DLMIN.Text = Format(VAL, DEC(33).FORMAT_STR)
        DAT_DLMAX.Text = Format(VAL, DEC(33).FORMAT_STR)
        DAT_TMIN.Text = Format(VAL, DEC(33).FORMAT_STR)
        DAT_TMAX.Text = Format(VAL, DEC(33).FORMAT_STR)

        Clear_Form()
    End Sub

    ''' <summary>
    ''' Empties every input, result and report text, then runs Clear_Form. It also drops FILENAME
    ''' and restores the caption, which leaves the form untitled.
    ''' </summary>
    Public Sub Clear_All()
        CALC_OK = 0
        DAT_DLMIN.Text = ""
        DAT_DLMAX.Text = ""
        DAT_MOE.Text = ""
        DAT_OL.Text = ""
        DAT_PSMYS.Text = ""
        DAT_SMYS.Text = ""
        DAT_TMIN.Text = ""
        DAT_TI.Text = ""
        DAT_XCOEFF.Text = ""
        DAT_TMAX.Text = ""
        DAT_TMIN.Text = ""
        DAT_DLMINCALC.Text = ""
        DAT_STRESSMAX.Text = ""
        DAT_STRESSMIN.Text = ""
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Clear_Form()
        FILENAME = ""
        Text = "Thermal Expansion..."
    End Sub

    Private Sub CalcThermal_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dim INI_FILE As String

        If CANCEL_OK = 0 Then
            ' With a Name of CalcThermal, the file becomes FRM_INI_PATH followed by
            ' "CalcThermal.ini". Save_Form runs whether or not the data was saved.
            INI_FILE = FRM_INI_PATH & Name & ".ini"
            Save_Data(INI_FILE)
        End If
        Save_Form(Me, FORMNO, 0, 1)
    End Sub
End Class
