Partial Friend Class CalcExternal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one value per line in a fixed order: numeric inputs, then list and unit texts, then
    ''' the two option flags, then CALC_ITEM and the header strings. Any reader of this layout must
    ''' consume the values in exactly this order. A failing open or write closes the file and
    ''' shows a message.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        ' Purpose: Save Current Data
        Dim FILENO As Short

        On Error GoTo SaveError
        FILENO = FreeFile()
        FileOpen(FILENO, FILE, OpenMode.Output)

        PrintLine(FILENO, VER_NO)
        PrintLine(FILENO, PRGM_VER)
        ' The numeric inputs are written through CVal in this order, which differs from the order
        ' Get_GC40 reads legacy numbers.
        WriteLine(FILENO, CVal(DAT_THICK.Text))
        WriteLine(FILENO, CVal(DAT_CYS.Text))
        WriteLine(FILENO, CVal(DAT_MOE.Text))
        WriteLine(FILENO, CVal(DAT_P.Text))
        WriteLine(FILENO, CVal(DAT_SMYS.Text))
        WriteLine(FILENO, CVal(DAT_WIDTH.Text))
        WriteLine(FILENO, CVal(DAT_DEPTH.Text))
        WriteLine(FILENO, CVal(DAT_FILL1.Text))
        WriteLine(FILENO, CVal(DAT_DIST.Text))
        WriteLine(FILENO, CVal(DAT_LOAD.Text))
        WriteLine(FILENO, CVal(DAT_WATER.Text))
        WriteLine(FILENO, CVal(DAT_NSM.Text))
        WriteLine(FILENO, CVal(DAT_FILL2.Text))
        WriteLine(FILENO, CVal(DAT_AREA.Text))
        WriteLine(FILENO, CVal(DAT_COMBINE.Text))
        WriteLine(FILENO, CVal(DAT_PSMYS.Text))
        WriteLine(FILENO, CVal(DAT_PPI_WD.Text))

        ' The method list is saved by its item data, not its display text; the other lists and
        ' units are saved as text.
        PrintLine(FILENO, Get_List_Itemdata(LST_METHOD))
        PrintLine(FILENO, DAT_LST_OD.Text)
        PrintLine(FILENO, LST_SPEC.Text)
        PrintLine(FILENO, LST_GRADE.Text)
        PrintLine(FILENO, LST_FACT.Text)
        PrintLine(FILENO, LST_FILL.Text)
        PrintLine(FILENO, LST_IMPACT.Text)
        PrintLine(FILENO, UNIT_LST_DUS.Text)
        PrintLine(FILENO, UNIT_LST_PUS.Text)
        PrintLine(FILENO, UNIT_LST_SMYS.Text)
        PrintLine(FILENO, UNIT_LST_WIDTH.Text)
        PrintLine(FILENO, UNIT_LST_DEPTH.Text)
        PrintLine(FILENO, UNIT_LST_FILL1.Text)
        PrintLine(FILENO, UNIT_LST_LOAD.Text)
        PrintLine(FILENO, UNIT_LST_WATER.Text)
        PrintLine(FILENO, UNIT_LST_FILL2.Text)
        PrintLine(FILENO, UNIT_LST_AREA.Text)

        ' Bore versus trench and road versus rail are each stored as 1 or 0. The legacy reader
        ' instead expects 0/1 for bore/trench and 2/3 for road/rail.
        If OPT_BORE.Checked = True Then
            PrintLine(FILENO, 1)
        Else
            PrintLine(FILENO, 0)
        End If

        If OPT_ROAD.Checked = True Then
            PrintLine(FILENO, 1)
        Else
            PrintLine(FILENO, 0)
        End If

        ' LOCAL_NOTES goes last as a single PrintLine, after the title, project, prepared-by and
        ' reviewed-by strings.
        PrintLine(FILENO, CALC_ITEM)
        PrintLine(FILENO, LOCAL_TITLE)
        PrintLine(FILENO, LOCAL_PROJECT)
        PrintLine(FILENO, LOCAL_PREPARED)
        PrintLine(FILENO, LOCAL_REVIEWED)
        PrintLine(FILENO, LOCAL_NOTES)

        FileClose(FILENO)
        CHANGED = False
        On Error GoTo 0
        Exit Sub

SaveError:
        FileClose(FILENO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    ''' <summary>
    ''' Reads the legacy layout: a leading text field, eight ignored numbers, seven numeric inputs,
    ''' then unit and list lines, the two option codes, the calculation item, the title and the
    ''' notes. Unit lines go through Convert_Legacy_Units before they are selected. Fields the
    ''' legacy file lacks are filled with defaults afterwards.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String)

        ' Purpose:  Get LANTANIA 4.0+ Data Values
        Dim IDX As Short
        Dim TMPVAL As Short
        Dim X As Single
        Dim Y As Single
        Dim FILENO As Short
        Dim LSTOUT As String
        Dim LSTSPEC As String
        Dim LSTGRADE As String
        Dim LSTIMPACT As String
        Dim TMPFACT As String = ""
        Dim TMPMETH As String = ""

        On Error Resume Next
        CALC_OK = False

        FILENO = FreeFile()
        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        ' The first field and the next eight numbers are read only to move past them.
        Input(FILENO, TMPMETH)
        For IDX = 0 To 7
            Input(FILENO, TMPVAL)
        Next
        ' "0.##########" shows up to ten decimals and drops trailing zeros, so 0.25 shows as
        ' "0.25" and 3.0 as "3".
        Input(FILENO, X)
        DAT_THICK.Text = Format(X, "0.##########")
        Input(FILENO, X)
        DAT_P.Text = Format(X, "0.##########")
        Input(FILENO, X)
        DAT_WIDTH.Text = Format(X, "0.##########")
        Input(FILENO, X)
        DAT_DEPTH.Text = Format(X, "0.##########")
        ' The load is kept in Y, not X, so the rail branch below can rescale it after the unit
        ' lines are read.
        Input(FILENO, Y)
        DAT_LOAD.Text = Format(Y, "0.##########")
        Input(FILENO, X)
        DAT_COMBINE.Text = Format(X, "0.##########")
        Input(FILENO, X)
        DAT_DIST.Text = Format(X, "0.##########")
        TMPMETH = LineInput(FILENO)
        TMPMETH = Convert_Legacy_Units(TMPMETH)
        Set_List(UNIT_LST_DUS, TMPMETH)
        TMPMETH = LineInput(FILENO)
        DAT_LST_OD.Text = TMPMETH
        TMPMETH = LineInput(FILENO)
        TMPMETH = Convert_Legacy_Units(TMPMETH)
        Set_List(UNIT_LST_PUS, TMPMETH)
        TMPMETH = LineInput(FILENO)
        TMPMETH = Convert_Legacy_Units(TMPMETH)
        Set_List(UNIT_LST_WIDTH, TMPMETH)
        TMPMETH = LineInput(FILENO)
        TMPMETH = Convert_Legacy_Units(TMPMETH)
        Set_List(UNIT_LST_DEPTH, TMPMETH)
        ' These three lines are held and applied only after the file is closed: the first to
        ' LST_FACT, the second to LST_FILL, the third to LST_IMPACT. That puts them after the
        ' road/rail handlers have run.
        LSTOUT = LineInput(FILENO)
        LSTSPEC = LineInput(FILENO)
        LSTGRADE = LineInput(FILENO)
        TMPMETH = LineInput(FILENO)
        TMPMETH = Convert_Legacy_Units(TMPMETH)
        Set_List(UNIT_LST_LOAD, TMPMETH)
        LSTIMPACT = LineInput(FILENO)
        TMPMETH = LineInput(FILENO)
        TMPMETH = Convert_Legacy_Units(TMPMETH)
        Set_List(UNIT_LST_SMYS, TMPMETH)
        TMPMETH = LineInput(FILENO)
        DAT_SMYS.Text = TMPMETH
        ' Kept in TMPFACT because its first character is tested again in the road/rail branch.
        TMPFACT = LineInput(FILENO)
        Set_List(LST_METHOD, TMPFACT)
        TMPMETH = LineInput(FILENO)
        Set_List(LST_SPEC, TMPMETH)
        TMPMETH = LineInput(FILENO)
        Set_List(LST_GRADE, TMPMETH)
        ' 0 selects bore and 1 selects trench; any other value leaves both options as they were.
        Input(FILENO, IDX)

        Select Case IDX
            Case 0
                OPT_BORE.Checked = True
            Case 1
                OPT_TRENCH.Checked = True
        End Select

        ' 2 means road and 3 means rail. Each handler is called directly so its setup runs even
        ' when that button was already checked and no CheckedChanged event fires.
        Input(FILENO, IDX)

        Select Case IDX
            Case 2
                OPT_ROAD.Checked = True
                OPT_ROAD_CheckedChanged(OPT_ROAD, New System.EventArgs())
                If Strings.Left(TMPFACT, 1) = "A" Then
                    CALC_METHOD = 5
                    Set_List_Itemdata(LST_METHOD, CALC_METHOD)
                End If
            Case 3
                OPT_RAIL.Checked = True
                OPT_RAIL_CheckedChanged(OPT_RAIL, New System.EventArgs())
                If Strings.Left(TMPFACT, 1) = "A" Then
                    CALC_METHOD = 1
                    Set_List_Itemdata(LST_METHOD, CALC_METHOD)
                    ' For rail with an "A" method, the stored load is divided by 23040 and its
                    ' unit switched to Psi; for example, 46080 becomes 2.
                    Y = Y / 23040
                    DAT_LOAD.Text = Format(Y, "0.##########")
                    Set_List(UNIT_LST_LOAD, "Psi")
                End If
        End Select

        ' Values 2 to 6 replay Calc_Click for the matching result label and box; any other value
        ' replays nothing.
        Input(FILENO, CALC_ITEM)

        Select Case CALC_ITEM
            Case 2
                Calc_Click(CALC_LBL_PMAX, DAT_P)
            Case 3
                Calc_Click(CALC_LBL_WIDTH, DAT_WIDTH)
            Case 4
                Calc_Click(CALC_LBL_DEPTH, DAT_DEPTH)
            Case 5
                Calc_Click(CALC_LBL_LOAD, DAT_LOAD)
            Case 6
                Calc_Click(CALC_LBL_STRESS, DAT_COMBINE)
        End Select

        ' The notes are read by CalcNotes.Notes_IO from the still-open file, so this must happen
        ' before FileClose.
        LOCAL_TITLE = LineInput(FILENO)
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(FILENO)
        FileClose(FILENO)
        ' The combined stress box uses the same unit as the pressure list.
        UNITS_COMBINE.Text = UNIT_LST_PUS.Text
        Set_List(LST_FACT, LSTOUT)
        Set_List(LST_FILL, LSTSPEC)
        Set_List(LST_IMPACT, LSTGRADE)
        ' Error trapping ends here, so the default assignments below run with normal error
        ' handling.
        On Error GoTo 0

        ' The legacy layout has no project, preparer, reviewer or second fill value, so these get
        ' blanks and a fill of 120 LBF/CF.
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        DAT_FILL2.Text = "120"
        Set_List(UNIT_LST_FILL2, "LBF/CF")
        ' Clear_Form runs last, so the loaded form is marked changed and, unless loading, its
        ' results are blanked.
        Set_Wall_T()
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Marks the inputs as changed and drops the current results, so the user must calculate again.
    ''' </summary>
    Public Sub Clear_Form()

        ' Purpose:  Clear Form
        CHANGED = 1
        ' During loading, only the change flag is set; the result boxes, grid and button text stay
        ' as they are.
        If FORM_LOADING Then Exit Sub

        ' Methods 0 and 1 show their result in DAT_PSMYS and methods 2 to 4 in DAT_COMBINE; any
        ' other method, such as 5, blanks neither.
        Select Case CALC_METHOD
            Case 0, 1
                DAT_PSMYS.Text = ""
            Case 2 To 4
                DAT_COMBINE.Text = ""
        End Select

        ' The result grid is emptied and CALC_DONE is reset. The button text is starred as a
        ' prompt to recalculate, and its ampersand makes Alt+L the access key.
        GRD.Rows.Clear()
        CALC_DONE = False
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

End Class
