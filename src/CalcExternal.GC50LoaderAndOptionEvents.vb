Option Strict Off
Option Explicit On

Partial Friend Class CalcExternal
	Inherits System.Windows.Forms.Form
    'Method
    ' 1 - NPS/DOT
    ' 2 - AGA
    ' 3 - API 1102 / API RP 1102
    ' 4 - NFGA
    ' 5 - DVGW
    ' 5b - ATV-DVWG

    'Reault return
    '0 = Fail
    '1 = Sucess

    ''' <summary>
    ''' Reads a saved file strictly in sequence. Input reads one comma-separated field and LineInput
    ''' reads a whole line, so the order of calls must match the file layout exactly. Some values
    ''' fill controls as they are read. Others are held in locals until the file is closed and are
    ''' applied only after the selected result has been recalculated. The method ends with
    ''' Set_Wall_T and Clear_Form.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)

        Dim DTEMP As Single

        Dim ITEMP As Short

        Dim LTEMP As Short

        Dim NTEMP As Short

        Dim LINE_INPUT As String
        LINE_INPUT = ""


        ' This stays in force until error handling is turned off below. A failed read or
        ' conversion jumps to LoadError, which closes the file and shows a message.
        On Error GoTo LoadError

        'Result initally is unknown
        CALC_OK = False

        ' FreeFile supplies an unused file number. Every read below uses this one number, and it
        ' is closed only after the notes have been read.
        LTEMP = FreeFile()
        FileOpen(LTEMP, DATAFILE, OpenMode.Input)

        ' The first field and the first whole line are read only to move past them. LINE_INPUT is
        ' overwritten at once.
        Input(LTEMP, LINE_INPUT)

        LINE_INPUT = LineInput(LTEMP)

        'Old file system
        'Tranmission Pipeline here...
        Input(LTEMP, NTEMP)

        'Expansion/Contraction Loading States...
        Input(LTEMP, ITEMP)

        Dim SA, SE, SL, Sf, SH As String
        ' Used only as a loop counter in the two skip loops.
        Dim P_OD As Short

        ' Discards ITEMP + 1 fields. For example, ITEMP = 2 skips three entries.
        For P_OD = 0 To ITEMP
            Input(LTEMP, LINE_INPUT)
        Next P_OD

        'Sustained Loading States...
        For P_OD = 100 To NTEMP
            ' Runs only when NTEMP is 100 or more, discarding NTEMP − 99 entries. For example,
            ' NTEMP = 102 skips three. NTEMP is reused further down for the method number.
            Input(LTEMP, LINE_INPUT)
        Next P_OD

        ' Sixteen Single values follow in a fixed order. The format "0.##########" keeps up to ten
        ' decimals and drops trailing zeros, so 0.25 gives "0.25" and 12 gives "12".
        Input(LTEMP, DTEMP)
        DAT_THICK.Text = Format(DTEMP, "0.##########")
        Input(LTEMP, DTEMP)
        DAT_CYS.Text = Format(DTEMP, "0.##########")
        Input(LTEMP, DTEMP)
        DAT_MOE.Text = Format(DTEMP, "0.##########")
        Input(LTEMP, DTEMP)
        DAT_P.Text = Format(DTEMP, "0.##########")
        Input(LTEMP, DTEMP)
        DAT_SMYS.Text = Format(DTEMP, "0.##########")

        Input(LTEMP, DTEMP)
        DAT_WIDTH.Text = Format(DTEMP, "0.##########")
        Input(LTEMP, DTEMP)
        DAT_DEPTH.Text = Format(DTEMP, "0.##########")
        Input(LTEMP, DTEMP)
        DAT_FILL1.Text = Format(DTEMP, "0.##########")
        Input(LTEMP, DTEMP)
        DAT_DIST.Text = Format(DTEMP, "0.##########")
        Input(LTEMP, DTEMP)
        ' The tenth value does not go straight to a box. It is held in SL, may be rescaled for
        ' rail loads, and is written to DAT_LOAD only after the file is closed.
        SL = Format(DTEMP, "0.##########")
        Input(LTEMP, DTEMP)
        DAT_WATER.Text = Format(DTEMP, "0.##########")

        Input(LTEMP, DTEMP)
        DAT_NSM.Text = Format(DTEMP, "0.##########")

        Input(LTEMP, DTEMP)
        DAT_FILL2.Text = Format(DTEMP, "0.##########")

        Input(LTEMP, DTEMP)
        DAT_AREA.Text = Format(DTEMP, "0.##########")

        Input(LTEMP, DTEMP)
        DAT_COMBINE.Text = Format(DTEMP, "0.##########")

        Dim MOUM As Single

        ' MOUM is shown later, and only when the method number is 2 to 4.
        Input(LTEMP, MOUM)
        Input(LTEMP, NTEMP)
        ' The number read into NTEMP here is the calculation method. It picks the LST_METHOD entry
        ' by item data and drives the method-dependent steps below.
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, NTEMP)

        ' From here the text values are read as whole lines, so any commas they contain stay
        ' intact.
        LINE_INPUT = LineInput(LTEMP)


        DAT_LST_OD.Text = LINE_INPUT

        LINE_INPUT = LineInput(LTEMP)
        FNCT_LIST.Set_List(LST_SPEC, LINE_INPUT)
        LINE_INPUT = LineInput(LTEMP)
        FNCT_LIST.Set_List(LST_GRADE, LINE_INPUT)

        ' The three lines held in SA, SE and SH are applied to LST_FACT, LST_FILL and LST_IMPACT
        ' only after the file is closed.
        SA = LineInput(LTEMP)

        SE = LineInput(LTEMP)
        SH = LineInput(LTEMP)

        LINE_INPUT = LineInput(LTEMP)
        ' Every stored unit name goes through Convert_Legacy_Units before it is used to select a
        ' list entry.
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_DUS, LINE_INPUT)

        LINE_INPUT = LineInput(LTEMP)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_PUS, LINE_INPUT)

        LINE_INPUT = LineInput(LTEMP)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_SMYS, LINE_INPUT)

        LINE_INPUT = LineInput(LTEMP)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_WIDTH, LINE_INPUT)


        LINE_INPUT = LineInput(LTEMP)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_DEPTH, LINE_INPUT)


        LINE_INPUT = LineInput(LTEMP)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_FILL1, LINE_INPUT)


        LINE_INPUT = LineInput(LTEMP)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_LOAD, LINE_INPUT)

        LINE_INPUT = LineInput(LTEMP)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_WATER, LINE_INPUT)

        LINE_INPUT = LineInput(LTEMP)
        ' This fill unit is held in Sf and applied to UNIT_LST_FILL2 after the file is closed,
        ' like SA, SE and SH.
        Sf = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)

        LINE_INPUT = LineInput(LTEMP)
        LINE_INPUT = FNCT_UNITS.Convert_Legacy_Units(LINE_INPUT)
        FNCT_LIST.Set_List(UNIT_LST_AREA, LINE_INPUT)


        'External Load Combination...

        Input(LTEMP, ITEMP)

        ' 0 selects bore and 1 selects trench. Any other value leaves the radio buttons as they
        ' were.
        Select Case ITEMP
            Case 0 'Bore
                OPT_BORE.Checked = True
            Case 1 'Trench
                OPT_TRENCH.Checked = True
        End Select
        Input(LTEMP, ITEMP)


        ' 2 selects road load and 3 selects rail load. The handler is called directly so that it
        ' also runs when the button was already checked, because then no CheckedChanged event is
        ' raised.
        Select Case ITEMP
            Case 2 'Road Load
                OPT_ROAD.Checked = True
                OPT_ROAD_CheckedChanged(OPT_ROAD, New System.EventArgs())
                ' Under method 1, a road-load file is moved to method 5 and the method list is
                ' reselected.
                If NTEMP = 1 Then
                    NTEMP = 5
                    FNCT_LIST.Set_List_Itemdata(LST_METHOD, NTEMP)
                End If
            Case 3 'Rail Load
                OPT_RAIL.Checked = True
                OPT_RAIL_CheckedChanged(OPT_RAIL, New System.EventArgs())
                If NTEMP = 1 Then
                    ' Under method 1, a rail load is rescaled and its unit is set to Psi. SL is a
                    ' string, converted implicitly here, so "46080" becomes "2".
                    SL = SL / 23040
                    FNCT_LIST.Set_List(UNIT_LST_LOAD, "Psi")
                End If
        End Select

        ' This value chooses which result the Select below recalculates.
        Input(LTEMP, CALC_ITEM)

        'END External load...

        Select Case CALC_ITEM
            ' Each case passes the result label and its box to Calc_Click. This happens before the
            ' header lines are read and before SL, SA, SE, SH and Sf are applied, so those are not
            ' yet in the form when it runs.
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 4
                Calc_Click(CALC_LBL_PMAX, DAT_P)
            Case 6
                Calc_Click(CALC_LBL_WIDTH, DAT_WIDTH)
            Case 7
                Calc_Click(CALC_LBL_DEPTH, DAT_DEPTH)
            Case 13
                Calc_Click(CALC_LBL_LOAD, DAT_LOAD)
            Case 100
                Calc_Click(CALC_LBL_STRESS, DAT_COMBINE)
            Case 2
            Case 3
            Case 5

        End Select

        'Input New File Data
        Input(LTEMP, ITEMP)
        ' The number read just before these four lines is not used. Each header field takes one
        ' whole line.
        LOCAL_TITLE = LineInput(LTEMP)
        LOCAL_PROJECT = LineInput(LTEMP)
        LOCAL_PREPARED = LineInput(LTEMP)
        LOCAL_REVIEWED = LineInput(LTEMP)

        ' Notes_IO receives the still-open file number, so the notes are read from the same
        ' position in the stream.
        LOCAL_NOTES = CalcNotes.Notes_IO(LTEMP)

        FileClose(LTEMP)


        ' The combined-stress unit label mirrors the pressure unit text.
        UNITS_COMBINE.Text = UNIT_LST_PUS.Text

        'After GC50 files read in, with old files conversion
        '    use default conditionss for LANTANIA5
        DAT_LOAD.Text = SL
        FNCT_LIST.Set_List(LST_FACT, SA)
        FNCT_LIST.Set_List(LST_FILL, SE)
        FNCT_LIST.Set_List(LST_IMPACT, SH)
        FNCT_LIST.Set_List(UNIT_LST_FILL2, Sf)

        ' Methods 2 to 4 (AGA, API 1102 and NFGA) show the MOUM value in DAT_PSMYS. Other methods
        ' leave that box unchanged.
        Select Case NTEMP

            Case 2 To 4
                DAT_PSMYS.Text = Format(MOUM, "0.##########")

        End Select

        ' From here on, errors in Set_Wall_T or Clear_Form are raised to the caller instead of
        ' being skipped.
        On Error GoTo 0

        Set_Wall_T()

        Clear_Form()

        Exit Sub

LoadError:
        FileClose(LTEMP)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    ''' <summary>
    ''' A return value of 13, the Enter key code, triggers a recalculation. Every KeyPress handler
    ''' below follows the same pattern.
    ''' </summary>
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub OPT_BORE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_BORE.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires when the button is unchecked, so work happens only for the newly
    ''' checked button. eventSender.Checked is late-bound, which Option Strict Off allows. Under
    ''' method 2 the distance label, box and units are shown, and then the result is recalculated.
    ''' </summary>
    Private Sub OPT_RAIL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_RAIL.CheckedChanged
        If eventSender.Checked Then

            Select Case CALC_METHOD
                Case 2
                    LBL_DIST.Visible = True
                    DAT_DIST.Visible = True
                    UNITS_DIST.Visible = True

            End Select

            CK_Calc()
        End If
    End Sub
    Private Sub OPT_RAIL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_RAIL.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' The road counterpart of the rail handler. Under method 2 it hides the distance fields before
    ''' recalculating.
    ''' </summary>
    Private Sub OPT_ROAD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_ROAD.CheckedChanged
        If eventSender.Checked Then

            Select Case CALC_METHOD
                Case 2
                    LBL_DIST.Visible = False
                    DAT_DIST.Visible = False
                    UNITS_DIST.Visible = False
            End Select

            CK_Calc()
        End If
    End Sub
    Private Sub OPT_ROAD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_ROAD.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub OPT_TRENCH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_TRENCH.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' Focus goes to the first input on the newly selected tab, skipping a box that is itself the
    ''' result. For example, with method 1 and CALC_ITEM 0 the OD is being calculated, so the
    ''' thickness box gets focus. With method 1 and CALC_ITEM 6, the depth box gets focus instead of
    ''' the width box. Only method 4 starts the third tab at the area box.
    ''' </summary>
    Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged

        Select Case TB.SelectedIndex

            Case 0
                If CALC_METHOD > 1 Or CALC_ITEM <> 0 Then
                    DAT_LST_OD.Focus()
                Else
                    DAT_THICK.Focus()
                End If
            Case 1
                If CALC_METHOD > 1 Or CALC_ITEM <> 6 Then
                    DAT_WIDTH.Focus()
                Else
                    DAT_DEPTH.Focus()
                End If
            Case 2
                If CALC_METHOD <> 4 Then
                    LST_IMPACT.Focus()
                Else
                    DAT_AREA.Focus()
                End If
        End Select
    End Sub
    Private Sub TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub DAT_LST_Click(ByRef Index As Short)


    End Sub

    ''' <summary>
    ''' Resets the form to a blank calculation: CALC_OK is set to 0, every input and result box is
    ''' emptied, and trench and road are selected. Then the header strings and the file name are
    ''' cleared and the window caption is reset.
    ''' </summary>
    Public Sub Clear_All()
        CALC_OK = 0
        On Error Resume Next

        DAT_THICK.Text = ""
        DAT_CYS.Text = ""
        DAT_MOE.Text = ""
        DAT_P.Text = ""
        DAT_SMYS.Text = ""
        DAT_WIDTH.Text = ""
        DAT_DEPTH.Text = ""
        DAT_FILL1.Text = ""
        DAT_DIST.Text = ""
        DAT_LOAD.Text = ""
        DAT_WATER.Text = ""
        DAT_NSM.Text = ""
        DAT_FILL2.Text = ""
        DAT_AREA.Text = ""
        DAT_COMBINE.Text = ""
        DAT_PPI_WD.Text = ""
        DAT_PSMYS.Text = ""
        DAT_LST_OD.Text = ""

        ' If road was not already checked, setting it raises OPT_ROAD_CheckedChanged, which calls
        ' CK_Calc while the boxes are empty. Any error from that call is skipped under Resume
        ' Next.
        OPT_TRENCH.Checked = True
        OPT_ROAD.Checked = True

        On Error GoTo 0

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        ' Clear_Form runs after the header strings are cleared but before FILENAME and the caption
        ' are reset.
        Clear_Form()
        FILENAME = ""
        Me.Text = "External Loading..."

    End Sub
End Class
