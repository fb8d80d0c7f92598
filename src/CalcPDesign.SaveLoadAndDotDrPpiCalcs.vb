Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Class CalcPDesign
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the form to solve for the field that LBL labels. It first clears the underline and
    ''' calculated-tip marking from all four labels and returns every entry field to its unselected
    ''' state, so only one item is ever marked at a time. CALC_ITEM is then taken from LBL.Tag, so
    ''' the label's Tag decides the solve code, not any value set before the call.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Label,
                           ByRef DAT As Object)
        Set_Font_Underline(CALC_LBL_OD, 0)
        Set_Font_Underline(CALC_LBL_THICK, 0)
        Set_Font_Underline(CALC_LBL_HDS, 0)
        Set_Font_Underline(CALC_LBL_DP, 0)
        Set_Calc_Tip_(CALC_LBL_OD, 0, TT)
        Set_Calc_Tip_(CALC_LBL_THICK, 0, TT)
        Set_Calc_Tip_(CALC_LBL_HDS, 0, TT)
        Set_Calc_Tip_(CALC_LBL_DP, 0, TT)
        Set_Calc(DAT_LST_OD, 0, 4, TT)
        Set_Calc(DAT_HDS, 0, 3, TT)
        Set_Calc(DAT_DP, 0, 0, TT)
        CALC_ITEM = CShort(LBL.Tag)
        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)
        ' Solving for the ratio (0) turns off pipe selection and info, because the ratio becomes
        ' an output. Solving for strength (4) turns off strength selection. Any other code leaves
        ' all three buttons on.
        Select Case CALC_ITEM
            Case CalcSel.M_OD
                CMD_SEL_PIPE.Enabled = False
                CMD_INFO.Enabled = False
                CMD_SEL_HDS.Enabled = True
            Case CalcSel.M_S
                CMD_SEL_PIPE.Enabled = True
                CMD_INFO.Enabled = True
                CMD_SEL_HDS.Enabled = False
            Case Else
                CMD_SEL_PIPE.Enabled = True
                CMD_INFO.Enabled = True
                CMD_SEL_HDS.Enabled = True
        End Select
        Set_Wall_T()
        ' A field that is now calculated should not keep the caret, so focus moves to the next tab
        ' stop, wrapping past the end of the tab order.
        If DAT.Focused Then Me.SelectNextControl(DAT, True, True, True, True)
        CK_Calc()
    End Sub
    ''' <summary>
    ''' Writes the current project in the newest layout. VER_NO goes first so a reader can tell
    ''' formats apart. Then come the method, the three numbers, the three list texts, the three unit
    ''' texts, the solve code, and the title, project, preparer, reviewer and notes, in that fixed
    ''' order. A failed open or write closes the file and shows a message.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)
        On Error GoTo SaveErr
        Dim I As Short
        I = FreeFile()
        FileOpen(I, FILE, OpenMode.Output)
        PrintLine(I, VER_NO)
        PrintLine(I, PRGM_VER)
        WriteLine(I, LST_METHOD.Text)
        WriteLine(I, CVal(DAT_THICK.Text))
        WriteLine(I, CVal(DAT_HDS.Text))
        WriteLine(I, CVal(DAT_DP.Text))
        WriteLine(I, MakeStr(DAT_LST_OD.Text))
        WriteLine(I, MakeStr(DAT_LST_TSF.Text))
        WriteLine(I, MakeStr(DAT_LST_DF.Text))
        WriteLine(I, UNIT_LST_DUS.Text)
        WriteLine(I, UNIT_LST_PUS.Text)
        WriteLine(I, UNIT_LST_DPUS.Text)
        PrintLine(I, CALC_ITEM)
        PrintLine(I, LOCAL_TITLE)
        PrintLine(I, LOCAL_PROJECT)
        PrintLine(I, LOCAL_PREPARED)
        PrintLine(I, LOCAL_REVIEWED)
        PrintLine(I, LOCAL_NOTES)
        FileClose(I)
        On Error GoTo 0
        Exit Sub
SaveErr:
        MsgBox("Unable To Save File: " & Err.Description, vbOKOnly + vbCritical, "LantaNia Error...")
        FileClose(I)
    End Sub
    ''' <summary>
    ''' Reads the oldest layout. It skips one string and four numbers, then reads thickness,
    ''' strength and pressure. Next come four strings, in which the ratio sits between the first two
    ''' unit names. Last are the solve code, the title and the notes.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String)
        Dim I As Short, CNT As Short
        Dim TEMP As Single
        Dim TMP_STR As String = ""
        On Error Resume Next
        CALC_OK = 0
        I = FreeFile()
        FileOpen(I, DATAFILE, OpenMode.Input)
        Input(I, TMP_STR)
        For CNT = 0 To 3
            Input(I, TEMP)
        Next CNT
        For CNT = 1 To 3
            Input(I, TEMP)
            Select Case CNT
                Case 1
                    DAT_THICK.Text = Format(TEMP, "0.##########")
                Case 2
                    DAT_HDS.Text = Format(TEMP, "0.##########")
                Case 3
                    DAT_DP.Text = Format(TEMP, "0.##########")
            End Select
        Next
        For CNT = 0 To 3
            Input(I, TMP_STR)
            Select Case CNT
                Case 0
                    TMP_STR = Convert_Legacy_Units(TMP_STR)
                    Set_List(UNIT_LST_DUS, TMP_STR)
                Case 1
                    DAT_LST_OD.Text = TMP_STR
                Case 2
                    TMP_STR = Convert_Legacy_Units(TMP_STR)
                    Set_List(UNIT_LST_PUS, TMP_STR)
                Case 3
                    TMP_STR = Convert_Legacy_Units(TMP_STR)
                    Set_List(UNIT_LST_DPUS, TMP_STR)
            End Select
        Next CNT
        ' In this layout strength and pressure are stored as 2 and 3, while the form uses 4 and 5,
        ' so each is remapped before its label is selected.
        Input(I, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2
                CALC_ITEM = CalcSel.M_S
                Calc_Click(CALC_LBL_HDS, DAT_HDS)
            Case 3
                CALC_ITEM = CalcSel.M_P
                Calc_Click(CALC_LBL_DP, DAT_DP)
        End Select
        LOCAL_TITLE = LineInput(I)
        LOCAL_NOTES = CalcNotes.Notes_IO(I)
        FileClose(I)
        On Error GoTo 0
        ' This layout has no project, preparer or reviewer lines, so they are blanked. The method
        ' and design factor get fixed defaults: the method whose item data is 0 and the
        ' polyethylene factor.
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        Set_List_Itemdata(LST_METHOD, 0)
        Set_List(DAT_LST_DF, ".32 - Polyethylene")
        Set_Wall_T()
        ' Marks the form as changed and not yet calculated, so the loaded values must be
        ' recalculated before any result is shown.
        Clear_Form()
    End Sub
    ''' <summary>
    ''' CHANGED is always set. While FORM_LOADING is non-zero the method returns early, so the
    ''' calculated state and the button caption stay untouched during setup.
    ''' </summary>
    Public Sub Clear_Form()
        CHANGED = 1
        If FORM_LOADING <> 0 Then Exit Sub
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
    ''' <summary>
    ''' Reads the intermediate layout. It has a header of counts, followed by the same field order
    ''' that Save_Data writes after its version lines.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim I As Short, N As Short, M As Short, CNT As Short
        Dim TEMP As Single
        Dim TMP_STR As String = ""
        On Error Resume Next
        CALC_OK = 0
        I = FreeFile()
        FileOpen(I, DATAFILE, OpenMode.Input)
        Input(I, TMP_STR)
        TMP_STR = LineInput(I)
        ' M and N size two blocks of entries that are skipped. The first loop reads N+1 entries
        ' and the second reads M-99. For example, N=2 and M=102 skip 3 and 3, and any M below 100
        ' skips none.
        Input(I, M) : Input(I, N)
        For CNT = 0 To N
            Input(I, TMP_STR)
        Next CNT
        For CNT = 100 To M
            Input(I, TMP_STR)
        Next CNT
        Input(I, TEMP) : DAT_THICK.Text = Format(TEMP, "0.##########")
        Input(I, TEMP) : DAT_HDS.Text = Format(TEMP, "0.##########")
        Input(I, TEMP) : DAT_DP.Text = Format(TEMP, "0.##########")
        Input(I, TMP_STR)
        ' Stored method names that begin with "ANSI" are mapped onto the list entry "ASME B31.8 -
        ' 2007" so that Set_List can find a match.
        If VB.Left(TMP_STR, 4) = "ANSI" Then TMP_STR = "ASME B31.8 - 2007"
        Set_List(LST_METHOD, TMP_STR)
        N = Get_List_Itemdata(LST_METHOD)
        Input(I, TMP_STR) : DAT_LST_OD.Text = TMP_STR
        Input(I, TMP_STR) : DAT_LST_TSF.Text = TMP_STR
        Input(I, TMP_STR) : DAT_LST_DF.Text = TMP_STR
        Input(I, TMP_STR) : TMP_STR = Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_DUS, TMP_STR)
        Input(I, TMP_STR) : TMP_STR = Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_PUS, TMP_STR)
        Input(I, TMP_STR) : TMP_STR = Convert_Legacy_Units(TMP_STR)
        Set_List(UNIT_LST_DPUS, TMP_STR)
        Input(I, CALC_ITEM)
        Select Case CALC_ITEM
            Case CalcSel.M_OD
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case CalcSel.M_T
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case CalcSel.M_S
                Calc_Click(CALC_LBL_HDS, DAT_HDS)
            Case CalcSel.M_P
                Calc_Click(CALC_LBL_DP, DAT_DP)
        End Select
        LOCAL_TITLE = LineInput(I)
        LOCAL_PROJECT = LineInput(I)
        LOCAL_PREPARED = LineInput(I)
        LOCAL_REVIEWED = LineInput(I)
        LOCAL_NOTES = CalcNotes.Notes_IO(I)
        FileClose(I)
        On Error GoTo 0
        Set_Wall_T()
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Solves one value by the method that uses the design-factor list. Strength and pressure are
    ''' scaled by their unit factors from Calc_Fact before the solve, and divided by the same
    ''' factors afterwards, so the text fields keep the user's units. Returns 1 on success and 0
    ''' after any message.
    ''' </summary>
    Private Function Calculate_DOT_DR(ByVal METHOD As Short) As Short
        Dim POS As Single
        Calculate_DOT_DR = 0
        Dim D As String
        Dim OD, S, DRv, MAXP, P, MAXPFCT As Single
        Dim UNITS As String
        OD = CSng(CVal(DAT_LST_OD.Text))
        UNITS = UNIT_LST_PUS.Text
        MAXPFCT = CSng(Calc_Fact("PUS", UNITS, 0))
        S = CSng(CVal(DAT_HDS.Text) * MAXPFCT)
        UNITS = UNIT_LST_DPUS.Text
        POS = CSng(Calc_Fact("PUS", UNITS, 0))
        P = CSng(CVal(DAT_DP.Text) * POS)
        ' DRv is read from the design-factor list text, and it is passed to Calc_Design_DR in the
        ' fourth slot.
        DRv = CSng(CVal(DAT_LST_DF.Text))
        ' Each check skips the item being solved, since that field may be empty. The ElseIf chain
        ' reports only the first bad input.
        If OD <= 0 And CALC_ITEM <> CalcSel.M_OD Then
            MsgBox("Unacceptable Dimensional Ratio Value.", vbOKOnly + vbCritical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Function
        ElseIf P <= 0 And CALC_ITEM <> CalcSel.M_P Then
            MsgBox("Unacceptable Design Pressure Value.", vbOKOnly + vbCritical, "LantaNia Error...")
            DAT_DP.Focus()
            Exit Function
        ElseIf S <= 0 And CALC_ITEM <> CalcSel.M_S Then
            MsgBox("Unacceptable Hydrostatic Design Basis Value.", vbOKOnly + vbCritical, "LantaNia Error...")
            DAT_HDS.Focus()
            Exit Function
        End If
        Select Case CALC_ITEM
            Case CalcSel.M_OD
                D = "DR"
            Case CalcSel.M_S
                D = "S"
            Case CalcSel.M_P
                D = "P"
            Case Else
                MsgBox("No Item Selected For Calculation.", vbOKOnly + vbCritical, "LantaNia Error...")
                Exit Function
        End Select
        Calc_Design_DR(D, OD, S, P, DRv)
        ' A solved pressure is capped at the code limit held in the design-factor list's item
        ' data. A negative item data value is treated as a design factor that does not come from
        ' the list, and the solve is refused.
        If D = "P" Then
            MAXP = CSng(Get_List_Itemdata(DAT_LST_DF))
            If MAXP < 0 Then
                MsgBox("Invalid Design Factor - Select A Value From The List.", vbOKOnly + vbCritical, "LantaNia Error...")
                DAT_LST_DF.Focus()
                Calculate_DOT_DR = 0
                Exit Function
            ElseIf P > MAXP Then
                MsgBox("The Calculated Design Pressure Is Greater Than The Maximum Allowed By Code. The Maximum Value Has Been Used. Depending On Size And Temperature, Additional Requirements And Considerations May Apply - Refer To The Code.", vbOKOnly + vbExclamation, "LantaNia Warning...")
                P = MAXP
            End If
        End If
        Select Case CALC_ITEM
            Case CalcSel.M_OD
                DAT_LST_OD.Text = Format(OD, DEC(1).FORMAT_STR)
            Case CalcSel.M_S
                DAT_HDS.Text = Format(S / MAXPFCT, DEC(33).FORMAT_STR)
            Case CalcSel.M_P
                DAT_DP.Text = Format(P / POS, DEC(10).FORMAT_STR)
        End Select
        Calculate_DOT_DR = 1
    End Function
    ''' <summary>
    ''' Solves one value by the PPI relation. Strength and pressure are converted to base units as
    ''' in Calculate_DOT_DR, but no code cap is applied to the pressure. Returns 1 on success and 0
    ''' after a message.
    ''' </summary>
    Private Function Calculate_PPI() As Short
        Calculate_PPI = 0
        Dim D As String
        Dim OD, S, FT, P, AF, PFCT, MAXPFCT As Single
        Dim UNITS As String
        OD = CSng(CVal(DAT_LST_OD.Text))
        UNITS = UNIT_LST_PUS.Text
        MAXPFCT = CSng(Calc_Fact("PUS", UNITS, 0))
        S = CSng(CVal(DAT_HDS.Text) * MAXPFCT)
        UNITS = UNIT_LST_DPUS.Text
        PFCT = CSng(Calc_Fact("PUS", UNITS, 0))
        P = CSng(CVal(DAT_DP.Text) * PFCT)
        FT = CSng(CVal(DAT_LST_TSF.Text))
        AF = CSng(CVal(DAT_LST_DF.Text))
        ' The ratio must be above 1 here, not just above 0, because Calc_Design_PPI divides by
        ' DR-1 when solving for pressure or strength.
        If OD <= 1 And CALC_ITEM <> CalcSel.M_OD Then
            MsgBox("Unacceptable Dimensional Ratio Value.", vbOKOnly + vbCritical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Function
        ElseIf P <= 0 And CALC_ITEM <> CalcSel.M_P Then
            MsgBox("Unacceptable Pressure Value.", vbOKOnly + vbCritical, "LantaNia Error...")
            DAT_DP.Focus()
            Exit Function
        ElseIf S <= 0 And CALC_ITEM <> CalcSel.M_S Then
            MsgBox("Unacceptable Yield Strength Value.", vbOKOnly + vbCritical, "LantaNia Error...")
            DAT_HDS.Focus()
            Exit Function
        End If
        Select Case CALC_ITEM
            Case CalcSel.M_OD
                D = "DR"
            Case CalcSel.M_S
                D = "S"
            Case CalcSel.M_P
                D = "P"
            Case Else
                MsgBox("No Item Selected For Calculation.", vbOKOnly + vbCritical, "LantaNia Error...")
                Exit Function
        End Select
        Calc_Design_PPI(D, OD, S, P, FT, AF)
        Select Case CALC_ITEM
            Case CalcSel.M_OD
                DAT_LST_OD.Text = Format(OD, "0.000")
            Case CalcSel.M_S
                DAT_HDS.Text = Format(S / MAXPFCT, DEC(33).FORMAT_STR)
            Case CalcSel.M_P
                DAT_DP.Text = Format(P / PFCT, DEC(10).FORMAT_STR)
        End Select
        Calculate_PPI = 1
    End Function
    ''' <summary>
    ''' Solves the PPI relation P = 2·S·FT·AF/(DR-1) for whichever of DR, S or P that CALC_VAR
    ''' names, and writes the result back through the ByRef argument. Any other value of CALC_VAR
    ''' leaves every argument unchanged.
    ''' </summary>
    Private Sub Calc_Design_PPI(ByRef CALC_VAR As String,
                                ByRef DR As Single,
                                ByRef S As Single,
                                ByRef P As Single,
                                ByRef FT As Single,
                                ByRef AF As Single)
        Select Case CALC_VAR
            Case "DR"
                ' For example, S=1250, FT=1, AF=0.32 and P=80 give DR = 800/80 + 1 = 11. A zero
                ' pressure yields 0 instead of dividing by zero.
                If P <> 0 Then
                    DR = 2 * S * FT * AF / P + 1
                Else
                    DR = 0
                End If
            Case "S"
                ' For example, P=80, DR=11, FT=1 and AF=0.32 give S = 800/0.64 = 1250. A zero
                ' factor yields 0.
                If FT <> 0 And AF <> 0 Then
                    S = P * (DR - 1) / (2 * FT * AF)
                Else
                    S = 0
                End If
            Case "P"
                If DR > 1 And FT <> 0 And AF <> 0 Then
                    ' The expression evaluates left to right, so it equals 2·S·FT·AF/(DR-1). For
                    ' example, S=1250, DR=11, FT=1 and AF=0.32 give 250·0.32 = 80. A ratio of 1 or
                    ' less, or a zero factor, yields 0.
                    P = 2 * S / (DR - 1) * FT * AF
                Else
                    P = 0
                End If
        End Select
    End Sub

End Class
