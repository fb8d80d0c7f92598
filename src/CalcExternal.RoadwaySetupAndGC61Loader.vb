Partial Class CalcExternal
    Inherits System.Windows.Forms.Form

    'REQUIRED FOR PPI STYLE

    ''' <summary>
    ''' Puts the form into its roadway-crossing layout. It shows and hides the input groups, fills
    ''' the grade, class, backfill, pavement and load-unit lists, then marks the output field chosen
    ''' by CALC_ITEM. Only the pavement list and the load unit list keep their earlier selection
    ''' across a rebuild; the grade, class and backfill lists are reset to fixed positions.
    ''' </summary>
    Public Sub Setup_API_Roadway()
        'SET THE INITIAL STATE OF THE FORM

        'SET THE DEFAULT OUTPUT TO INVALID SO WE CAN HANDLE ERRORS
        CALC_OK = 0

        'ENABLE THE DISPLAY OF THE OUTPUT OD
        CALC_LBL_OD.Enabled = True
        CALC_LBL_OD.Visible = True
        LBL_OD.Visible = False
        LBL_OD.Enabled = False

        'ENABLE THE PIPE SPEC LIST
        LBL_SPEC.Visible = True
        LBL_SPEC.Text = "Specification:"
        LST_SPEC.Visible = True
        Dim TMP_STR As String
        ' Index 0 is selected right after filling, so this relies on Make_List_Pipe adding at
        ' least one entry for this key. Setting SelectedIndex on an empty ComboBox would throw.
        Make_List_Pipe(LST_SPEC, "PIPE SPEC API1102", -1) : LST_SPEC.SelectedIndex = 0

        'SET THE CYS TO INPUT NOT CALC
        DAT_CYS.Visible = False
        UNITS_CYS.Visible = False
        CMD_CYS.Visible = False
        TT.SetToolTip(DAT_CYS, "Type A Value")

        'SET THE GRADE
        LBL_GRADE.Visible = True
        LBL_GRADE.Text = "Grade:"

        LST_GRADE.Visible = True

        'DISABLE THE MOE
        DAT_MOE.Visible = False
        UNITS_MOE.Visible = False
        CMD_MOE.Visible = False
        TT.SetToolTip(DAT_MOE, "Type A Value")

        'API 1102 GRADE CONTENT
        With LST_GRADE
            ' Each grade comes in an ERW and a SAW entry, and each entry carries its own item data
            ' number. Within every grade the ERW value is higher than the SAW value, for example
            ' 21000 against 12000 for X52, so the weld type chosen changes the number passed on
            ' with the selection.
            .Items.Clear()
            .Items.Add(New LISTITEM("A25 - ERW", 21000))
            .Items.Add(New LISTITEM("A25 - SAW", 12000))
            .Items.Add(New LISTITEM("A - ERW", 21000))
            .Items.Add(New LISTITEM("A - SAW", 12000))
            .Items.Add(New LISTITEM("B - ERW", 21000))
            .Items.Add(New LISTITEM("B - SAW", 12000))

            .Items.Add(New LISTITEM("X42 - ERW", 21000))
            .Items.Add(New LISTITEM("X42 - SAW", 12000))
            .Items.Add(New LISTITEM("X46 - ERW", 21000))
            .Items.Add(New LISTITEM("X46 - SAW", 12000))
            .Items.Add(New LISTITEM("X52 - ERW", 21000))
            .Items.Add(New LISTITEM("X52 - SAW", 12000))
            .Items.Add(New LISTITEM("X56 - ERW", 23000))
            .Items.Add(New LISTITEM("X56 - SAW", 12000))

            .Items.Add(New LISTITEM("X60 - ERW", 23000))
            .Items.Add(New LISTITEM("X60 - SAW", 12000))
            .Items.Add(New LISTITEM("X65 - ERW", 23000))
            .Items.Add(New LISTITEM("X65 - SAW", 12000))
            .Items.Add(New LISTITEM("X70 - ERW", 25000))
            .Items.Add(New LISTITEM("X70 - SAW", 13000))
            .Items.Add(New LISTITEM("X80 - ERW", 27000))
            .Items.Add(New LISTITEM("X80 - SAW", 14000))

            ' Index 1 is the second item added, so a fresh setup starts on "A25 - SAW".
            .SelectedIndex = 1

        End With

        'SET THE X LABELS
        CALC_LBL_PMAX.Visible = True
        LBL_PMIN.Visible = False
        LBL_SMYS.Text = "SMYS:"

        'SET THE Y LABELS
        LBL_EXTYPE.Visible = True
        FRM_EXTYPE.Visible = True

        LBL_WIDTH.Visible = False
        CALC_LBL_WIDTH.Visible = True

        LBL_DEPTH.Visible = False
        CALC_LBL_DEPTH.Visible = True
        LBL_WATER.Visible = False
        DAT_WATER.Visible = False
        UNIT_LST_WATER.Visible = False

        'SET THE LOADING FACTOR
        LBL_FACT.Visible = True
        LST_FACT.Visible = True
        ' The class list is built by Make_List from its key, and position 4 is selected
        ' afterwards, so that list needs at least five entries.
        LBL_FACT.Text = "Class Location:"

        'LIST IN CLASS LOCATION FACTOR
        Make_List("CLASS X", LST_FACT, -1) : LST_FACT.SelectedIndex = 4

        'SET THE FILL VALUES
        DAT_FILL1.Visible = False
        UNIT_LST_FILL1.Visible = False

        LBL_FILL1.Text = "Backfill Type:"
        LST_FILL.Visible = True

        ' Item data here equals each entry's position (0 to 7), so list index and item data stay
        ' the same as long as the order is kept. SelectedIndex 6 starts the form on "Silt - Soft".
        With LST_FILL
            .Items.Clear()
            .Items.Add(New LISTITEM("Clay - Soft", 0))
            .Items.Add(New LISTITEM("Clay - Stiff", 1))
            .Items.Add(New LISTITEM("Gravel - Dense", 2))
            .Items.Add(New LISTITEM("Gravel - Loose to Medium", 3))
            .Items.Add(New LISTITEM("Sand - Dense", 4))
            .Items.Add(New LISTITEM("Sand - Loose to Medium", 5))
            .Items.Add(New LISTITEM("Silt - Soft", 6))
            .Items.Add(New LISTITEM("Silt - Stiff", 7))
            .SelectedIndex = 6
        End With

        CMD_FILL1.Visible = False
        TT.SetToolTip(DAT_FILL1, "Type A Value")

        LBL_FILL2.Visible = False
        DAT_FILL2.Visible = False
        UNIT_LST_FILL2.Visible = False
        CMD_FILL2.Visible = False
        TT.SetToolTip(DAT_FILL2, "Type A Value")

        LBL_NSM.Visible = False
        DAT_NSM.Visible = False
        UNITS_NSM.Visible = False
        CMD_NSM.Visible = False
        TT.SetToolTip(DAT_NSM, "Type A Value")

        'SET THE YZ LABELS
        LBL_CRTYPE.Visible = False
        FRM_CRTYPE.Visible = False

        LBL_IMPACT.Visible = True
        LST_IMPACT.Visible = True
        With LST_IMPACT
            ' The current text is saved before Items.Clear() and matched again by Set_List after
            ' the refill. This lets a repeat setup keep the user's pavement choice. Item data 0 to
            ' 5 follows the order the entries are added, alternating single and tandem.
            TMP_STR = .Text
            .Items.Clear()
            .Items.Add(New LISTITEM("Flexible Pavement - Single", 0)) ' IMPACT LOADING FOR SINGLE WHEEL
            .Items.Add(New LISTITEM("Flexible Pavement - Tandem", 1)) ' IMPACT LOADING FOR TANDEM WHEEL
            .Items.Add(New LISTITEM("No Pavement - Single", 2)) ' IMPACT LOADING FOR SINGLE WHEEL
            .Items.Add(New LISTITEM("No Pavement - Tandem", 3)) ' IMPACT LOADING FOR TANDEM WHEEL
            .Items.Add(New LISTITEM("Rigid Pavement - Single", 4)) ' IMPACT LOADING FOR SINGLE WHEEL
            .Items.Add(New LISTITEM("Rigid Pavement - Tandem", 5)) ' IMPACT LOADING FOR TANDEM WHEEL
        End With
        Set_List(LST_IMPACT, TMP_STR)

        CMD_LOAD.Visible = True
        TT.SetToolTip(DAT_LOAD, "Type A Value Or Click '?' To Display A Selection Screen")
        SET_WHEEL_STYLE = 0

        CALC_LBL_LOAD.Visible = True
        LBL_LOAD.Visible = False
        CALC_LBL_LOAD.Text = "Maximum Load Per Wheel Set:"
        ' Same save and restore pattern as LST_IMPACT. Make_List_Units rebuilds the weight units
        ' and Set_List puts back the earlier unit text if it is still in the list.
        TMP_STR = UNIT_LST_LOAD.Text
        Make_List_Units(UNIT_LST_LOAD, "WTUS", 1)
        Set_List(UNIT_LST_LOAD, TMP_STR)

        LBL_DIST.Visible = False
        DAT_DIST.Visible = False
        UNITS_DIST.Visible = False
        LBL_DIST.Text = "Distance To Nearest Girth Weld:"

        LBL_AREA.Visible = False
        DAT_AREA.Visible = False
        UNIT_LST_AREA.Visible = False

        'SET THE STRESS VALUES
        CALC_LBL_STRESS.Visible = True
        LBL_COMBINE.Visible = False
        ' The fixed number passed to Set_VB_Color is turned into the back color of the combined
        ' stress box.
        DAT_COMBINE.BackColor = Set_VB_Color(-2147483643)
        LBL_PSMYS.Text = "Percent SMYS:"
        ' Sets up the percent-SMYS box through the shared Set_Calc helper with the same tooltip
        ' object; Get_GC61 later fills it only for method classes 2, 3, 4 and 6.
        Set_Calc(DAT_PSMYS, 1, 0, TT)

        'SET THE INITIAL CALC ITEM ON STARTUP CALCULATION
        Select Case CALC_ITEM
            ' Calc_Click receives the output label and its data field as a pair. The same mapping
            ' is repeated in Get_GC61, so a new calculated item must be added to both Select
            ' blocks.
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

            ' Codes 2, 3 and 5 are listed but mark no output, so nothing is selected for them, the
            ' same as for any code not listed.
            Case 2
            Case 3
            Case 5

        End Select
    End Sub

    ''' <summary>
    ''' A single flag shows or hides both the PPI wall-diameter group (label, text box, units) and
    ''' the PPI length label and units together. No value is changed, only visibility.
    ''' </summary>
    Public Sub Set_PPI_Static(ByVal STATUS As Boolean)

        'SET THE PPI WALL DIAMETER FOR DISPLAY NOT OUTPUT
        LBL_PPI_WD.Visible = STATUS
        DAT_PPI_WD.Visible = STATUS
        UNITS_PPI_WD.Visible = STATUS

        'SET THE PPI WALL DIAMETER LENGTH
        LBL_PPI_LEN.Visible = STATUS
        UNITS_PPI_LEN.Visible = STATUS
    End Sub

    ''' <summary>
    ''' Restores a saved calculation. It reads a plain text data file strictly in the order it was
    ''' written: a header line, nineteen numbers, the method class, list and unit texts, two option
    ''' flags, the calculated item, the four title lines and the notes. Values that must be applied
    ''' after the option handlers and Calc_Click have run are held in locals until the file is
    ''' closed.
    ''' </summary>
    Public Sub Get_GC61(ByRef DATAFILE As String)

        'LOAD THE DATAFILE FOR THE CALULATOR
        Dim DAT_IO As Short
        Dim TMP_WHEEL As Short
        Dim TMP_BFS As Short
        Dim TMP_DATA As Single
        Dim TMP_CLASS As String
        Dim TMP_FILL As String
        Dim TMP_IMPACT As String
        Dim TMP_STR As String = ""

        Dim TMP_SUS As String
        Dim TMP_WUS As String

        Dim TMP_PMAOP As Single
        Dim TMP_CLASS_IDX As Short

        ' A failed open, read or conversion jumps to LOAD_ERROR, which closes the file and
        ' reports the problem.
        On Error GoTo LOAD_ERROR

        'SET THE DEFAULT OUTPUT STATE
        CALC_OK = 0

        ' FreeFile gives an unused file number. The file stays open until FileClose below, and
        ' CalcNotes.Notes_IO reads from the same number before that.
        DAT_IO = FreeFile()
        FileOpen(DAT_IO, DATAFILE, OpenMode.Input)

        'GET THE CURRENT PRODUCTS STATE
        Input(DAT_IO, TMP_STR)

        ' The first Input takes one comma-separated field and LineInput swallows the rest of that
        ' line, so the whole header line is read and thrown away.
        TMP_STR = LineInput(DAT_IO)

        ' The format keeps at least one integer digit and up to ten decimals, dropping trailing
        ' zeros. 0.25 shows as "0.25", 12 as "12", and 0.5 as "0.5" rather than ".5".
        Input(DAT_IO, TMP_DATA) : DAT_THICK.Text = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_CYS.Text = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_MOE.Text = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_P.Text = Format(TMP_DATA, "0.##########")

        Input(DAT_IO, TMP_DATA) : DAT_SMYS.Text = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_WIDTH.Text = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_DEPTH.Text = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_FILL1.Text = Format(TMP_DATA, "0.##########")

        Input(DAT_IO, TMP_DATA) : DAT_DIST.Text = Format(TMP_DATA, "0.##########")

        ' The tenth number is the imposed load. It is held in TMP_WUS and copied to DAT_LOAD only
        ' after the road or rail handler and Calc_Click have run, so it is the last value this
        ' method writes to that box.
        Input(DAT_IO, TMP_DATA) : TMP_WUS = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_WATER.Text = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_NSM.Text = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_FILL2.Text = Format(TMP_DATA, "0.##########")

        Input(DAT_IO, TMP_DATA) : DAT_AREA.Text = Format(TMP_DATA, "0.##########")
        Input(DAT_IO, TMP_DATA) : DAT_COMBINE.Text = Format(TMP_DATA, "0.##########")

        ' Read into a local and used only for method classes 2, 3, 4 and 6, where it becomes the
        ' percent-SMYS entry. For other classes it is read just to keep the file position in step.
        Input(DAT_IO, TMP_PMAOP) 'ADDITIONAL VARIABLE FOR CLASS 2 PERCENTSMYS
        Input(DAT_IO, TMP_DATA) : DAT_PPI_WD.Text = Format(TMP_DATA, "0.##########")

        ' LST_METHOD is selected by item data, not by text. Set_Wall_T later reads this same item
        ' data back, so the method must be restored before Set_Wall_T runs at the end.
        Input(DAT_IO, TMP_CLASS_IDX) : Set_List_Itemdata(LST_METHOD, TMP_CLASS_IDX)

        ' Lines are read with LineInput, so list texts may hold commas or spaces. Each Set_List
        ' matches the saved text against the current list entries.
        TMP_STR = LineInput(DAT_IO) : DAT_LST_OD.Text = TMP_STR
        TMP_STR = LineInput(DAT_IO) : Set_List(LST_SPEC, TMP_STR)
        TMP_STR = LineInput(DAT_IO) : Set_List(LST_GRADE, TMP_STR)
        ' Class, backfill and pavement texts are held back and applied after the file is closed,
        ' once the crossing-type handlers and Calc_Click have already run.
        TMP_CLASS = LineInput(DAT_IO)
        TMP_FILL = LineInput(DAT_IO)
        TMP_IMPACT = LineInput(DAT_IO)

        TMP_STR = LineInput(DAT_IO) : Set_List(UNIT_LST_DUS, TMP_STR)
        TMP_STR = LineInput(DAT_IO) : Set_List(UNIT_LST_PUS, TMP_STR)
        TMP_STR = LineInput(DAT_IO) : Set_List(UNIT_LST_SMYS, TMP_STR)
        TMP_STR = LineInput(DAT_IO) : Set_List(UNIT_LST_WIDTH, TMP_STR)
        TMP_STR = LineInput(DAT_IO) : Set_List(UNIT_LST_DEPTH, TMP_STR)
        TMP_STR = LineInput(DAT_IO) : Set_List(UNIT_LST_FILL1, TMP_STR)
        TMP_STR = LineInput(DAT_IO) : Set_List(UNIT_LST_LOAD, TMP_STR)
        TMP_STR = LineInput(DAT_IO) : Set_List(UNIT_LST_WATER, TMP_STR)
        ' The second fill unit is also held back and applied to UNIT_LST_FILL2 together with the
        ' deferred list choices.
        TMP_SUS = LineInput(DAT_IO)
        TMP_STR = LineInput(DAT_IO) : Set_List(UNIT_LST_AREA, TMP_STR)

        ' Any non-zero flag selects bored installation, and zero selects trenched.
        Input(DAT_IO, TMP_BFS)
        If TMP_BFS <> 0 Then OPT_BORE.Checked = True Else OPT_TRENCH.Checked = True

        ' Any non-zero flag selects road and zero selects rail. The handler is then called
        ' directly, because CheckedChanged only fires when the checked state actually changes, and
        ' the layout must be applied even if the button was already set.
        Input(DAT_IO, TMP_WHEEL)
        If TMP_WHEEL <> 0 Then
            OPT_ROAD.Checked = True : OPT_ROAD_CheckedChanged(OPT_ROAD, New System.EventArgs)
        Else
            OPT_RAIL.Checked = True : OPT_RAIL_CheckedChanged(OPT_RAIL, New System.EventArgs)
        End If

        ' Read as a Short into the field itself. The Select below marks the restored output just
        ' as Setup_API_Roadway does at startup.
        Input(DAT_IO, CALC_ITEM)
        Select Case CALC_ITEM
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

        ' Four title lines follow the calculated item in a fixed order: title, project, prepared
        ' by, reviewed by.
        LOCAL_TITLE = LineInput(DAT_IO)
        LOCAL_PROJECT = LineInput(DAT_IO)
        LOCAL_PREPARED = LineInput(DAT_IO)
        LOCAL_REVIEWED = LineInput(DAT_IO)

        ' Notes are read from the still-open file number, so this must come before FileClose.
        LOCAL_NOTES = CalcNotes.Notes_IO(DAT_IO)

        FileClose(DAT_IO)

        'SET THE UNITS FOR THE COMBINDED STRESS INPUT = NEW PERCENT SMYS UNITS
        UNITS_COMBINE.Text = UNIT_LST_PUS.Text

        'SET THE IMPOSED LOAD IN PSI WITHOUT IMPACT
        DAT_LOAD.Text = TMP_WUS

        ' Applied only after the file is closed and the handlers have rebuilt the form, so the
        ' saved texts are matched against the lists as they now stand.
        Set_List(LST_FACT, TMP_CLASS)
        Set_List(LST_FILL, TMP_FILL)
        Set_List(LST_IMPACT, TMP_IMPACT)
        Set_List(UNIT_LST_FILL2, TMP_SUS)

        ' Only these method classes restore percent SMYS. This is still covered by LOAD_ERROR.
        Select Case TMP_CLASS_IDX
            Case 2, 3, 4, 6
                DAT_PSMYS.Text = Format(TMP_PMAOP, "0.##########")
        End Select

        ' From here on, errors are raised again, including any raised by the Calc_Click and
        ' Set_Wall_T calls below.
        On Error GoTo 0 'RESET

        ' For these classes the combined stress output is forced as the calculated item, which
        ' replaces whatever the stored CALC_ITEM selected above.
        Select Case TMP_CLASS_IDX
            Case 2, 3, 4, 6
                Calc_Click(CALC_LBL_STRESS, DAT_COMBINE)
        End Select

        'UPDATE THE DATA ITEMS
        Set_Wall_T()

        'CLEAR THE FORM
        Clear_Form()
        Exit Sub

LOAD_ERROR:
        FileClose(DAT_IO)
        MsgBox("Unable to load the calculation file: " & Err.Description, MsgBoxStyle.Exclamation)

    End Sub

    ''' <summary>
    ''' Form_Key_Press_Clear handles the keystroke for the form; a return value of 13 runs CK_Calc,
    ''' and any other value leaves things as they are.
    ''' </summary>
    Private Sub DAT_PPI_WD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PPI_WD.KeyPress
        Select Case Form_Key_Press_Clear(Me, e, True)
            Case 13 : Call CK_Calc()
        End Select
    End Sub

    ''' <summary>
    ''' Passes the box to the shared Form_Got_Focus helper each time it gains focus.
    ''' </summary>
    Private Sub DAT_PPI_WD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_PPI_WD.Enter
        'SELECT THE TEXT ON FOCUS
        Form_Got_Focus(sender)
    End Sub

    ''' <summary>
    ''' A change of outside diameter refreshes the wall thickness first, then clears the form, so
    ''' stale results never stay next to a new size.
    ''' </summary>
    Private Sub DAT_LST_OD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
        'UPDATE THE DATA ITEMS
        Set_Wall_T()

        'CLEAR THE FORM ON ANY ITEM CHANGE
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Decides how DAT_THICK is filled, using the method class from LST_METHOD's item data and the
    ''' calculated item in CALC_ITEM. It is called after loading a file and whenever the diameter
    ''' selection changes.
    ''' </summary>
    Public Sub Set_Wall_T()
        'UPDATE THE DATA ITEMS
        Dim CALC_CLASS As Short = Get_List_Itemdata(LST_METHOD)

        'CHECK THE ENTRY METHOD
        Select Case CALC_CLASS
            ' For method classes 0, 1 and 5 the result depends on CALC_ITEM. Item 1 leaves
            ' DAT_THICK as it is, item 0 passes it to Set_Calc, and any other item fills it from
            ' the diameter list.
            Case 0, 1, 5
                'ALLOW THE USER TO EDIT THE WALL THICKNESS IF ONE OF THESE ITEMS
                Select Case CALC_ITEM
                    Case 1

                    Case 0
                        Set_Calc(DAT_THICK, 0, 0, TT)

                    ' Set_Dat_Lst_OD takes the diameter text and its unit text and writes into
                    ' DAT_THICK, using the shared tooltip.
                    Case Else
                        Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
                End Select


            ' For every other method class, including a value of 0 returned for an unmatched item
            ' data, the thickness is always filled from the diameter list, whatever CALC_ITEM is.
            Case Else
                'SET THE OD FROM THE LIST BOX BEFORE ADVANCING
                Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)

        End Select
    End Sub

End Class
