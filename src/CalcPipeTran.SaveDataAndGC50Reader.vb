Partial Friend Class CalcPipeTran
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Written as the first line of every saved file to tag its format.
    ''' </summary>
    Private Const VER_NO As String = "GC60_PTR"


    ''' <summary>
    ''' Writes the case in a fixed order, one field per line: a format tag, the program version, the
    ''' three inputs, unit names, list choices, both grids, the end check box, the gas properties
    ''' and the notes fields, so any reader must take them in exactly this order.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        Dim F As Short
        F = FreeFile()
        FileOpen(F, FILE, OpenMode.Output)

        PrintLine(F, VER_NO)
        PrintLine(F, PRGM_VER)
        ' WriteLine writes delimited fields, so numbers can be read back with Input; PrintLine
        ' writes raw text lines.
        WriteLine(F, CVal(DAT_PIN.Text))
        WriteLine(F, CVal(DAT_TEMP.Text))
        WriteLine(F, CVal(DAT_TIME.Text))
        PrintLine(F, UNIT_LST_PIN.Text)
        PrintLine(F, UNIT_LST_TEMP.Text)
        PrintLine(F, LUS)
        PrintLine(F, ZUS)
        PrintLine(F, TIMEUS)
        PrintLine(F, QUS)

        PrintLine(F, DAT_LST_TIME_MAX.Text)
        PrintLine(F, DAT_LST_TIME_INCR.Text)

        PrintLine(F, MakeStr(LST_PLOT.Text))
        PrintLine(F, MakeStr(LST_PIPE.Text))

        With GRD_SEG
            ' The row and column counts come before the cells, but each row always writes six
            ' cells whatever ColumnCount holds.
            WriteLine(F, .RowCount)
            WriteLine(F, .ColumnCount)

            Dim I As Short
            For I = 0 To .RowCount - 1
                PrintLine(F, .Rows(I).Cells(1).Value)
                PrintLine(F, .Rows(I).Cells(2).Value)
                PrintLine(F, .Rows(I).Cells(3).Value)
                PrintLine(F, .Rows(I).Cells(4).Value)
                PrintLine(F, .Rows(I).Cells(5).Value)
                PrintLine(F, .Rows(I).Cells(6).Value)
            Next I
        End With

        With GRD_OUTLET
            WriteLine(F, .RowCount)
            WriteLine(F, .ColumnCount)

            Dim I As Short
            For I = 0 To .RowCount - 1
                PrintLine(F, .Rows(I).Cells(1).Value)
                PrintLine(F, .Rows(I).Cells(2).Value)
            Next I
        End With

        ' Written as the numeric CheckState value: 0 unchecked, 1 checked, 2 indeterminate.
        PrintLine(F, CK_END.CheckState)

        Call Write_GP(F, GP)

        PrintLine(F, LOCAL_TITLE)
        PrintLine(F, LOCAL_PROJECT)
        PrintLine(F, LOCAL_PREPARED)
        PrintLine(F, LOCAL_REVIEWED)
        PrintLine(F, LOCAL_NOTES)

        FileClose(F)
        CHANGED = 0
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Marks the case as changed, then drops any shown results and calculated state. During form
    ''' loading it only sets the changed flag.
    ''' </summary>
    Sub Clear_Form()
        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        DAT_STATUS.Text = ""

        RTXT.Text = ""

        If PLT_RUNNING Then
            MsgBox("A")
        End If

        Set_Play_Cmd(-1)
        ' With this reset, the list and tab handlers stop drawing plots until the case is
        ' calculated again.
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

    ''' <summary>
    ''' Loads a case from a data file with a fixed field layout. Under On Error Resume Next a failed
    ''' read or conversion is skipped and loading goes on, so a short or damaged file leaves some
    ''' controls unchanged.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim F As Short
        Dim X As Short
        Dim S As String
        Dim SS As String
        Dim T As Single
        Dim L As Short
        Dim SEG_COUNT As Short
        Dim Z As Short
        Dim LST_TIME_INCR As Short

        On Error Resume Next
        CALC_OK = 0
        Dim SEGMENTS As Short = 0
        Dim NODES As Short = 0


        CALC_OK = 0


        CALC_DONE = 0

        F = FreeFile()
        FileOpen(F, DATAFILE, OpenMode.Input)

        Input(F, S) 'GC45
        S = LineInput(F) 'VERSION
        Input(F, LST_TIME_INCR)
        Input(F, X)

        ' Skips X+1 fields; with X = 3 the loop reads four fields and throws them away.
        For SEG_COUNT = 0 To X
            Input(F, SS)
        Next SEG_COUNT

        ' Skips LST_TIME_INCR-99 more fields when that value is 100 or more, and none when it is
        ' below 100; for 102 it skips three.
        For SEG_COUNT = 100 To LST_TIME_INCR
            Input(F, SS)
        Next SEG_COUNT

        Input(F, T) 'input pressure

        DAT_PIN.Text = Format(T, DEC(10).FORMAT_STR)
        Input(F, T) 'input temp
        DAT_TEMP.Text = Format(T, DEC(13).FORMAT_STR)

        Input(F, T) 'input time
        DAT_TIME.Text = Format(T, DEC(34).FORMAT_STR)


        Input(F, S) 'input unit pressure
        S = Convert_Legacy_Units(S)
        Set_List(UNIT_LST_PIN, S)


        Input(F, S) 'input unit temp
        S = Convert_Legacy_Units(S)
        Set_List(UNIT_LST_TEMP, S)
        Input(F, LUS)
        Input(F, ZUS)
        Input(F, TIMEUS)
        Input(F, QUS)

        ' The maximum time list is always set to 1 here, not read from the file.
        Set_List(DAT_LST_TIME_MAX, "1")

        Input(F, S) 'input print Interval
        S = Convert_Legacy_Units(S)
        Set_List(DAT_LST_TIME_INCR, S)

        Input(F, S)
        S = Convert_Legacy_Units(S)
        Set_List(LST_PLOT, S)

        ' SS now holds the saved pipe selection. It is applied only at the end, after the node
        ' list has been rebuilt from the loaded segments.
        Input(F, SS)
        Call Make_Header_Seg(1)
        Input(F, SEGMENTS)
        Input(F, NODES)
        With GRD_SEG
            ' Adds SEGMENTS+1 rows numbered from 0 and fills cells 1 to NODES of each row in turn.
            For X = 0 To SEGMENTS
                .RowCount = .RowCount + 1
                .Rows(X).Cells(0).Value = Format(X, "")
                For Z = 1 To NODES
                    Input(F, S)
                    .Rows(X).Cells(Z).Value = S
                    If Z = 3 Then 'PROCESS SPECIAL POINTS FOR FIRST COLUMN
                        If X > 1 Then
                            .CurrentCell = .Rows(X).Cells(Z)
                        End If
                    End If
                Next Z
            Next X
        End With
        Call Make_Header_Outlet(1)

        Input(F, SEGMENTS)
        Input(F, NODES)
        With GRD_OUTLET
            For X = 0 To SEGMENTS
                .RowCount = .RowCount + 1
                .Rows(X).Cells(0).Value = Format(X, "")
                For Z = 1 To NODES
                    Input(F, S)
                    .Rows(X).Cells(Z).Value = S
                Next Z
            Next X
        End With

        Input(F, L) ' UPDATE SOLUTION BOXES
        ' The stored number is used directly as the CheckState value.
        CK_END.CheckState = L

        Call Read_GP(F, GP, 0)

        LOCAL_TITLE = LineInput(F)
        LOCAL_PROJECT = LineInput(F)
        LOCAL_PREPARED = LineInput(F)
        LOCAL_REVIEWED = LineInput(F)
        LOCAL_NOTES = CalcNotes.Notes_IO(F)

        FileClose(F)
        On Error GoTo 0
        ' The node list is built from GRD_SEG's row count, so it must run after the segment grid
        ' is filled and before the saved pipe choice is set.
        Make_Node_List()
        Set_List(LST_PIPE, SS)
        TB.SelectedIndex = 0
        Call Clear_Form()
    End Sub

    ''' <summary>
    ''' Selection indices refer to positions in the list Make_Node_List builds, so the entry at
    ''' index 3 or 4 depends on how many segment rows there are. With three rows they are Node 3 and
    ''' the outlet node.
    ''' </summary>
    Private Sub LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_PLOT.SelectedIndexChanged, LST_PIPE.SelectedIndexChanged

        If CALC_DONE Then
            Call Draw_Plot()
            Select Case LST_PIPE.SelectedIndex
                Case 0 To 2
                    Call Draw_Graph()
                Case 3, 4
                    PICT_0.Refresh()
                    Call Draw_Graph()
                    Call Commands(1)
            End Select
        Else
            Call Clear_Form()
        End If
    End Sub

    ''' <summary>
    ''' Builds the pipe list from the segment grid, one node more than there are segment rows. With
    ''' three rows it lists the combined entry, Node 1 - Inlet, Nodes 2 and 3, Node 4 - Outlet and
    ''' the two segment entries. The codes 9995 to 9999 keep the special entries apart from the
    ''' middle nodes, whose code is their node number. With no rows, only the first two entries are
    ''' added.
    ''' </summary>
    Sub Make_Node_List()


        Dim X As Short
        Dim NUM_NODES As Short
        NUM_NODES = GRD_SEG.RowCount
        With LST_PIPE
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Combined In/Out Nodes", 9996))
            .Items.Add(New FNCT_LIST.LISTITEM("Node 1 - Inlet", 9998))
            If NUM_NODES < 1 Then Exit Sub
            For X = 2 To NUM_NODES
                .Items.Add(New FNCT_LIST.LISTITEM("Node " & Format(X, ""), X))
            Next X
            .Items.Add(New FNCT_LIST.LISTITEM("Node " & Format(NUM_NODES + 1, "") & " - Outlet", 9999))
            .Items.Add(New FNCT_LIST.LISTITEM("Pipe Segments", 9997))
            .Items.Add(New FNCT_LIST.LISTITEM("Pipe Segments With Elevation", 9995))
        End With

    End Sub

    Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged
        Dim Ltxt As String
        Static Save_Tab As Short = TB.SelectedIndex
        ' All three input frames are disabled first and enabled again only on tab 0, so any other
        ' tab leaves the inputs locked.
        FRM_OTHER.Enabled = False
        FRM_OUTLET.Enabled = False
        FRM_SEGMENT.Enabled = False
        Select Case TB.SelectedIndex
            Case 0 ' FOR CONSTRAINTS TAB
                FRM_OTHER.Enabled = True
                FRM_OUTLET.Enabled = True
                FRM_SEGMENT.Enabled = True
            Case 2
                ' With no results yet, the node list is rebuilt so it follows any edits to the
                ' segment grid, and the previous selection is put back by its text.
                If CALC_DONE = 0 Then
                    Ltxt = LST_PIPE.Text
                    Make_Node_List()
                    Set_List(LST_PIPE, Ltxt)
                Else
                    Call Draw_Plot()
                End If
        End Select

        Save_Tab = TB.SelectedIndex
    End Sub

End Class
