Imports System.Math

Partial Class CalcPipeFill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the file strictly in the order it was written: version line, seven numeric inputs,
    ''' unit selections, equation and check-box states, the two composition lists, the chosen
    ''' result, gas properties, then title block and notes; changing any step shifts every later
    ''' field.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        Dim FILE_NO As Short, i As Short
        Dim NUM_LINES As Short
        Dim UNIT_WT As String = ""
        Dim TEMP_LINE As String
        Dim TEMP_VAL As Single
        Dim UNIT_WT2 As String = ""

        ' Read errors are skipped rather than raised, so a short or malformed file leaves the
        ' remaining fields with whatever values they already had.
        On Error Resume Next

        CALC_OK = 0
        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input)
        'VER_STR
        Input(FILE_NO, UNIT_WT)
        ' Input takes the first field of the version line and LineInput discards the rest of that
        ' line, so the next Input starts on the data line.
        UNIT_WT = LineInput(FILE_NO)
        Input(FILE_NO, TEMP_VAL)
        ' Each saved Single is shown with up to ten decimals and no trailing zeros, so 101.325 is
        ' shown as "101.325" and 5 as "5".
        DAT_P.Text = Format(TEMP_VAL, "0.##########")
        Input(FILE_NO, TEMP_VAL)
        DAT_Z.Text = Format(TEMP_VAL, "0.##########")
        Input(FILE_NO, TEMP_VAL)
        DAT_T.Text = Format(TEMP_VAL, "0.##########")
        Input(FILE_NO, TEMP_VAL)
        DAT_PI.Text = Format(TEMP_VAL, "0.##########")
        Input(FILE_NO, TEMP_VAL)
        DAT_PF.Text = Format(TEMP_VAL, "0.##########")
        Input(FILE_NO, TEMP_VAL)
        DAT_EFF.Text = Format(TEMP_VAL, "0.##########")
        Input(FILE_NO, TEMP_VAL)
        DAT_TIME.Text = Format(TEMP_VAL, "0.##########")
        'COMP_WT_UNITS
        Input(FILE_NO, UNIT_WT)
        Set_List(UNIT_LST_PUS, UNIT_WT)
        Input(FILE_NO, UNIT_WT)
        Set_List(UNIT_LST_TUS, UNIT_WT)
        Input(FILE_NO, UNIT_WT)
        Set_List(UNIT_LST_EUS, UNIT_WT)
        Input(FILE_NO, UNIT_WT)
        Set_List(UNIT_LST_TIMEUS, UNIT_WT)
        Input(FILE_NO, UNIT_WT)
        Set_List(UNIT_LST_VOLUS, UNIT_WT)
        ' The Z unit is read here but applied only at the end, after both check-box handlers have
        ' run.
        Input(FILE_NO, UNIT_WT2)
        Input(FILE_NO, TEMP_VAL)
        ' The stored equation value is matched against the list's item data rather than its index.
        Set_List_Itemdata(LST_EQ, CShort(TEMP_VAL))
        Input(FILE_NO, TEMP_VAL)
        ' The stored number is cast straight to CheckState: 0 is Unchecked, 1 Checked, 2
        ' Indeterminate.
        CK_ATMOP.CheckState = CType(CInt(TEMP_VAL), CheckState)
        Input(FILE_NO, TEMP_VAL)
        CK_SUPP.CheckState = CType(CInt(TEMP_VAL), CheckState)

        COMP_PIPE.Items.Clear()
        ' The count is one less than the number of lines that follow, since the loop runs from 0
        ' to NUM_LINES; a count of 2 reads three lines, and a negative count reads none. Blank
        ' lines are consumed but not added.
        Input(FILE_NO, NUM_LINES)
        If NUM_LINES >= 0 Then
            For i = 0 To NUM_LINES
                TEMP_LINE = LineInput(FILE_NO)
                If TEMP_LINE <> "" Then COMP_PIPE.Items.Add(TEMP_LINE)
            Next i
        End If


        COMP_FILL.Items.Clear()
        Input(FILE_NO, NUM_LINES)
        If NUM_LINES >= 0 Then
            For i = 0 To NUM_LINES
                TEMP_LINE = LineInput(FILE_NO)
                If TEMP_LINE <> "" Then COMP_FILL.Items.Add(TEMP_LINE)
            Next i
        End If

        ' The saved result selector reruns one calculation: 5 recomputes final pressure into
        ' DAT_PF, 8 recomputes fill time into DAT_TIME, and any other value recomputes nothing.
        Input(FILE_NO, CALC_ITEM)

        ' Files tagged as version 61 or later carry the newer gas-property layout, selected by
        ' passing 1.
        If verno > 60 Then
            Read_GP_GC60(FILE_NO, GP, 1)
        Else
            Read_GP_GC60(FILE_NO, GP, 0)
        End If
        Set_Patm(GP.PATM_METHOD)

        ' Title, project, preparer and reviewer are each one full line, read in this fixed order
        ' before the notes block.
        LOCAL_TITLE = LineInput(FILE_NO)
        LOCAL_PROJECT = LineInput(FILE_NO)
        LOCAL_PREPARED = LineInput(FILE_NO)
        LOCAL_REVIEWED = LineInput(FILE_NO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
        FileClose(FILE_NO)


        ' Normal error handling resumes only after the file is closed, so the steps below raise
        ' errors as usual.
        On Error GoTo 0

        'Add units
        CK_SUPP_CheckStateChanged(CK_SUPP, New EventArgs())
        CK_ATMOP_CheckStateChanged(CK_ATMOP, New EventArgs())
        Set_List(UNIT_LST_ZUS, UNIT_WT2)

        Select Case CALC_ITEM
            Case 5 : Calc_Click(CALC_LBL_PF, DAT_PF)
            Case 8 : Calc_Click(CALC_LBL_TIME, DAT_TIME)
        End Select

        Clear_Form()


    End Sub

    Private Sub CalcPipeFill_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        DAT_P.Focus()

    End Sub

    ''' <summary>
    ''' Returns 1 when a known tag was loaded, 0 when the tag is "CANCEL", and -1 for an
    ''' unrecognized tag. The two newer tags share one loader and pass 61 or 60 as the version,
    ''' while the two older tags go to Get_GC50 with flag 1 or 0.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case VER_NO
                Get_GC60(filename, 61)
            Case "GC60_PFL"
                Get_GC60(filename, 60)
            Case "GC51_PFL"
                Get_GC50(filename, 1)
            Case "GC50_PFL"
                Get_GC50(filename, 0)
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function
        End Select

        File_Router = 1
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A fresh form instance is passed to Open_Duplicate_Form together with the current one.
        Dim f0 = New CalcPipeFill()
        Open_Duplicate_Form(Me, f0)
    End Sub


End Class
