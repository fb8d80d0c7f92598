Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcLoss
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VERNO selects optional fields: above 0 also reads DAT_UNITVAL, and any nonzero value reads
    ''' three converted unit names where 0 reads one unconverted one. A negative VERNO therefore
    ''' reads the three unit names but not DAT_UNITVAL.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)

        Dim IO_NO, i, II, III, I_SECTION, COMP_CNT As Short
        Dim MYREAL As Single
        Dim MYDUMMY As String
        Dim MYSTRING As String = ""
        ' A failing statement is skipped and reading continues with the next one, so a short or
        ' malformed file still fills as much of the form as it can.
        On Error Resume Next
        CALC_OK = 0
        ' FreeFile returns an unused file number, which is later passed to Read_GP and Notes_IO so
        ' they read on from the same position.
        IO_NO = VB.FreeFile
        FileOpen(IO_NO, DATAFILE, OpenMode.Input)
        ' Only the first field of the opening line is read, and LineInput discards the rest of
        ' that line.
        Input(IO_NO, MYSTRING) : MYDUMMY = LineInput(IO_NO)
        Input(IO_NO, I_SECTION) : Input(IO_NO, COMP_CNT)
        ' Discards COMP_CNT + 1 fields, for example 4 fields when COMP_CNT is 3.
        For i = 0 To COMP_CNT
            Input(IO_NO, MYSTRING)
        Next i
        ' Discards I_SECTION - 99 fields, for example 3 when I_SECTION is 102, and none when
        ' I_SECTION is below 100.
        For i = 100 To I_SECTION
            Input(IO_NO, MYSTRING)
        Next i
        ' The format prints at least one integer digit and up to ten decimals with no trailing
        ' zeros, so 2.5 gives "2.5" and 0 gives "0".
        Input(IO_NO, MYREAL) : DAT_D.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_DIMX.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_DIMY.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_AREA.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_SHAPEFACT.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_ZBREAK.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_HR.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_MIN.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_E.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_P1.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_Z1.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_T1.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_QLIM1.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_P2.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_Z2.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_T2.Text = Format(MYREAL, "0.##########")
        Input(IO_NO, MYREAL) : DAT_QLIM2.Text = Format(MYREAL, "0.##########")
        If (VERNO > 0) Then
            Input(IO_NO, MYREAL) : DAT_UNITVAL.Text = Format(MYREAL, "0.##########")
        End If
        ' Each stored unit name is passed through Convert_Legacy_Units before it is selected in
        ' its list.
        Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_DUS, MYDUMMY)
        Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_LUS, MYDUMMY)
        If (VERNO <> 0) Then
            Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_COSTUS, MYDUMMY)
            Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_AUS, MYDUMMY)
            Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_VOLUS1, MYDUMMY)
        Else
            ' With VERNO 0 only the area unit is present, and it is selected as read, without
            ' conversion.
            Input(IO_NO, MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_AUS, MYDUMMY)
        End If
        ' This unit is held until after the file is closed and is applied to UNIT_LST_ZUS outside
        ' the Resume Next region.
        Input(IO_NO, MYDUMMY) : Dim MY_UNIT_VAL As String = Convert_Legacy_Units(MYDUMMY)
        Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_EUS, MYDUMMY)
        Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_PUS, MYDUMMY)
        Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_TUS, MYDUMMY)
        Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_QUS1, MYDUMMY)
        Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_VOLUS2, MYDUMMY)
        Input(IO_NO, MYDUMMY) : MYDUMMY = Convert_Legacy_Units(MYDUMMY) : FNCT_LIST.Set_List(UNIT_LST_QUS2, MYDUMMY)
        ' The equation choice is stored as a number and selects the LST_EQ entry whose item data
        ' matches it after conversion to Short.
        Input(IO_NO, MYREAL) : FNCT_LIST.Set_List_Itemdata(LST_EQ, CShort(MYREAL))
        ' i is reused as scratch and coerced to a CheckState under Option Strict Off. Each handler
        ' is called directly so dependent controls follow the loaded state.
        Input(IO_NO, i) : CK_2WAY.CheckState = i : CK_2WAY_CheckStateChanged(CK_2WAY, New System.EventArgs())
        Input(IO_NO, i) : CK_QLIM1.CheckState = i : CK_QLIM1_CheckStateChanged(CK_QLIM1, New System.EventArgs())
        Input(IO_NO, i) : CK_QLIM2.CheckState = i : CK_QLIM2_CheckStateChanged(CK_QLIM2, New System.EventArgs())
        ' A nonzero flag selects a severed line and zero selects a puncture.
        Input(IO_NO, i) : If i <> 0 Then Me.OPT_SEVERED.Checked = True Else Me.OPT_PUNCTURE.Checked = True
        Input(IO_NO, i)
        ' Shape codes 2, 3 and 4 pick circle, rectangle and irregular. Any other value leaves the
        ' shape options as they were.
        Select Case i
            Case 2 : Me.OPT_CIRCLE.Checked = True
            Case 3 : Me.OPT_RECT.Checked = True
            Case 4 : Me.OPT_IRREG.Checked = True
        End Select
        ' Each list is stored as a count III followed by III + 1 whole lines. Blank lines are
        ' skipped and each remaining line is turned into a list entry by Get_Comp_Str_GC5.
        With COMP_1 : .Items.Clear()
            Input(IO_NO, III)
            For II = 0 To III
                MYSTRING = LineInput(IO_NO)
                If MYSTRING <> "" Then .Items.Add(Get_Comp_Str_GC5(MYSTRING))
            Next II
        End With
        With COMP_2 : .Items.Clear()
            Input(IO_NO, III)
            For II = 0 To III
                MYSTRING = LineInput(IO_NO)
                If MYSTRING <> "" Then .Items.Add(Get_Comp_Str_GC5(MYSTRING))
            Next II
        End With
        ' GP is filled from the same open file, and its PATM_METHOD is then passed to Set_Patm.
        Read_GP(IO_NO, GP, 0) : Set_Patm(GP.PATM_METHOD)
        ' The four report header lines come in this fixed order, and the notes follow them as the
        ' last block before the file is closed.
        LOCAL_TITLE = LineInput(IO_NO) : LOCAL_PROJECT = LineInput(IO_NO)
        LOCAL_PREPARED = LineInput(IO_NO) : LOCAL_REVIEWED = LineInput(IO_NO)
        LOCAL_NOTES = CalcNotes.Notes_IO(IO_NO)
        FileClose(IO_NO)
        ' From here on, errors are raised normally again.
        On Error GoTo 0
        FNCT_LIST.Set_List(UNIT_LST_ZUS, MY_UNIT_VAL)
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Reset_Tmr(0) runs first, and the timer is restarted only when PREF(4) is set. Focus is then
    ''' moved to the first useful input on the selected tab.
    ''' </summary>
    Private Sub TB_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles TAB.SelectedIndexChanged

        On Error Resume Next
        Reset_Tmr(0)
        If FNCT_GLOBAL.PREF(PREF_IDX_FLASH_SCHEMATIC) Then
            Select Case TAB.SelectedIndex
                Case 1 : TMR_OBJ = LN_GREEN1 : TMR.Enabled = True
                Case 0 : TMR_OBJ = IMG_BLUE : TMR.Enabled = True
                ' In this single-line If, both the assignment and the timer start depend on
                ' CK_2WAY, so tab 2 is animated only for two-way cases.
                Case 2 : If CK_2WAY.CheckState Then TMR_OBJ = LN_GREEN2 : TMR.Enabled = True
            End Select
        End If
        Select Case TAB.SelectedIndex
            Case 0
                ' For a puncture, focus goes to the first input of the chosen shape, and to the
                ' shape factor when no shape option is checked. Otherwise it goes to DAT_ZBREAK.
                If FRM_PUNCTURE.Visible Then
                    If OPT_CIRCLE.Checked Then
                        DAT_D.Focus()
                    ElseIf OPT_RECT.Checked Then
                        DAT_DIMX.Focus()
                    ElseIf OPT_IRREG.Checked Then
                        DAT_AREA.Focus()
                    Else
                        DAT_SHAPEFACT.Focus()
                    End If
                Else
                    DAT_ZBREAK.Focus()
                End If
            Case 1 : DAT_E.Focus()
            Case 2 : If CK_2WAY.CheckState Then DAT_P2.Focus()
        End Select
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Blanks every input except the shape factor, which resets to "1.00". Unit lists, LST_EQ and
    ''' the puncture and shape options keep their current selections.
    ''' </summary>
    Public Sub Clear_All()
        CALC_OK = 0
        DAT_D.Text = ""
        DAT_DIMX.Text = ""
        DAT_DIMY.Text = ""
        DAT_AREA.Text = ""
        DAT_SHAPEFACT.Text = "1.00"
        DAT_ZBREAK.Text = ""
        DAT_HR.Text = ""
        DAT_MIN.Text = ""
        DAT_E.Text = ""
        DAT_P1.Text = ""
        DAT_Z1.Text = ""
        DAT_T1.Text = ""
        DAT_QLIM1.Text = ""
        DAT_P2.Text = ""
        DAT_Z2.Text = ""
        DAT_T2.Text = ""
        DAT_QLIM2.Text = ""
        DAT_UNITVAL.Text = ""
        COMP_1.Items.Clear()
        COMP_2.Items.Clear()
        ' As in loading, each handler is called explicitly after its checkbox changes so dependent
        ' controls are updated.
        CK_2WAY.CheckState = System.Windows.Forms.CheckState.Unchecked : CK_2WAY_CheckStateChanged(CK_2WAY, New System.EventArgs())
        CK_QLIM1.CheckState = System.Windows.Forms.CheckState.Unchecked : CK_QLIM1_CheckStateChanged(CK_QLIM1, New System.EventArgs())
        CK_QLIM2.CheckState = System.Windows.Forms.CheckState.Unchecked : CK_QLIM2_CheckStateChanged(CK_QLIM2, New System.EventArgs())
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Clear_Form()
        ' Clearing FILENAME and restoring the caption leave the form with no file associated.
        FILENAME = ""
        Me.Text = "Gas Loss From Damage..."
    End Sub

End Class
