Partial Class CalcBendStress
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Prints the whole report on one page, because HasMorePages is always set to False at the
    ''' exit. The value in j is passed to Do_Print_Msg at the end: 0 when printing finishes, -2 when
    ''' APP_CANCEL became -1 during DoEvents, and -3 when the user picks Cancel on the error box.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim i, j As Short
        Dim UNITS_MOM_INDEX, UNITS_REACT_INDEX As String
        Dim DEST_SUB As Short
        Dim LOCAL_STATUS As String
        'Create Print Handler

        Dim PRINT_HEADER As String
        PRINT_HEADER = ""

        'Turn StopFlag off

        APP_CANCEL = 0
        j = 0

        ' The same DEST_SUB value goes to every print helper, and its negation goes to
        ' Do_Print_Prgm at the end.
        DEST_SUB = 1
        SKIP_DATE = 0
        ' The event is kept in the shared PRINT_EVENT so the exit block can set HasMorePages, even
        ' when control arrives there from the error trap.
        PRINT_EVENT = e

        ' From here on, any error jumps to PrintTrap, where the user can retry the failing
        ' statement or cancel the print.
        On Error GoTo PrintTrap
        Calc_Line_Height(PRINT_EVENT)
        Do_Print_Title("Bending Stress For Spans Calculation", LOCAL_TITLE, DEST_SUB)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, DEST_SUB)
        Do_Print_Filename(FILENAME, DEST_SUB)
        Call Do_Print_Calc_Title(0, DEST_SUB, "")

        'Build Pipe Header
        PRINT_HEADER = "  " & Get_Print_Lbl(LBL_OD.Text)
        ' Each PRINT_Y += PRINT_LSPACE in this method leaves one blank line between report
        ' sections.
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Pipe Data...", 0, DEST_SUB, 0)
        Call Do_Print_Pipe(DAT_LST_OD.Text, "  Pipe Size/Type Code", PRINT_HEADER, UNIT_LST_DUS.Text, 0, 0, PRINT_HEADER, DEST_SUB)

        'Print Pipe Wall Thickness
        Call Do_One_Line("  Pipe Wall Thickness", DAT_THICK.Text & " " & UNIT_LST_DUS.Text, DEST_SUB, 0)

        'Print Length Between Supports
        Call Do_One_Line("  Length Between Supports", DAT_L.Text & " " & UNIT_LST_LUS.Text, DEST_SUB, 0)

        'Print Pipe Material Density
        Call Do_One_Line("  Pipe Material Density", DAT_DEN.Text & " " & UNIT_LST_DENUS.Text, DEST_SUB, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Loading Data...", 0, DEST_SUB, 0)

        'Print the Uniform Load
        Call Do_One_Line("  Uniform/Distributed Load", DAT_LOAD.Text & " " & UNIT_LST_WTLUS.Text, DEST_SUB, 0)

        'Print Point Load
        Call Do_One_Line("  Point Load", DAT_PTLD.Text & " " & UNITS_PTLD.Text, DEST_SUB, 0)

        'Print Point Load Location
        Call Do_One_Line("  Point Load Location", DAT_LOC.Text & " " & UNITS_LOC.Text, DEST_SUB, 0)

        'Print Pipe Content Code
        Call Do_One_Line("  Pipe Contents", LST_CONTENT.Text, DEST_SUB, 0)

        ' The UNIT_LST_WTLUS handler sets these labels to "Reaction, " & unit. Skipping past the
        ' comma and its space leaves only the unit. For example, in "Reaction, Lbf" the comma is
        ' at position 9, so Mid from 11 gives "Lbf", and "Moment, Ft-Lbf" gives "Ft-Lbf".
        i = InStr(1, UNITS_REACT.Text, ",")
        UNITS_REACT_INDEX = Mid(UNITS_REACT.Text, i + 2)
        i = InStr(1, UNITS_MOM.Text, ",")
        UNITS_MOM_INDEX = Mid(UNITS_MOM.Text, i + 2)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("End Conditions...", 0, DEST_SUB, 0)
        Call Do_Print_Notes("  End A...", 0, DEST_SUB, 0)
        Call Do_One_Line("    Support Style", DAT_LST_ENDA.Text, DEST_SUB, 0)
        Call Do_One_Line("    Reaction", DAT_RA.Text & " " & UNITS_REACT_INDEX, DEST_SUB, 0)
        Call Do_One_Line("    Moment", DAT_MA.Text & " " & UNITS_MOM_INDEX, DEST_SUB, 0)
        Call Do_Print_Notes("  End B...", 0, DEST_SUB, 0)
        Call Do_One_Line("    Support Style", DAT_LST_ENDB.Text, DEST_SUB, 0)
        Call Do_One_Line("    Reaction", DAT_RB.Text & " " & UNITS_REACT_INDEX, DEST_SUB, 0)
        Call Do_One_Line("    Moment", DAT_MB.Text & " " & UNITS_MOM_INDEX, DEST_SUB, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Pipe Stress...", 0, DEST_SUB, 0)

        'Print Modulus of Elasticity
        Call Do_One_Line("  Modulus Of Elasticity", DAT_MOD.Text & " " & UNIT_LST_MUS.Text, DEST_SUB, 0)

        'Print Specified Minumum Yield Strength
        Call Do_One_Line("  Specified Minumum Yield Strength", DAT_SMYS.Text & " " & UNIT_LST_SUS.Text, DEST_SUB, 0)

        'Print Bending Stress 
        Call Do_One_Line("  Bending Stress", DAT_BSTRESS.Text & " " & UNITS_BSTRESS.Text, DEST_SUB, 0)

        'Print Percent SMYS
        Call Do_One_Line("  Percent SMYS", DAT_PSMYS.Text, DEST_SUB, 0)


        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", 0, DEST_SUB, 0)

        'Print Maximum Deflection 
        Call Do_One_Line("  Maximum Deflection", DAT_MAXDEF.Text & " " & UNIT_LST_MAXUS.Text, DEST_SUB, 0)

        'Print Maximum Moment
        Call Do_One_Line("  Maximum Moment", DAT_MAXMOM.Text, DEST_SUB, 0)

        'Print Maximum Shear Stress
        Call Do_One_Line("  Maximum Shear Stress", DAT_MAXS.Text, DEST_SUB, 0)

        'Print Pipe Weight (Total - Unit)
        Call Do_One_Line("  Pipe Weight (Total - Unit)", DAT_PIPEWT.Text, DEST_SUB, 0)

        'Print Contents Weight (Total - Unit)
        Call Do_One_Line("  Contents Weight (Total - Unit)", DAT_CONTWT.Text, DEST_SUB, 0)

        ' The status, comments, references and notes below all print under the notes title.
        Call Do_Print_Notes_Title(DEST_SUB)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' When CALC_DONE is 0, only the not-completed line replaces the status and comments block.
        ' References and calculation notes still print either way.
        If CALC_DONE = 0 Then
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, DEST_SUB, 0)
        Else
            LOCAL_STATUS = ""
            ' These codes match the first item number read in Get_GC60 (2 length, 3 uniform load,
            ' 4 point load, 10 bending stress). Any other value leaves LOCAL_STATUS empty, and the
            ' empty string is still passed to Do_Print_Notes.
            Select Case CALC_ITEM
                Case 2
                    LOCAL_STATUS = "The Length between supports was calculated."
                Case 3
                    LOCAL_STATUS = "The Uniform Load value was calculated."
                Case 4
                    LOCAL_STATUS = "The Point Load value was calculated."
                Case 10
                    LOCAL_STATUS = "The Bending Stress value was calculated."
            End Select
            Call Do_Print_Notes(LOCAL_STATUS, 0, DEST_SUB, 0)
            LOCAL_STATUS = ""
            ' The second calculated item is reported for 9 (SMYS), 10 (bending stress) and 11
            ' (Percent SMYS).
            Select Case CALC_ITEM_2
                Case 9
                    LOCAL_STATUS = "The Specified Minimum Yield Strength value was calculated."
                Case 10
                    LOCAL_STATUS = "The Bending Stress value was calculated."
                Case 11
                    LOCAL_STATUS = "The Percent SMYS value was calculated."
            End Select
            Call Do_Print_Notes(LOCAL_STATUS, 0, DEST_SUB, 0)

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Comments:", 0, DEST_SUB, 0)
            Call Do_Print_Notes("These calculations are only valid for circular pipe.", 0.1, DEST_SUB, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, DEST_SUB, 0)
        Call Do_Print_Notes("Pipe Weight - The James F Lincoln Arc Welding Foundation, Design Of Welded Structures, Blodgett, 1966.", 0.1, DEST_SUB, 0)
        Call Do_Print_Notes("Material Volume - American Institute of Steel Construction, Manual of Steel Construction, 8th Ed, 1981.", 0.1, DEST_SUB, 0)
        Call Do_Print_Notes("Calculation Method - Derived From: American Institute of Steel Construction, Manual of Steel Construction, 8th Ed, 1981.; The James F Lincoln Arc Welding Foundation, Design Of Welded Structures, Blodgett, 1966.", 0.1, DEST_SUB, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Calculation Notes:", 0, DEST_SUB, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, DEST_SUB, 0)

        Call Do_Print_Prgm(-DEST_SUB)
        ' DoEvents lets pending window messages run, so a cancel that sets APP_CANCEL to -1 is
        ' seen before the result code is chosen.
        System.Windows.Forms.Application.DoEvents()
        If APP_CANCEL = -1 Then j = -2
' Both the normal path and a cancelled error reach this point. The page is closed, the wait state
' is cleared and the result message is shown.
PrintExit:
        PRINT_EVENT.HasMorePages = False
        Call SetPrint.Close()
        On Error GoTo 0
        Call Set_App_Wait(0)
        Do_Print_Msg(j)
        Exit Sub
PrintTrap:
        ' With Retry, Resume re-runs the statement that raised the error, and this repeats until
        ' it succeeds or the user picks Cancel.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            j = -3
            Resume PrintExit
        End If
        Resume
    End Sub
    ''' <summary>
    ''' Clears the input boxes, the pipe code and the shared title, project, preparer, reviewer and
    ''' notes text, then clears the results and the file name. Unit lists, end styles and contents
    ''' are left as they are. CALC_OK is zeroed so CK_Calc will not recalculate.
    ''' </summary>
    Public Sub Clear_All()

        'CS - Clear DAT

        CALC_OK = 0
        DAT_THICK.Text = ""
        DAT_L.Text = ""
        DAT_LOAD.Text = ""
        DAT_PTLD.Text = ""
        DAT_LOC.Text = ""
        DAT_MOD.Text = ""
        DAT_SMYS.Text = ""
        DAT_BSTRESS.Text = ""
        DAT_PSMYS.Text = ""
        DAT_DEN.Text = ""
        DAT_LST_OD.Text = ""
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Clear_Form()
        FILENAME = ""
        Me.Text = "Bending Stress For Spans..."
    End Sub
    'Monitor calc if needed..
    Sub CK_Calc()
        ' Re-runs the calculation by calling the Calculate button's click handler when CALC_OK is
        ' nonzero; otherwise only the results are cleared.
        If CALC_OK Then CMD_CALC_Click(CMD_CALC, New System.EventArgs()) Else Clear_Form()
    End Sub

    ''' <summary>
    ''' Any change in these lists makes shown results stale, so they are cleared.
    ''' </summary>
    Private Sub Form_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_MAXUS.SelectedIndexChanged, UNIT_LST_MUS.SelectedIndexChanged, UNIT_LST_DENUS.SelectedIndexChanged, LST_CONTENT.SelectedIndexChanged
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' The thickness unit label follows the pipe size unit. Set_Wall_T runs before the results are
    ''' cleared.
    ''' </summary>
    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        UNITS_THICK.Text = UNIT_LST_DUS.Text
        Call Set_Wall_T()
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' The point load location is measured in the same unit as the span length.
    ''' </summary>
    Private Sub UNIT_LST_LUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged
        UNITS_LOC.Text = UNIT_LST_LUS.Text
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' Bending stress is shown in the same unit as the SMYS so the two can be compared directly.
    ''' </summary>
    Private Sub UNIT_LST_SUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_SUS.SelectedIndexChanged
        UNITS_BSTRESS.Text = UNIT_LST_SUS.Text
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' The uniform load unit decides the point load, reaction and moment units. The comparison is
    ''' on upper case, so "lbf/ft" matches "LBF/FT". An unlisted unit leaves all three empty, so the
    ''' labels read "Reaction, " and "Moment, " with nothing after.
    ''' </summary>
    Private Sub UNIT_LST_WTLUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_WTLUS.SelectedIndexChanged
        'Change units LABELS
        Dim UNITS_PTLD_STR As String
        Dim UNITS_REACT_STR As String
        Dim UNITS_MOM_STR As String
        UNITS_PTLD_STR = ""
        UNITS_REACT_STR = ""
        UNITS_MOM_STR = ""

        Select Case UCase(UNIT_LST_WTLUS.Text)
            Case "LBF/FT"
                UNITS_PTLD_STR = "Lbf"
                UNITS_REACT_STR = "Lbf"
                UNITS_MOM_STR = "Ft-Lbf"
            Case "KIP/FT"
                UNITS_PTLD_STR = "Kip"
                UNITS_REACT_STR = "Kip"
                UNITS_MOM_STR = "Ft-Kip"
            Case "KIP/IN"
                UNITS_PTLD_STR = "Kip" 'Kips
                UNITS_REACT_STR = "Kip"
                UNITS_MOM_STR = "In-Kip"
            Case "KNEWTON/M", "KN/M"
                UNITS_PTLD_STR = "kNewtons"
                UNITS_REACT_STR = "kN"
                UNITS_MOM_STR = "kN-m"
            Case "NEWTON/M"
                UNITS_PTLD_STR = "Newtons"
                UNITS_REACT_STR = "N"
                UNITS_MOM_STR = "N-m"
            Case "N/M"
                UNITS_PTLD_STR = "N"
                UNITS_REACT_STR = "N"
                UNITS_MOM_STR = "N-m"
            Case "KGF/M"
                UNITS_PTLD_STR = "Kgf"
                UNITS_REACT_STR = "Kgf"
                UNITS_MOM_STR = "Kgf-m"
        End Select
        UNITS_PTLD.Text = UNITS_PTLD_STR
        UNITS_REACT.Text = "Reaction, " & UNITS_REACT_STR
        UNITS_MOM.Text = "Moment, " & UNITS_MOM_STR
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' Reads a saved calculation in a fixed field order: a discarded header string, ten numbers,
    ''' the pipe code, both end styles, seven unit lists, the contents, two calculated-item codes,
    ''' four text lines and the notes. Under On Error Resume Next a failed Input leaves TMP or
    ''' DUMMY_STR holding the previous value, which is then written to the next box.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim ITEM_NO As Short
        Dim TMP As Single
        Dim i As Short
        Dim DUMMY_STR As String
        DUMMY_STR = ""

        On Error Resume Next
        ' CALC_OK is cleared before any field is filled.
        CALC_OK = 0

        ' FreeFile returns a file number not yet in use, so other open files are not disturbed.
        i = FreeFile()
        FileOpen(i, DATAFILE, OpenMode.Input)
        Input(i, DUMMY_STR)
        Input(i, TMP)
        ' The format keeps at least one integer digit and up to ten decimals without trailing
        ' zeros. For example, 0.375 shows as "0.375" and 12 shows as "12".
        DAT_THICK.Text = Format(TMP, "0.##########")
        Input(i, TMP)
        DAT_L.Text = Format(TMP, "0.##########")
        Input(i, TMP)
        DAT_LOAD.Text = Format(TMP, "0.##########")
        Input(i, TMP)
        DAT_PTLD.Text = Format(TMP, "0.##########")
        Input(i, TMP)
        DAT_LOC.Text = Format(TMP, "0.##########")
        Input(i, TMP)
        DAT_MOD.Text = Format(TMP, "0.##########")
        Input(i, TMP)
        DAT_SMYS.Text = Format(TMP, "0.##########")
        Input(i, TMP)
        DAT_BSTRESS.Text = Format(TMP, "0.##########")
        Input(i, TMP)
        DAT_PSMYS.Text = Format(TMP, "0.##########")
        Input(i, TMP)
        DAT_DEN.Text = Format(TMP, "0.##########")
        Input(i, DUMMY_STR)
        ' The pipe code is written straight to the text rather than through Set_List. It is
        ' applied with the units once the file is closed.
        DAT_LST_OD.Text = DUMMY_STR
        Input(i, DUMMY_STR)
        Call Set_List(DAT_LST_ENDA, DUMMY_STR)
        Input(i, DUMMY_STR)
        Call Set_List(DAT_LST_ENDB, DUMMY_STR)
        Input(i, DUMMY_STR)
        Call Set_List(UNIT_LST_DUS, DUMMY_STR)
        Input(i, DUMMY_STR)
        Call Set_List(UNIT_LST_LUS, DUMMY_STR)
        Input(i, DUMMY_STR)
        Call Set_List(UNIT_LST_WTLUS, DUMMY_STR)
        Input(i, DUMMY_STR)
        Call Set_List(UNIT_LST_MUS, DUMMY_STR)
        Input(i, DUMMY_STR)
        Call Set_List(UNIT_LST_SUS, DUMMY_STR)
        Input(i, DUMMY_STR)
        Call Set_List(UNIT_LST_DENUS, DUMMY_STR)
        Input(i, DUMMY_STR)
        Call Set_List(UNIT_LST_MAXUS, DUMMY_STR)
        Input(i, DUMMY_STR)
        Call Set_List(LST_CONTENT, DUMMY_STR)
        ' Both codes are zeroed so that a stored number matching no case leaves them at 0.
        CALC_ITEM = 0
        CALC_ITEM_2 = 0
        Input(i, ITEM_NO)
        Select Case ITEM_NO
            Case 2
                Call Calc_Click(CALC_LBL_L, DAT_L)
            Case 3
                Call Calc_Click(CALC_LBL_LOAD, DAT_LOAD)
            Case 4
                Call Calc_Click(CALC_LBL_PTLD, DAT_PTLD)
            Case 10
                Call Calc_Click(CALC_LBL_BSTRESS, DAT_BSTRESS)
        End Select
        Input(i, ITEM_NO)
        Select Case ITEM_NO
            ' Select Case takes the first match, so a stored code equal to the current CALC_ITEM_2
            ' does nothing. For example, a stored 0 after the reset above falls into this empty
            ' case.
            Case CALC_ITEM_2
            Case 9
                Call Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 10
                ' Bending stress as the second item is marked by hand rather than through
                ' Calc_Click: the code is set, the label colour and underline are changed, the
                ' tooltip is set and the box is switched by Set_Calc.
                CALC_ITEM_2 = 10
                CALC_LBL_BSTRESS.ForeColor = Set_VB_Color(&H80000012)
                Call Set_Font_Underline(CALC_LBL_BSTRESS, 0)
                Call Set_Calc_Tip_(CALC_LBL_BSTRESS, 1, TT)
                Call Set_Calc(DAT_BSTRESS, 1, 0, TT)
            Case 11
                Call Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS)
        End Select
        ' LineInput reads whole lines, so titles and names that contain commas stay intact, unlike
        ' Input, which stops at commas.
        LOCAL_TITLE = LineInput(i)
        LOCAL_PROJECT = LineInput(i)
        LOCAL_PREPARED = LineInput(i)
        LOCAL_REVIEWED = LineInput(i)
        ' The notes are read by CalcNotes.Notes_IO from the same file number, continuing where the
        ' title lines ended.
        LOCAL_NOTES = CalcNotes.Notes_IO(i)

        FileClose(i)
        ' Error trapping is turned off before the follow-up calls, so errors in Set_Dat_Lst_OD are
        ' no longer skipped.
        On Error GoTo 0
        ' Runs only after both the pipe code and the diameter unit are loaded, because it needs
        ' both, then clears any results.
        Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
        Call Clear_Form()
    End Sub
    Private Sub CMD_SEL_PIPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_PIPE.Click
        ' Seeds the dialog with the current pipe code. The choice it returns is applied only when
        ' APP_CANCEL is 0 after the dialog closes.
        PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
        Call SelectPipe.ShowDialog()
        If APP_CANCEL = 0 Then Call Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)
    End Sub
    Private Sub CalcBendStress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        DAT_LST_OD.Focus()
    End Sub
    Private Sub DAT_TextChanged(sender As Object, e As EventArgs) Handles DAT_LOC.TextChanged, DAT_PTLD.TextChanged, DAT_LOAD.TextChanged, DAT_SMYS.TextChanged, DAT_MOD.TextChanged, DAT_PSMYS.TextChanged, DAT_BSTRESS.TextChanged, DAT_DEN.TextChanged, DAT_THICK.TextChanged, DAT_L.TextChanged
        ' The sender is late bound, so ReadOnly is looked up at run time. Text changes in
        ' read-only boxes do not clear the results.
        If Not sender.ReadOnly Then Clear_Form()
    End Sub
    Private Sub DAT_LST_OD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
        Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' Returns 1 when a reader ran, 0 for "CANCEL" and -1 for an unknown version tag. The GC40 and
    ''' GC50 tags go to their own readers, and VER_NO goes to Get_GC60 with 60.
    ''' </summary>
    Function File_Router(filename As String, ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case "GC40_BND"
                Call Get_GC40(filename)
            Case "GC50_BND"
                Call Get_GC50(filename)
            Case VER_NO
                Call Get_GC60(filename, 60)
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function
        End Select
        File_Router = 1
    End Function
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub
    ''' <summary>
    ''' Creates a fresh instance of this form and hands it, with this one, to Open_Duplicate_Form.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim new_form As New CalcBendStress
        Call Open_Duplicate_Form(Me, new_form)
    End Sub
#End Region 'Code added to form file
End Class
