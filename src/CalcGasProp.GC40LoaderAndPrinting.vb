Partial Friend Class CalcGasProp
    Inherits System.Windows.Forms.Form

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Fills the form from a sequential text file whose fields must come in one fixed order: title,
    ''' units, four ignore fields, 24 mole percents, three number and text pairs, four property
    ''' values, a title line and then notes read by CalcNotes.Notes_IO; it ends by calling
    ''' Clear_Over.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String)

        Dim tval As Single
        Dim ch As String

        Dim fnum As Short
        Dim ct As Short

        Dim CT2 As Short
        ch = ""

        ' From here until On Error GoTo 0, a failing open or read stops the load; the file is
        ' closed, the failure is reported and Clear_Over is not reached.
        On Error GoTo Load_Error

        CALC_OK = FALSE

        ' FreeFile returns a file number not yet in use, which every later Input call and
        ' FileClose must share.
        fnum = FreeFile()
        FileOpen(fnum, DATAFILE, OpenMode.Input)

        ' The title, units and four ignore fields are read only to move past them; ch is
        ' overwritten each time. The loop bounds 100 to 103 just give four reads.
        Input(fnum, ch) 'read title
        Input(fnum, ch) 'read units
        For ct = 100 To 103 'read ignores
            Input(fnum, ch)
        Next


        ' The 24 composition values come in a fixed file order that differs from the screen order,
        ' and the Select maps each position to its box; for example, position 11 goes to methane
        ' and position 23 goes to water.
        For ct = 0 To 23

            Input(fnum, tval)


            ' A zero is shown as a blank box, so components absent from the mixture stay empty.
            ' Other values keep up to ten decimals with no trailing zeros; for example, 1.25 shows
            ' as "1.25" and 85 shows as "85".
            If tval <> 0 Then
                ch = Format(tval, "0.##########")
            Else
                ch = ""
            End If

            Select Case ct
                Case 0
                    DAT_AIR.Text = ch
                Case 1
                    DAT_IBUTANE.Text = ch
                Case 2
                    DAT_NBUTANE.Text = ch
                Case 3
                    DAT_CMONOXIDE.Text = ch
                Case 4
                    DAT_CDIOXIDE.Text = ch
                Case 5
                    DAT_ETHANE.Text = ch
                Case 6
                    DAT_ETHYLENE.Text = ch
                Case 7
                    DAT_HELIUM.Text = ch
                Case 8
                    DAT_HEPTANE.Text = ch
                Case 9
                    DAT_HEXANE.Text = ch
                Case 10
                    DAT_HYDROGEN.Text = ch
                Case 11
                    DAT_METHANE.Text = ch
                Case 12
                    DAT_NITROGEN.Text = ch
                Case 13
                    DAT_OXYGEN.Text = ch
                Case 14
                    DAT_IPENTANE.Text = ch
                Case 15
                    DAT_NPENTANE.Text = ch
                Case 16
                    DAT_PROPANE.Text = ch
                Case 17
                    DAT_OTHER.Text = ch
                Case 18
                    DAT_OCTANE.Text = ch
                Case 19
                    DAT_NONANE.Text = ch
                Case 20
                    DAT_DECANE.Text = ch
                Case 21
                    DAT_ARGON.Text = ch
                Case 22
                    DAT_HSULFIDE.Text = ch
                Case 23
                    DAT_WATER.Text = ch
            End Select

        Next

        ' Each pair starts with a number that is read into CT2 and then never used. Pairs 0 and 1
        ' hold heating value and viscosity unit names, passed through Convert_Legacy_Units before
        ' they are selected.
        For ct = 0 To 2

            Input(fnum, CT2)
            Input(fnum, ch)

            Select Case ct
                Case 0
                    ch = Convert_Legacy_Units(ch)
                    Call Set_List(UNIT_LST_HVUS, ch)
                Case 1
                    ch = Convert_Legacy_Units(ch)
                    Call Set_List(UNIT_LST_VISUS, ch)
                Case 2
                    ' Matching ignores case, and only these two legacy names are recognized; any
                    ' other method text leaves LST_METHOD on its current selection.
                    Select Case UCase(ch)
                        Case "GPA 2172"
                            Call Set_List(LST_METHOD, "Gas Processors Association 2172 1986")
                        Case "GPSA"
                            Call Set_List(LST_METHOD, "Gas Processors Suppliers Association 1998")
                    End Select

            End Select

        Next



        ' The order is heating value, viscosity, specific gravity, then specific heat ratio.
        ' Unlike the composition values, a zero here is shown as "0" and not as a blank.
        Input(fnum, tval)
        DAT_HV.Text = Format(tval, "0.##########")
        Input(fnum, tval)
        DAT_VIS.Text = Format(tval, "0.##########")
        Input(fnum, tval)
        DAT_SG.Text = Format(tval, "0.##########")
        Input(fnum, tval)
        DAT_CPCV.Text = Format(tval, "0.##########")

        ' LineInput takes the rest of a whole line, so the title may contain commas that Input
        ' would split.
        LOCAL_TITLE = LineInput(fnum)
        ' Notes_IO reads from the same open file number, so this call has to come before
        ' FileClose.
        LOCAL_NOTES = CalcNotes.Notes_IO(fnum)

        FileClose(fnum)

        ' Error trapping is switched back on here, so an error in Clear_Over is raised normally
        ' and not skipped.
        On Error GoTo 0

        Call Clear_Over()
        Exit Sub

Load_Error:
        Resume Load_Fail
Load_Fail:
        On Error Resume Next
        FileClose(fnum)
        On Error GoTo 0
        MsgBox("Unable to read data file - " & DATAFILE, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "File Error...")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Puts the form back to an empty state: all 24 composition boxes, the five option check boxes,
    ''' the report header fields, the file path and the window caption.
    ''' </summary>
    Public Sub Clear_All()

        CALC_OK = FALSE

        DAT_METHANE.Text = ""
        DAT_ETHYLENE.Text = ""
        DAT_ETHANE.Text = ""
        DAT_PROPANE.Text = ""
        DAT_IBUTANE.Text = ""
        DAT_NBUTANE.Text = ""
        DAT_IPENTANE.Text = ""
        DAT_NPENTANE.Text = ""
        DAT_HEXANE.Text = ""
        DAT_HEPTANE.Text = ""
        DAT_OCTANE.Text = ""
        DAT_NONANE.Text = ""
        DAT_DECANE.Text = ""
        DAT_AIR.Text = ""
        DAT_WATER.Text = ""
        DAT_ARGON.Text = ""
        DAT_CMONOXIDE.Text = ""
        DAT_CDIOXIDE.Text = ""
        DAT_HSULFIDE.Text = ""
        DAT_HELIUM.Text = ""
        DAT_HYDROGEN.Text = ""
        DAT_NITROGEN.Text = ""
        DAT_OXYGEN.Text = ""
        DAT_OTHER.Text = ""

        ' With all five unchecked, a later report adds no "Manually Entered Value" or "Real Gas
        ' Value" tags and skips the compressibility block.
        CK_HV.CheckState = System.Windows.Forms.CheckState.Unchecked
        CK_VIS.CheckState = System.Windows.Forms.CheckState.Unchecked
        CK_SG.CheckState = System.Windows.Forms.CheckState.Unchecked
        CK_CPCV.CheckState = System.Windows.Forms.CheckState.Unchecked
        CK_REAL.CheckState = System.Windows.Forms.CheckState.Unchecked

        ' Clear_Form runs before the header strings are blanked; the check boxes and composition
        ' boxes are already reset by then.
        Call Clear_Form()

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        FILENAME = ""

        Text = "Physical Properties..."


    End Sub
    ''' <summary>
    ''' Page handler that draws the whole report in one pass and always sets HasMorePages to FALSE,
    ''' so the report is one page. It shares layout state with the print helpers through
    ''' PRINT_EVENT, PRINT_Y and PRINT_LSPACE.
    ''' </summary>
    Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim PFILE As String
        Dim CMP_PRINT As Short
        Dim PAGE_NO As Short
        Dim CMP_CS As FNCT_PROP.BASE_PROP_OK


        ' Reset at the start so a cancel from an earlier print job does not mark this one as
        ' cancelled.
        APP_CANCEL = FALSE

        SKIP_DATE = FALSE

        ' Kept in the shared PRINT_EVENT so the ENDPRINT block can end the document through it.
        PRINT_EVENT = e

        On Error GoTo Print_Error

        Call Calc_Line_Height(PRINT_EVENT)

        ' Status later passed to Do_Print_Msg: TRUE after a normal print, -2 if APP_CANCEL is set
        ' after drawing, and -3 if the user cancels at the error prompt.
        CMP_PRINT = TRUE
        PAGE_NO = 1

        Call Do_Print_Title("Physical Properties Calculation", LOCAL_TITLE, PAGE_NO)

        Call Do_Print_Project(TRUE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)
        Call Do_Print_Filename(FILENAME, PAGE_NO)

        Call Do_Print_Calc_Title(FALSE, PAGE_NO, "")

        ' Each added PRINT_LSPACE moves the drawing position down one line, leaving a blank gap
        ' between sections.
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Gas Composition (Mole Percent)...", 0.0, PAGE_NO)


        ' Two columns: hydrocarbons on the left and other gases on the right, twelve rows, with
        ' the total beside nonane and decane alone on the last row. Row names come from the label
        ' captions, so changing a label changes the report.
        Call Do_Two_Line("  " & LBL_METHANE.Text, DAT_METHANE.Text, LBL_AIR.Text, DAT_AIR.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_ETHYLENE.Text, DAT_ETHYLENE.Text, LBL_WATER.Text, DAT_WATER.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_ETHANE.Text, DAT_ETHANE.Text, LBL_ARGON.Text, DAT_ARGON.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_PROPANE.Text, DAT_PROPANE.Text, LBL_CMONOXIDE.Text, DAT_CMONOXIDE.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_IBUTANE.Text, DAT_IBUTANE.Text, LBL_CDIOXIDE.Text, DAT_CDIOXIDE.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_NBUTANE.Text, DAT_NBUTANE.Text, LBL_HSULFIDE.Text, DAT_HSULFIDE.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_IPENTANE.Text, DAT_IPENTANE.Text, LBL_HELIUM.Text, DAT_HELIUM.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_NPENTANE.Text, DAT_NPENTANE.Text, LBL_HYDROGEN.Text, DAT_HYDROGEN.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_HEXANE.Text, DAT_HEXANE.Text, LBL_NITROGEN.Text, DAT_NITROGEN.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_HEPTANE.Text, DAT_HEPTANE.Text, LBL_OXYGEN.Text, DAT_OXYGEN.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_OCTANE.Text, DAT_OCTANE.Text, LBL_OTHER.Text, DAT_OTHER.Text, PAGE_NO)
        Call Do_Two_Line("  " & LBL_NONANE.Text, DAT_NONANE.Text, LBL_TOTAL.Text, DAT_TOTAL.Text, PAGE_NO)
        Call Do_One_Line("  " & LBL_DECANE.Text, DAT_DECANE.Text, PAGE_NO, FALSE)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Calculated Property Values...", 0.0, PAGE_NO)


        Call Do_One_Line("  Heating Value Calculation Method", LST_METHOD.Text, PAGE_NO, FALSE)

        PRINT_Y = PRINT_Y + PRINT_LSPACE


        ' PFILE is reused as a scratch string for each property line. For example, with CK_HV and
        ' CK_REAL both checked, the line reads value, units, "[Manually Entered Value]" and then
        ' "[Real Gas Value]".
        PFILE = DAT_HV.Text & " " & UNIT_LST_HVUS.Text
        ' Any state other than Unchecked, Indeterminate included, counts as checked.
        If CK_HV.CheckState <> System.Windows.Forms.CheckState.Unchecked Then PFILE = PFILE & "   [" & "Manually Entered Value" & "]"
        If CK_REAL.CheckState <> System.Windows.Forms.CheckState.Unchecked Then PFILE = PFILE & "   [" & "Real Gas Value" & "]"
        Call Do_One_Line("  Heating Value", PFILE, PAGE_NO, FALSE)

        PFILE = DAT_VIS.Text & " " & UNIT_LST_VISUS.Text
        If CK_VIS.CheckState <> System.Windows.Forms.CheckState.Unchecked Then PFILE = PFILE & "   [" & "Manually Entered Value" & "]"
        Call Do_One_Line("  Viscosity (Absolute or Dynamic)", PFILE, PAGE_NO, FALSE)

        PFILE = DAT_SG.Text
        If CK_SG.CheckState <> System.Windows.Forms.CheckState.Unchecked Then PFILE = PFILE & "   [" & "Manually Entered Value" & "]"
        If CK_REAL.CheckState <> System.Windows.Forms.CheckState.Unchecked Then PFILE = PFILE & "   [" & "Real Gas Value" & "]"
        Call Do_One_Line("  Specific Gravity", PFILE, PAGE_NO, FALSE)

        PFILE = DAT_CPCV.Text
        If CK_CPCV.CheckState <> System.Windows.Forms.CheckState.Unchecked Then PFILE = PFILE & "   [" & "Manually Entered Value" & "]"
        Call Do_One_Line("  Specific Heat Ratio", PFILE, PAGE_NO, FALSE)

        ' The compressibility block prints only for a real-gas result whose specific gravity was
        ' not typed in by hand. The gas factor's method comes from GP.Z_METHOD, while the air
        ' factor is always labelled with method 1.
        If (CK_SG.CheckState = System.Windows.Forms.CheckState.Unchecked) And (CK_REAL.CheckState <> System.Windows.Forms.CheckState.Unchecked) Then

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Call Do_One_Line("  Compressibility Factor Of Gas At Base Conditions", Format(ZB, "0.000000"), PAGE_NO, FALSE)
            Call Do_One_Line("  Base Compressibility Factor Method", Get_Z_Method(GP.Z_METHOD), PAGE_NO, FALSE)

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Call Do_One_Line("  Compressibility Factor Of Air At Base Conditions", Format(ZBAIR, "0.000000"), PAGE_NO, FALSE)

            Call Do_One_Line("  Base Air Compressibility Factor Method", Get_Z_Method(1), PAGE_NO, FALSE)

        End If

        ' These flags pick which base properties Print_Base_Props writes; only base pressure and
        ' base temperature are TRUE_ (1) here.
        CMP_CS.PB = TRUE_
        CMP_CS.TB = TRUE_
        CMP_CS.V = FALSE
        CMP_CS.SG = FALSE
        CMP_CS.CPCV = FALSE
        CMP_CS.HV = FALSE
        CMP_CS.PRP = FALSE
        CMP_CS.PATM = FALSE
        CMP_CS.PATM_METHOD = FALSE
        CMP_CS.ZF = FALSE
        CMP_CS.Z_METHOD = FALSE

        Call Print_Base_Props(GP, CMP_CS, PATM, 0.0, PAGE_NO, TRUE)

        Call Do_Print_Notes_Title(PAGE_NO)

        If CALC_DONE = 0 Then

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Call Do_Print_Notes("*** Calculation Not Completed ***", 0.0, PAGE_NO)
        Else

            If IGNORED <> 0 Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0.0, PAGE_NO)

            End If

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Call Do_Print_Notes("Comments:", 0.0, PAGE_NO)
            Call Do_Print_Notes("All properties except Viscosity are calculated at the specified Base Pressure and Temperature.", 0.1, PAGE_NO)
            Call Do_Print_Notes("The Viscosity value is calculated at Atmospheric Pressure and 60 F.", 0.1, PAGE_NO)
            Call Do_Print_Notes("The Viscosity values for Decane, Octane, and Nonane are not included in the calculations.", 0.1, PAGE_NO)

        End If
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("References:", 0.0, PAGE_NO)


        ' The heating value reference depends on the item data of the selected method: items 2, 3
        ' and 4 share the 2172-09 citation, and item 5 takes its text from Get_Z_Eq_Ref(1).
        Select Case Get_List_Itemdata(LST_METHOD)
            Case 0
                PFILE = "Gas Processors Suppliers Association, Engineering Data Book, 1998."

            Case 1
                PFILE = "Gas Processors Association, GPA Standard 2172-86."

            Case 2, 3, 4
                PFILE = "Gas Processors Association, GPA Standard 2172-09."

            Case 5
                PFILE = Get_Z_Eq_Ref(1)

            Case 6
                PFILE = "International Standard ISO 6976, 3rd Ed, 2016."

        End Select

        Call Do_Print_Notes("Heating Value - " & PFILE, 0.1, PAGE_NO)

        Call Do_Print_Notes("Viscosity - American Gas Association, GEOP Series, Book D-1, 1990.", 0.1, PAGE_NO)
        Call Do_Print_Notes("Specific Gravity - Industrial Press, Gas Engineers Handbook, 1965.", 0.1, PAGE_NO)
        Call Do_Print_Notes("Specific Heat Ratio - Gas Processors Association, GPA Standard 2145-09, 2009.", 0.1, PAGE_NO)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Calculation Notes:", 0.0, PAGE_NO)

        Call Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO)

        Call Do_Print_Prgm(-PAGE_NO)

        ' Pending window messages are handled before APP_CANCEL is tested, so a cancel made during
        ' drawing can still be seen.
        Application.DoEvents()

        If APP_CANCEL = TRUE Then
            CMP_PRINT = -2
        Else

        End If


' Normal completion falls into this block, and a cancel at the error prompt jumps to it.
ENDPRINT:


        ' Doc Complete

        PRINT_EVENT.HasMorePages = FALSE

        ' The CalcNotes and SetPrint forms are closed after every print attempt, whether it
        ' succeeded or was cancelled.
        CalcNotes.Close()
        SetPrint.Close()


        On Error GoTo 0

        ' Set_App_Wait(FALSE) is called before the result message, and Do_Print_Msg receives the
        ' status left in CMP_PRINT.
        Call Set_App_Wait(FALSE)

        Call Do_Print_Msg(CMP_PRINT)

        Exit Sub
' Retry resumes the statement that failed and asks again each time it fails; Cancel records status
' -3 and jumps to ENDPRINT so the page is still ended and the forms closed.
Print_Error:

        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = TRUE
            CMP_PRINT = -3
            Resume ENDPRINT
        End If

        Resume

    End Sub

#Enable Warning BC42105 ' Function doesn't return a value on all code paths

End Class
