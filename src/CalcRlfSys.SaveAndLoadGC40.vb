Partial Class CalcRlfSys
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' The settings save is skipped when CANCEL_OK is set. Save_Form and the BASE_BLOCK reset run
    ''' on every close.
    ''' </summary>
    Private Sub CalcRlfSys_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim FILE As String

        If CANCEL_OK = False Then
            FILE = FRM_INI_PATH & Me.Name & ".ini"
            Save_Data(FILE)
        End If
        Call FNCT_FORMS.Save_Form(Me, FORMNO, TAB.SelectedIndex, 1)
        BASE_BLOCK = False

    End Sub

    ''' <summary>
    ''' Either relief image switches the tab control to its third page (index 2).
    ''' </summary>
    Private Sub IMG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_RLF_OPEN.Click, IMG_RLF_NORM.Click
        TAB.SelectedIndex = 2
    End Sub
    ''' <summary>
    ''' The write order here is the file layout, so any reader must consume the fields in exactly
    ''' this sequence. Under On Error Resume Next a failing statement is skipped and the remaining
    ''' writes still run; the failure is reported once the file is closed.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        Dim I, J As Short

        On Error Resume Next

        J = FreeFile()

        ' Output mode creates the file or overwrites an existing one from the start.
        FileOpen(J, FILE, OpenMode.Output)

        PrintLine(J, VER_NO)
        PrintLine(J, PRGM_VER)
        ' Numbers go out through WriteLine in the delimited Write format and must be read back
        ' with Input. Text goes out through PrintLine as raw lines and must be read back with
        ' LineInput.
        WriteLine(J, CVal(DAT_EFF_UP.Text))
        WriteLine(J, CVal(DAT_EFF_STK.Text))
        WriteLine(J, CVal(DAT_PIN_UP.Text))
        WriteLine(J, CVal(DAT_Z.Text))
        WriteLine(J, CVal(DAT_TEMP_UP.Text))
        WriteLine(J, CVal(DAT_Q_UP.Text))
        ' DAT_PREV is free text, so it is printed as a raw line between numeric values.
        PrintLine(J, DAT_PREV.Text)
        WriteLine(J, CVal(DAT_SETP.Text))

        WriteLine(J, CVal(DAT_MIN_BUILD.Text))
        WriteLine(J, CVal(DAT_OUTP_STK.Text))
        WriteLine(J, CVal(DAT_Q_DN.Text))
        WriteLine(J, CVal(DAT_CAP_REQ.Text))
        WriteLine(J, CVal(DAT_BUILD_ALL.Text))

        PrintLine(J, DAT_STA_ID.Text)

        PrintLine(J, DAT_STA_DESC.Text)
        PrintLine(J, DAT_DIST_ID.Text)
        PrintLine(J, DAT_LEGAL.Text)
        PrintLine(J, DAT_LOC.Text)
        PrintLine(J, DAT_DATE.Text)
        PrintLine(J, DAT_NEXT.Text)
        PrintLine(J, DAT_BY.Text)

        WriteLine(J, CVal(DAT_MAXV_ALL.Text))
        PrintLine(J, CK_PATM.CheckState)
        PrintLine(J, DAT_LST_NO_V.Text)

        ' The two equation lists are stored by item data, while the valve list is stored by its
        ' displayed text.
        PrintLine(J, Get_List_Itemdata(DAT_LST_EQN_UP))
        PrintLine(J, DAT_LST_VALVE.Text)
        PrintLine(J, Get_List_Itemdata(DAT_LST_QEQN_STK))

        PrintLine(J, UNIT_LST_EUS.Text)
        PrintLine(J, UNIT_LST_PUS.Text)
        PrintLine(J, UNIT_LST_TUS.Text)
        PrintLine(J, UNIT_LST_QUS.Text)
        PrintLine(J, UNIT_LST_ZUS.Text)
        PrintLine(J, UNIT_LST_VELUS.Text)
        PrintLine(J, UNIT_LST_AUS.Text)
        ' Option code: 0 for entered, 1 for sonic, 2 for any other state, including OPT_PREF.
        If OPT_ENTERED.Checked = True Then
            PrintLine(J, 0)
        ElseIf OPT_SONIC.Checked = True Then
            PrintLine(J, 1)
        Else
            PrintLine(J, 2)
        End If

        PrintLine(J, CALC_ITEM)


        Dim len As Short

        ' Writes the upper index, not the count. Three items write 2 and then items 0 to 2; an
        ' empty list writes -1 and the loop writes nothing.
        len = CShort(COMP_UP.Items.Count - 1)
        PrintLine(J, len)
        For I = 0 To len
            PrintLine(J, COMP_UP.Items.Item(I).ToString)
        Next I

        len = CShort(COMP_STACK.Items.Count - 1)
        PrintLine(J, len)
        For I = 0 To len
            PrintLine(J, COMP_STACK.Items.Item(I).ToString)
        Next I

        Write_GP(J, GP)

        ' Header strings and notes come last, after the base properties.
        PrintLine(J, LOCAL_TITLE)
        PrintLine(J, LOCAL_PROJECT)
        PrintLine(J, LOCAL_PREPARED)
        PrintLine(J, LOCAL_REVIEWED)

        PrintLine(J, LOCAL_NOTES)

        FileClose(J)
        If Err.Number <> 0 Then MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")


        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Fills the form from a legacy data file. Fields the old format lacks are given fixed
    ''' defaults, and Clear_Form runs at the end.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String)

        Dim TMP As Single
        Dim J, I As Short
        Dim LINE_INPT, TEMP_STR As String
        Dim LEN_COMP As Short
        Dim VER_COMP As Short

        LINE_INPT = ""
        TEMP_STR = ""

        CALC_OK = False

        J = FreeFile()

        FileOpen(J, DATAFILE, OpenMode.Input)

        On Error GoTo GC40_ERR
        Input(J, LINE_INPT)
        ' GC41 files carry one extra leading value and a minimum-build field. An unrecognised tag
        ' leaves VER_COMP and LEN_COMP at 0, so only one value is skipped.
        If LINE_INPT = "GC40_RSS" Then
            VER_COMP = 0
            LEN_COMP = 14
        ElseIf LINE_INPT = "GC41_RSS" Then
            VER_COMP = 1
            LEN_COMP = 15
        End If

        ' Discards LEN_COMP + 1 leading values: 15 for GC40 and 16 for GC41.
        For I = 0 To LEN_COMP
            Input(J, TEMP_STR)
        Next I

        ' The legacy order is efficiency, inlet pressure, Z, temperature, setpoint, then flow. The
        ' format keeps up to ten decimals, so 0.85 shows as "0.85" and 12 as "12".
        Input(J, TMP)
        DAT_EFF_UP.Text = Format(TMP, "0.##########")

        Input(J, TMP)
        DAT_PIN_UP.Text = Format(TMP, "0.##########")

        Input(J, TMP)
        DAT_Z.Text = Format(TMP, "0.##########")

        Input(J, TMP)
        DAT_TEMP_UP.Text = Format(TMP, "0.##########")

        Input(J, TMP)
        DAT_SETP.Text = Format(TMP, "0.##########")

        Input(J, TMP)
        DAT_Q_UP.Text = Format(TMP, "0.##########")

        ' Only GC41 stores minimum build. GC40 gets zero in the DEC(10) format.
        If VER_COMP > 0 Then
            Input(J, TMP)
            DAT_MIN_BUILD.Text = Format(TMP, "0.##########")
        Else
            DAT_MIN_BUILD.Text = Format(0, DEC(10).FORMAT_STR)
        End If

        LINE_INPT = LineInput(J)
        'patch to legacy GC unit strings
        LINE_INPT = Convert_Legacy_Units(LINE_INPT)
        Set_List(UNIT_LST_EUS, Trim(LINE_INPT))

        LINE_INPT = LineInput(J)
        ' The equation is stored as text in the legacy file and mapped to item data before
        ' selection.
        Set_List_Itemdata(DAT_LST_EQN_UP, Map_PipeEq_Str(LINE_INPT))

        LINE_INPT = LineInput(J)
        'patch to legacy GC unit strings
        LINE_INPT = Convert_Legacy_Units(LINE_INPT)
        Set_List(UNIT_LST_PUS, Trim(LINE_INPT))

        LINE_INPT = LineInput(J)
        'patch to legacy GC unit strings
        LINE_INPT = Convert_Legacy_Units(LINE_INPT)
        Set_List(UNIT_LST_ZUS, Trim(LINE_INPT))

        LINE_INPT = LineInput(J)
        'patch to legacy GC unit strings
        LINE_INPT = Convert_Legacy_Units(LINE_INPT)
        Set_List(UNIT_LST_TUS, Trim(LINE_INPT))

        LINE_INPT = LineInput(J)
        ' The valve line is matched by text only, without legacy unit conversion.
        Set_List(DAT_LST_VALVE, Trim(LINE_INPT))

        LINE_INPT = LineInput(J)
        'patch to legacy GC unit strings
        LINE_INPT = Convert_Legacy_Units(LINE_INPT)
        Set_List(UNIT_LST_AUS, Trim(LINE_INPT))

        LINE_INPT = LineInput(J)
        'patch to legacy GC unit strings
        LINE_INPT = Convert_Legacy_Units(LINE_INPT)
        Set_List(UNIT_LST_QUS, Trim(LINE_INPT))

        Input(J, CALC_ITEM)

        ' A stored 0 becomes item 2 and selects the inlet-pressure label; a stored 1 becomes item
        ' 5 and selects the flow label. Any other value is kept as read and no Calc_Click runs.
        Select Case CALC_ITEM
            Case 0
                CALC_ITEM = CALC_ITEM_P
                Calc_Click(CALC_LBL_PIN_UP, DAT_PIN_UP)

            Case 1
                CALC_ITEM = CALC_ITEM_Q
                Calc_Click(CALC_LBL_Q_UP, DAT_Q_UP)

        End Select

        COMP_UP.Items.Clear()
        ' The stored number is the upper index, as in Save_Data. A negative value reads no lines,
        ' and blank lines are dropped, so the list can end up shorter than the count.
        Input(J, LEN_COMP)

        If LEN_COMP >= 0 Then
            For I = 0 To LEN_COMP
                TEMP_STR = LineInput(J)
                If Not TEMP_STR = "" Then
                    COMP_UP.Items.Add(Get_Comp_Str_GC4(TEMP_STR))
                End If
            Next I
        End If

        COMP_STACK.Items.Clear()
        Input(J, LEN_COMP)

        If LEN_COMP >= 0 Then
            For I = 0 To LEN_COMP
                TEMP_STR = LineInput(J)
                If Not TEMP_STR = "" Then
                    COMP_STACK.Items.Add(Get_Comp_Str_GC4(TEMP_STR))
                End If
            Next I
        End If

        LOCAL_TITLE = LineInput(J)
        ' Notes_IO reads from the same open file number, so it must run before FileClose.
        LOCAL_NOTES = CalcNotes.Notes_IO(J)

        FileClose(J)

        Err.Clear()
        On Error GoTo 0

        ' The legacy format has no project, preparer or reviewer fields.
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""

        DAT_LST_NO_V.SelectedIndex = 0

        DAT_OUTP_STK.Text = Format(0, DEC(10).FORMAT_STR)
        DAT_Q_DN.Text = Format(0, DEC(6).FORMAT_STR)

        ' The stack takes its efficiency and equation from the upstream inputs, and its unit
        ' labels mirror the upstream unit lists.
        DAT_EFF_STK.Text = DAT_EFF_UP.Text

        Set_List(DAT_LST_QEQN_STK, DAT_LST_EQN_UP.Text)

        UNITS_PUS_STK.Text = UNIT_LST_PUS.Text

        UNITS_QUS_DN.Text = UNIT_LST_QUS.Text

        CK_PATM.Checked = True
        ' GC41 files select the sonic option and copy upstream flow and setpoint into required
        ' capacity and allowable build. GC40 files select OPT_PREF and zero both fields.
        If VER_COMP > 0 Then
            OPT_SONIC.Checked = True
            DAT_CAP_REQ.Text = DAT_Q_UP.Text
            DAT_BUILD_ALL.Text = DAT_SETP.Text
        Else
            OPT_PREF.Checked = True
            DAT_CAP_REQ.Text = Format(0, DEC(6).FORMAT_STR)
            DAT_BUILD_ALL.Text = Format(0, DEC(10).FORMAT_STR)
        End If
        ' Runs last so the loaded inputs mark CHANGED and any earlier results are blanked.
        Clear_Form()
        Exit Sub

GC40_ERR:
        FileClose(J)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    Public Sub Clear_Form()

        ' Set before the loading check, so a change made while loading is still recorded.
        CHANGED = True

        If FORM_LOADING Then Exit Sub

        DAT_OUTP_UP.Text = ""
        DAT_MAXV_UP.Text = ""
        DAT_INP_V.Text = ""
        DAT_OUTP_V.Text = ""
        DAT_Q_V.Text = ""
        DAT_STATUS.Text = ""
        DAT_INP_STK.Text = ""
        DAT_Q_STK.Text = ""
        DAT_MAXV_STK.Text = ""
        DAT_MAXV_CALC.Text = ""
        DAT_CAP_CALC.Text = ""
        DAT_BUILD_CALC.Text = ""
        DAT_OUTV_V.Text = ""
        DAT_OUP_STK1.Text = ""
        DAT_OUTT_V.Text = ""

        ' DAT_MAXV_ALL keeps its text while enabled and is blanked only when disabled.
        If DAT_MAXV_ALL.Enabled = True Then
        Else
            DAT_MAXV_ALL.Text = ""
        End If

        Call Reset_Tmr(1)

        CALC_DONE = False
        ' The ampersand makes L the button's access key (Alt+L), and the asterisks show that the
        ' results are out of date.
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
End Class
