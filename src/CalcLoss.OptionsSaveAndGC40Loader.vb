Partial Friend Class CalcLoss
    Inherits System.Windows.Forms.Form
#Region "Code"
    ''' <summary>
    ''' Runs on every paint but acts only on the first, which clears CHANGED and, when preference
    ''' PREF(2) is on, asks Ck_Shared_Form about form type 25: a result of 0 leaves
    ''' the inputs alone, 2 hands this form to Set_Shared_Form, and any other value copies the
    ''' non-empty fields of SHARED_PIPE_DATA into the inputs and unit lists.
    ''' </summary>
    Private Sub CalcLoss_Paint(eventSender As System.Object, eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim I As Single

        ' FIRST_PAINT is cleared at the end of this block, so later repaints never overwrite what
        ' the user has typed with shared data again.
        If FIRST_PAINT <> 0 Then
            If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE

                    Case SHARE_FORMNO.SAME
                        Set_Shared_Form(Me)

                    Case Else
                        With SHARED_PIPE_DATA
                            If .P1 <> "" Then
                                DAT_P1.Text = .P1
                                ' With CK_2WAY unchecked, supply 2 mirrors supply 1. A blank
                                ' shared P2 falls back to P1, so P1 = "50" and P2 = "" fill both
                                ' pressure boxes with 50.
                                If CK_2WAY.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                                    If .P2 <> "" Then
                                        DAT_P2.Text = .P2
                                    Else
                                        DAT_P2.Text = .P1
                                    End If
                                End If
                                Set_List(UNIT_LST_PUS, .PUS)
                            End If
                            If .Z1 <> "" Then
                                ' The atmospheric pressure method is applied before the elevation
                                ' text is set. The same Z1 then fills the break elevation, supply
                                ' 1 and, when one-way, supply 2.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_ZBREAK.Text = .Z1
                                DAT_Z1.Text = .Z1
                                Set_List(UNIT_LST_ZUS, .ZUS)
                                If CK_2WAY.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                                    If .Z1 <> "" Then
                                        DAT_Z2.Text = .Z1
                                    End If
                                End If
                            End If
                            If .T1 <> "" Then
                                DAT_T1.Text = .T1
                                Set_List(UNIT_LST_TUS, .TUS)
                                If CK_2WAY.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                                    If .T2 <> "" Then
                                        DAT_T2.Text = .T2
                                    Else
                                        DAT_T2.Text = .T1
                                    End If
                                End If
                            End If
                            ' One shared volume unit drives both volume lists, while the shared
                            ' flow unit sets only the second flow list.
                            If .VOLUS <> "" Then
                                Set_List(UNIT_LST_VolUS2, .VOLUS)
                                Set_List(UNIT_LST_VolUS1, .VOLUS)
                            End If
                            If .QUS <> "" Then
                                Set_List(UNIT_LST_QUS2, .QUS)
                            End If
                            If .P_EFF <> "" Then
                                DAT_E.Text = .P_EFF
                                Set_List(UNIT_LST_EUS, .EUS)
                            End If
                            If .EQ <> 0 Then
                                Set_List_Itemdata(LST_EQ, .EQ)
                            End If
                            ' COMP_0(0) holds the item count as text and the items sit at indexes
                            ' 1 to count. For example, "3" replaces COMP_1 with COMP_0(1) through
                            ' COMP_0(3). A count that Val reads as 0 keeps the existing list.
                            If Val(.COMP_0(0)) <> 0 Then
                                COMP_1.Items.Clear()
                                For I = 1 To Val(.COMP_0(0))
                                    COMP_1.Items.Add(.COMP_0(I))
                                Next
                            End If
                        End With
                End Select
            End If
            FIRST_PAINT = 0
            CHANGED = 0
        End If
    End Sub
    ''' <summary>
    ''' On close the inputs are written to FRM_INI_PATH plus the form name plus ".ini", unless
    ''' CANCEL_OK is nonzero. Save_Form is always called with form type 25 and the selected tab
    ''' index, whatever CANCEL_OK holds.
    ''' </summary>
    Private Sub CalcLoss_FormClosed(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim FILE As String
        If CANCEL_OK = 0 Then
            FILE = FRM_INI_PATH & Name & ".ini"
            Save_Data(FILE)
        End If
        Save_Form(Me, FORMNO, CShort(TAB.SelectedIndex), 1)
        BASE_BLOCK = 0
    End Sub
    Private Sub LBL_BREAK_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles LBL_BREAK.Click
        TAB.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Clicking the label toggles the check box. State 0 becomes 1, and any other state, including
    ''' indeterminate, becomes 0.
    ''' </summary>
    Private Sub LBL_QLIM1_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        If CK_QLIM1.CheckState = 0 Then
            CK_QLIM1.CheckState = 1
        Else
            CK_QLIM1.CheckState = 0
        End If
    End Sub
    Private Sub LBL_QLIM2_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        If CK_QLIM2.CheckState = 0 Then
            CK_QLIM2.CheckState = 1
        Else
            CK_QLIM2.CheckState = 0
        End If
    End Sub
    Private Sub LBL_SUPPLY1_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles LBL_SUPPLY1.Click
        TAB.SelectedIndex = 1
    End Sub
    Private Sub LBL_SUPPLY2_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles LBL_SUPPLY2.Click
        TAB.SelectedIndex = 2
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being set. Testing
    ''' Checked makes the enable-and-clear step run once per shape change.
    ''' </summary>
    Private Sub OPT_CIRCLE_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles OPT_CIRCLE.CheckedChanged
        If eventSender.Checked Then
            Opt_Able()
            Clear_Form()
        End If
    End Sub
    ''' <summary>
    ''' Form_Key_Press_Clear returns the key code. Enter (13) starts CK_Calc, the same as in the
    ''' other option and text-box key handlers.
    ''' </summary>
    Private Sub OPT_CIRCLE_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_CIRCLE.KeyPress
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub OPT_IRREG_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles OPT_IRREG.CheckedChanged
        If eventSender.Checked Then
            Opt_Able()
            Clear_Form()
        End If
    End Sub
    Private Sub OPT_IRREG_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_IRREG.KeyPress
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Puncture mode shows the hole-shape frame and hides both outlet pressure label and box pairs,
    ''' which only severed mode uses. Results are then cleared because they no longer match the
    ''' inputs.
    ''' </summary>
    Private Sub OPT_PUNCTURE_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles OPT_PUNCTURE.CheckedChanged
        If eventSender.Checked Then
            FRM_PUNCTURE.Visible = True
            FRM_SEVERED.Visible = False

            LBL_POUT1.Visible = False
            DAT_POUT1.Visible = False
            LBL_POUT2.Visible = False
            DAT_POUT2.Visible = False

            Clear_Form()
        End If
    End Sub
    Private Sub OPT_PUNCTURE_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_PUNCTURE.KeyPress
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub OPT_RECT_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles OPT_RECT.CheckedChanged
        If eventSender.Checked Then
            Opt_Able()
            Clear_Form()
        End If
    End Sub
    Private Sub OPT_RECT_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_RECT.KeyPress
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then
            CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Severed mode is the reverse of puncture mode: the hole-shape frame is hidden and the outlet
    ''' pressure fields are shown.
    ''' </summary>
    Private Sub OPT_SEVERED_CheckedChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles OPT_SEVERED.CheckedChanged
        If eventSender.Checked Then
            FRM_PUNCTURE.Visible = False
            FRM_SEVERED.Visible = True

            LBL_POUT1.Visible = True
            DAT_POUT1.Visible = True
            LBL_POUT2.Visible = True
            DAT_POUT2.Visible = True

            Clear_Form()
        End If
    End Sub

    Private Sub OPT_SEVERED_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_SEVERED.KeyPress
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub TB_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KEYASC As Short
        KEYASC = Form_Key_Press_Clear(Me, eventArgs, True)
        If KEYASC = 13 Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Each tick flips TMR_OBJ between visible and hidden, using TMR_CNT(0) as the phase flag, so
    ''' the object blinks. DoEvents lets the pending repaint and other queued messages run, and any
    ''' error in this handler is ignored.
    ''' </summary>
    Private Sub TMR_Tick(eventSender As System.Object, eventArgs As System.EventArgs) Handles TMR.Tick
        On Error Resume Next

        If TMR_CNT(0) <> 0 Then
            TMR_OBJ.Visible = True
            TMR_CNT(0) = 0
        Else
            TMR_OBJ.Visible = False
            TMR_CNT(0) = 1
        End If
        System.Windows.Forms.Application.DoEvents()

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Writes the inputs as a flat sequential file: two version lines, eighteen numeric values,
    ''' twelve unit names, then codes, lists, GP and the title block. A file read back must consume
    ''' the records in exactly this order. A failed open or write closes the file and shows the
    ''' program's error message.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)
        Dim FNO As Short

        On Error GoTo SAVE_ERR

        FNO = FreeFile()
        FileOpen(FNO, FILE, OpenMode.Output)
        PrintLine(FNO, VER_NO)
        PrintLine(FNO, PRGM_VER)

        ' WriteLine stores the CVal result of each text box as a delimited numeric field. The unit
        ' names below use PrintLine and are stored as plain text lines.
        WriteLine(FNO, CVal(DAT_D.Text))
        WriteLine(FNO, CVal(DAT_DIMX.Text))
        WriteLine(FNO, CVal(DAT_DIMY.Text))
        WriteLine(FNO, CVal(DAT_AREA.Text))
        WriteLine(FNO, CVal(DAT_SHAPEFACT.Text))
        WriteLine(FNO, CVal(DAT_ZBREAK.Text))
        WriteLine(FNO, CVal(DAT_HR.Text))
        WriteLine(FNO, CVal(DAT_MIN.Text))
        WriteLine(FNO, CVal(DAT_E.Text))
        WriteLine(FNO, CVal(DAT_P1.Text))
        WriteLine(FNO, CVal(DAT_Z1.Text))
        WriteLine(FNO, CVal(DAT_T1.Text))
        WriteLine(FNO, CVal(DAT_QLIM1.Text))
        WriteLine(FNO, CVal(DAT_P2.Text))
        WriteLine(FNO, CVal(DAT_Z2.Text))
        WriteLine(FNO, CVal(DAT_T2.Text))
        WriteLine(FNO, CVal(DAT_QLIM2.Text))
        WriteLine(FNO, CVal(DAT_UNITVAL.Text))
        PrintLine(FNO, UNIT_LST_DUS.Text)
        PrintLine(FNO, UNIT_LST_LUS.Text)
        PrintLine(FNO, UNIT_LST_COSTUS.Text)
        PrintLine(FNO, UNIT_LST_AUS.Text)
        PrintLine(FNO, UNIT_LST_VolUS1.Text)
        PrintLine(FNO, UNIT_LST_EUS.Text)
        PrintLine(FNO, UNIT_LST_PUS.Text)
        PrintLine(FNO, UNIT_LST_TUS.Text)
        PrintLine(FNO, UNIT_LST_QUS1.Text)
        PrintLine(FNO, UNIT_LST_VolUS2.Text)
        PrintLine(FNO, UNIT_LST_QUS2.Text)
        PrintLine(FNO, UNIT_LST_ZUS.Text)
        ' The pipe equation is stored as its list item data rather than its display text.
        PrintLine(FNO, Get_List_Itemdata(LST_EQ))
        PrintLine(FNO, CShort(CK_2WAY.CheckState))
        PrintLine(FNO, CShort(CK_QLIM1.CheckState))
        PrintLine(FNO, CShort(CK_QLIM2.CheckState))
        ' Damage type code: 0 for puncture, 1 for severed. Hole shape code: 2 for circle, 3 for
        ' rectangle, 4 otherwise. Get_GC40 reads the same codes.
        If OPT_PUNCTURE.Checked Then
            PrintLine(FNO, 0)
        Else
            PrintLine(FNO, 1)
        End If
        If OPT_CIRCLE.Checked Then
            PrintLine(FNO, 2)
        Else
            If OPT_RECT.Checked Then
                PrintLine(FNO, 3)
            Else
                PrintLine(FNO, 4)
            End If
        End If
        ' Each list is stored as its last index followed by one line per item. Three items write 2
        ' and then three lines, and an empty list writes -1 with no item lines.
        Dim ITEMMAX As Short
        With COMP_1
            ITEMMAX = COMP_1.Items.Count - 1
            PrintLine(FNO, ITEMMAX)
            Dim I As Short
            For I = 0 To ITEMMAX
                PrintLine(FNO, COMP_1.Items(I).ToString)
            Next I
        End With
        With COMP_2
            ITEMMAX = COMP_2.Items.Count - 1
            PrintLine(FNO, ITEMMAX)
            Dim I As Short
            For I = 0 To ITEMMAX
                PrintLine(FNO, COMP_2.Items(I).ToString)
            Next I
        End With
        ' GP is written through Write_GP before the five report text fields.
        Call Write_GP(FNO, GP)
        PrintLine(FNO, LOCAL_TITLE)
        PrintLine(FNO, LOCAL_PROJECT)
        PrintLine(FNO, LOCAL_PREPARED)
        PrintLine(FNO, LOCAL_REVIEWED)
        PrintLine(FNO, LOCAL_NOTES)

        FileClose(FNO)
        CHANGED = 0

        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(FNO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub
    ''' <summary>
    ''' Loads a file in the older layout. It skips the id line and the next 25 fields, then reads
    ''' values in that layout's own order. Fields the old layout lacks are reset at the end, and
    ''' finally the results are cleared.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String, ByRef VERNO As Short)
        Dim FNO As Short
        Dim TEMPVAL As Single, VALUE As Single
        Dim I As Short, U As String = "", TU As String, PVAL As Short
        Dim JUNK As String = "", CNT As Short

        On Error Resume Next

        CALC_OK = 0
        FNO = FreeFile()
        FileOpen(FNO, DATAFILE, OpenMode.Input)

        ' takes care of the id line at the top of the file
        Input(FNO, JUNK)

        ' Together with the id line, 26 leading fields are discarded before the efficiency value.
        For I = 0 To 24
            Input(FNO, JUNK)
        Next
        ' skip to Dat_E

        Input(FNO, VALUE)
        ' "0.##########" shows up to ten decimals with no trailing zeros, so 12.5 appears as
        ' "12.5" and 3 as "3".
        DAT_E.Text = Format(VALUE, "0.##########")
        Input(FNO, VALUE)
        DAT_ZBREAK.Text = Format(VALUE, "0.##########")
        Input(FNO, VALUE)
        DAT_HR.Text = Format(VALUE, "0.##########")

        Input(FNO, VALUE)
        DAT_P1.Text = Format(VALUE, "0.##########")
        Input(FNO, VALUE)
        DAT_Z1.Text = Format(VALUE, "0.##########")
        Input(FNO, VALUE)
        DAT_T1.Text = Format(VALUE, "0.##########")
        Input(FNO, VALUE)
        DAT_MIN.Text = Format(VALUE, "0.##########")

        Input(FNO, VALUE)
        DAT_P2.Text = Format(VALUE, "0.##########")

        Input(FNO, VALUE)
        DAT_D.Text = Format(VALUE, "0.##########")
        Input(FNO, VALUE)
        DAT_DIMX.Text = Format(VALUE, "0.##########")
        Input(FNO, VALUE)
        DAT_DIMY.Text = Format(VALUE, "0.##########")
        Input(FNO, VALUE)
        DAT_AREA.Text = Format(VALUE, "0.##########")

        Input(FNO, VALUE)
        DAT_Z2.Text = Format(VALUE, "0.##########")
        Input(FNO, VALUE)
        DAT_T2.Text = Format(VALUE, "0.##########")

        ' A VERNO of 0 means the file carries no shape factor, so 1.00 is used.
        If VERNO <> 0 Then
            Input(FNO, VALUE)
            DAT_SHAPEFACT.Text = Format(VALUE, "0.##########")
        Else
            DAT_SHAPEFACT.Text = "1.00"
        End If

        ' now for units...

        Input(FNO, U)
        U = Convert_Legacy_Units(U)
        Set_List(UNIT_LST_EUS, U)

        Input(FNO, U)
        U = Convert_Legacy_Units(U)
        Set_List(UNIT_LST_PUS, U)

        ' This unit is held in TU and only applied to the elevation list at the very end, after
        ' the remaining unit and code fields have been read.
        Input(FNO, U)
        TU = Convert_Legacy_Units(U)
        Input(FNO, U)
        U = Convert_Legacy_Units(U)
        Set_List(UNIT_LST_LUS, U)

        Input(FNO, U)
        U = Convert_Legacy_Units(U)
        Set_List(UNIT_LST_AUS, U)

        ' The equation arrives as text and Map_PipeEq_Str turns it into the item data that selects
        ' the list entry.
        Input(FNO, U)
        TEMPVAL = Map_PipeEq_Str(U)
        Set_List_Itemdata(LST_EQ, TEMPVAL)

        Input(FNO, U)
        U = Convert_Legacy_Units(U)
        Set_List(UNIT_LST_VolUS2, U)

        Input(FNO, U)
        U = Convert_Legacy_Units(U)
        Set_List(UNIT_LST_DUS, U)

        Input(FNO, U)
        U = Convert_Legacy_Units(U)
        Set_List(UNIT_LST_TUS, U)

        Input(FNO, U)
        U = Convert_Legacy_Units(U)
        Set_List(UNIT_LST_QUS2, U)

        ' The handler is called directly because setting CheckState to its current value raises no
        ' change event, yet the dependent controls must still follow the loaded state.
        Input(FNO, PVAL)
        CK_2WAY.CheckState = PVAL
        CK_2WAY_CheckStateChanged(CK_2WAY, New System.EventArgs())

        Input(FNO, PVAL)
        If PVAL <> 0 Then
            OPT_SEVERED.Checked = True
        Else
            OPT_PUNCTURE.Checked = True
        End If

        ' Only the codes 2, 3 and 4 select a shape. Any other value leaves the current shape
        ' selected.
        Input(FNO, PVAL)
        If PVAL = 2 Then
            OPT_CIRCLE.Checked = True
        Else
            If PVAL = 3 Then
                OPT_RECT.Checked = True
            Else
                If PVAL = 4 Then
                    OPT_IRREG.Checked = True
                End If
            End If
        End If

        With COMP_1
            .Items.Clear()
            ' CNT is the last index, so CNT + 1 lines are read. Blank lines are skipped and each
            ' item goes through Get_Comp_Str_GC4.
            Input(FNO, CNT)

            For I = 0 To CNT
                JUNK = LineInput(FNO)
                If JUNK <> "" Then .Items.Add(Get_Comp_Str_GC4(JUNK))
            Next I
        End With
        With COMP_2
            .Items.Clear()
            Input(FNO, CNT)

            For I = 0 To CNT
                JUNK = LineInput(FNO)
                If JUNK <> "" Then .Items.Add(Get_Comp_Str_GC4(JUNK))
            Next I
        End With
        ' The title comes next, then CalcNotes.Notes_IO reads the notes from the same open file
        ' number.
        LOCAL_TITLE = LineInput(FNO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FNO)
        FileClose(FNO)

        On Error GoTo 0
        ' The old layout has no project, preparer, reviewer or flow limits. These are blanked or
        ' zeroed, the flow limit boxes are unchecked, and flow unit 1 copies flow unit 2.
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        DAT_QLIM1.Text = Format(0, "0.##########")
        DAT_QLIM2.Text = Format(0, "0.##########")
        Set_List(UNIT_LST_QUS1, (UNIT_LST_QUS2.Text))
        UNITS_Q.Text = UNIT_LST_QUS2.Text
        CK_QLIM1.CheckState = 0
        ' The handlers are called directly for the same reason as for CK_2WAY: the unchecked state
        ' must take effect even if it was already set.
        CK_QLIM1_CheckStateChanged(CK_QLIM1, New System.EventArgs())
        CK_QLIM2.CheckState = 0
        CK_QLIM2_CheckStateChanged(CK_QLIM2, New System.EventArgs())
        Set_List(UNIT_LST_ZUS, TU)
        Clear_Form()
    End Sub
    Public Sub Tab_Able()

    End Sub
    ''' <summary>
    ''' All dimension inputs and their unit lists are disabled first. Then only the set for the
    ''' checked shape is enabled: diameter for a circle, X and Y with the length unit for a
    ''' rectangle, and area for an irregular hole. With no shape checked, all stay disabled.
    ''' </summary>
    Public Sub Opt_Able()
        DAT_D.Enabled = False
        DAT_DIMX.Enabled = False
        DAT_DIMY.Enabled = False
        DAT_AREA.Enabled = False
        UNIT_LST_DUS.Enabled = False
        UNIT_LST_LUS.Enabled = False
        UNIT_LST_AUS.Enabled = False
        If OPT_CIRCLE.Checked Then
            DAT_D.Enabled = True
            UNIT_LST_DUS.Enabled = True
        Else
            If OPT_RECT.Checked Then
                DAT_DIMX.Enabled = True
                DAT_DIMY.Enabled = True
                UNIT_LST_LUS.Enabled = True
            Else
                If OPT_IRREG.Checked Then
                    DAT_AREA.Enabled = True
                    UNIT_LST_AUS.Enabled = True
                Else

                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' CHANGED is set before the loading check, so edits made during loading still count as
    ''' changes. While FORM_LOADING is nonzero the result boxes are left untouched.
    ''' </summary>
    Public Sub Clear_Form()
        CHANGED = 1
        If FORM_LOADING <> 0 Then Exit Sub

        DAT_PBREAK.Text = ""
        DAT_LOSTVOL.Text = ""
        DAT_Q1.Text = ""
        DAT_Q2.Text = ""
        DAT_EQD.Text = ""
        DAT_POUT1.Text = ""
        DAT_POUT2.Text = ""
        DAT_VALUE.Text = ""
        ' CALC_DONE returns to 0 and the starred caption marks the shown results as stale. The
        ' ampersand makes "l" the button's access key.
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
#End Region
End Class
