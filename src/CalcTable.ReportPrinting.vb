Partial Friend Class CalcTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrintPage handler that draws the whole report in one call. It reads the range inputs from
    ''' the form, prints the title, notes and ranges, then uses calc_table_idx to pick each table's
    ''' compressibility lines and base-property flags, and finally prints the grid rows.
    ''' Print_Ck_Space finds page breaks inside the row loops. Every path, including a cancelled
    ''' print error, ends at Exit_Routine, which sets HasMorePages to False and reports P_FLG
    ''' through Do_Print_Msg.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        '++ Change to Handle Variable Print Colum Numbers

        Dim Print_Page As Short
        Dim P_FLG As Short
        ' Declared Short, so the row loops can index at most 32767 rows.
        Dim Row_Num As Short
        ' Starts at 0 so the first row does not redraw the column header. Print_Ck_Space sets it
        ' nonzero when a row needs the header again, and the loops reset it to 0 after redrawing.
        Dim Space_Flag As Short = 0

        ' Flag record filled by the table-type Select below, each field set to 0 or 1. It is
        ' handed to Print_Base_Props together with GP, patm and zf.
        Dim TMPBP As BASE_PROP_OK

        Dim TPBUS, ZTYPE As String

        Dim PKPA_MIN, PKPA_MAX, PKPA_INC, PUS_MIN, PUS_MAX, PUS_INC As String
        Dim TK_MIN, TK_MAX, TK_INC, TUS_MIN, TUS_MAX, TUS_INC As String

        Dim PATM_METHOD As String

        '++ Column Variables

        Dim temp_p1 As String
        Dim temp_t1 As String
        Dim temp_m1 As String
        Dim temp_ps1 As String
        Dim temp_v1 As String
        Dim temp_m2 As String

        '++ Macro Section Flag

        APP_CANCEL = 0

        ' Outcome code passed to Do_Print_Msg at the end. It stays 0 on a normal finish, becomes
        ' -2 when APP_CANCEL is True after the rows print, and -3 when the user cancels at the
        ' print-error prompt.
        P_FLG = 0
        Print_Page = 1

        SKIP_DATE = 0

        ' Kept in PRINT_EVENT so the print helpers and Exit_Routine work on this page's event
        ' arguments.
        PRINT_EVENT = e

        '++ Print the basic info for all tables...

        PKPA_MIN = DAT_X_MIN.Text
        PKPA_MAX = DAT_X_MAX.Text
        PKPA_INC = DAT_X_INC.Text

        ' The LBL_ texts are the printed captions and the DAT_ texts the values, so each range
        ' line shows the form's own label beside the entered number.
        PUS_MIN = LBL_X_MIN.Text
        PUS_MAX = LBL_X_MAX.Text
        PUS_INC = LBL_X_INC.Text

        TPBUS = UNIT_LST_XUS.Text

        TK_MIN = DAT_S_MIN.Text
        TK_MAX = DAT_S_MAX.Text
        TK_INC = DAT_S_INC.Text

        TUS_MIN = LBL_S_MIN.Text
        TUS_MAX = LBL_S_MAX.Text
        TUS_INC = LBL_S_INC.Text

        ' Unit text appended to the second range block. It comes from UNIT_LST_SUS when that list
        ' is visible, and otherwise repeats the pressure unit text from UNIT_LST_XUS.
        If UNIT_LST_SUS.Visible = True Then
            PATM_METHOD = UNIT_LST_SUS.Text
        Else
            PATM_METHOD = UNIT_LST_XUS.Text
        End If

        ZTYPE = UNIT_LST_YUS.Text


        ' Set only after the form fields are read, so any failure from here on, in drawing or
        ' formatting, jumps to PRINT_ERR, where the user may retry.
        On Error GoTo PRINT_ERR

        ' Called with the event before any line is drawn and before any of the PRINT_Y steps
        ' below.
        Call Calc_Line_Height(PRINT_EVENT)

        Call Do_Print_Title(Text, "", Print_Page)

        ' Each PRINT_Y + PRINT_LSPACE step leaves one blank line between report blocks.
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes(DAT_NAME.Text, 0, Print_Page, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' Pressure range lines: the caption comes from the label, and the value is the entered
        ' number followed by the unit text in TPBUS.
        Call Do_One_Line(PUS_MIN, PKPA_MIN & " " & TPBUS, Print_Page, 0)
        Call Do_One_Line(PUS_MAX, PKPA_MAX & " " & TPBUS, Print_Page, 0)
        Call Do_One_Line(PUS_INC, PKPA_INC & " " & TPBUS, Print_Page, 0)

        ' The second range block prints only while its labels are shown on the form.
        If LBL_S_MIN.Visible = True Then

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_One_Line(TUS_MIN, TK_MIN & " " & PATM_METHOD, Print_Page, 0)
            Call Do_One_Line(TUS_MAX, TK_MAX & " " & PATM_METHOD, Print_Page, 0)
            Call Do_One_Line(TUS_INC, TK_INC & " " & PATM_METHOD, Print_Page, 0)

        End If

        ' The atmospheric line needs all four tests to pass: patm above zero, a pressure unit that
        ' Pus_Is_Abs returns 0 for, a patm method whose upper-cased name contains ENTERED, and a
        ' table other than 10 or 14, which are handled in their own cases below.
        If (patm > 0) Then

            If Pus_Is_Abs(TPBUS) = 0 Then 'Behchange 15
                If InStr(1, UCase(Get_Patm_Method(GP.PATM_METHOD)), "ENTERED") <> 0 Then
                    If (calc_table_idx <> 10) And (calc_table_idx <> 14) Then
                        PRINT_Y = PRINT_Y + PRINT_LSPACE
                        ' Printed value is patm divided by the Calc_Fact factor for GP.PBUS,
                        ' formatted with DEC(10).FORMAT_STR and followed by the GP.PBUS unit text.
                        Call Do_One_Line("Atmospheric Pressure", Format$((patm / Calc_Fact("PUS", GP.PBUS, 0)), DEC(10).FORMAT_STR) & " " & GP.PBUS, Print_Page, 0)
                    End If
                End If
            End If

        End If

        ' Each case fills TMPBP and prints its compressibility lines. All cases except 14 then
        ' leave the Select and reach the shared Print_Base_Props call. Case 14 calls it itself and
        ' jumps past it, and unlisted table numbers jump straight to Print_Values with no
        ' base-property block.
        Select Case calc_table_idx

            Case 10
                '++ This is a Ideal Gas Equation Compatiblity Factor Table

                TMPBP.PB = 1
                TMPBP.TB = 1
                TMPBP.V = 1
                TMPBP.SG = 1
                TMPBP.CPCV = 0
                TMPBP.HV = 0
                TMPBP.PRP = 1
                TMPBP.PATM = 0
                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                ' With an absolute pressure unit no atmospheric lines print. Otherwise p1 and p2
                ' are each divided by the Calc_Fact factor for TPBUS and labelled as absolute
                ' inlet and outlet values.
                If (Pus_Is_Abs(TPBUS) <> 0) Then

                    TMPBP.PATM_METHOD = 0

                Else

                    PRINT_Y = PRINT_Y + PRINT_LSPACE

                    Call Do_One_Line("Inlet Atmospheric Pressure", Format$((p1 / Calc_Fact("PUS", TPBUS, 0)), DEC(10).FORMAT_STR) & " " & TPBUS & " (Abs)", Print_Page, 0)
                    Call Do_One_Line("Outlet Atmospheric Pressure", Format$((p2 / Calc_Fact("PUS", TPBUS, 0)), DEC(10).FORMAT_STR) & " " & TPBUS & " (Abs)", Print_Page, 0)
                    TMPBP.PATM_METHOD = 1

                End If

                PRINT_Y = PRINT_Y + PRINT_LSPACE

                ' Table 10 always reports the method as Ignored and prints the single zf value.
                Call Do_One_Line("Compressibility Factor Method", "Ignored", Print_Page, 0)
                Call Do_One_Line("Compressibility Factor", Format$(zf, DEC(18).FORMAT_STR), Print_Page, 0)

            Case 7
                '++ This is a Real Gas - Real Gas + Compatiblity Factor Table

                TMPBP.PB = 1
                TMPBP.TB = 1
                TMPBP.V = 1
                TMPBP.SG = 1
                TMPBP.CPCV = 1
                TMPBP.HV = 0
                TMPBP.PRP = 1
                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                ' Same rule as in the other cases: PATM and PATM_METHOD become 1 only when
                ' Pus_Is_Abs returns 0 for TPBUS.
                If (Pus_Is_Abs(TPBUS) <> 0) Then

                    TMPBP.PATM = 0
                    TMPBP.PATM_METHOD = 0

                Else

                    TMPBP.PATM = 1
                    TMPBP.PATM_METHOD = 1

                End If

                PRINT_Y = PRINT_Y + PRINT_LSPACE

                Call Do_One_Line("Compressibility Factor Method (Base/Flowing)", Get_Z_Method(GP.Z_METHOD), Print_Page, 0)
                Call Do_One_Line("Compressibility Factor (Base)", Format$(zb, DEC(18).FORMAT_STR), Print_Page, 0)

                ' The flowing factor prints as a number only when the method name contains NONE or
                ' the grid has fewer than two rows. For example, one row gives Count 1 < 2 and
                ' prints zf, while ten rows under a named method print Varies.
                If InStr(1, UCase(Get_Z_Method(GP.Z_METHOD)), "NONE") <> 0 Or GRD.Rows.Count < 2 Then

                    Call Do_One_Line("Compressibility Factor (Flowing)", Format$(zf, DEC(18).FORMAT_STR), Print_Page, 0)

                Else

                    Call Do_One_Line("Compressibility Factor (Flowing)", "Varies", Print_Page, 0)

                End If

            Case 3, 4, 5
                '++ This is a Real Gas + Compatiblity Factor Table

                TMPBP.PB = 1
                TMPBP.TB = 1
                TMPBP.V = 0
                TMPBP.SG = 1
                TMPBP.CPCV = 0
                TMPBP.HV = 0
                TMPBP.PRP = 1

                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                If (Pus_Is_Abs(TPBUS) <> 0) Then

                    TMPBP.PATM = 0
                    TMPBP.PATM_METHOD = 0

                Else

                    TMPBP.PATM = 1
                    TMPBP.PATM_METHOD = 1

                End If

                PRINT_Y = PRINT_Y + PRINT_LSPACE

                ' The base factor follows the selected method, while the flowing factor is always
                ' reported as Ignored with the single zf value.
                Call Do_One_Line("Compressibility Factor Method (Base)", Get_Z_Method(GP.Z_METHOD), Print_Page, 0)
                Call Do_One_Line("Compressibility Factor (Base)", Format$(zb, DEC(18).FORMAT_STR), Print_Page, 0)

                PRINT_Y = PRINT_Y + PRINT_LSPACE

                Call Do_One_Line("Compressibility Factor Method (Flowing)", "Ignored", Print_Page, 0)
                Call Do_One_Line("Compressibility Factor (Flowing)", Format$(zf, DEC(18).FORMAT_STR), Print_Page, 0)

            Case 12
                '++ This is a Real Gas + Compatiblity Factor Table

                TMPBP.PB = 0
                TMPBP.TB = 0
                TMPBP.V = 0
                TMPBP.SG = 1
                TMPBP.CPCV = 0
                TMPBP.HV = 0
                TMPBP.PRP = 1
                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                ' Case 12 prints no compressibility lines. Its atmospheric flags test TPBUS for
                ' calc_item 0 and ZTYPE, the UNIT_LST_YUS text, for calc_item 1; any other
                ' calc_item leaves PATM and PATM_METHOD unassigned here.
                Select Case calc_item
                    Case 0
                        If (Pus_Is_Abs(TPBUS) <> 0) Then

                            TMPBP.PATM = 0
                            TMPBP.PATM_METHOD = 0

                        Else

                            TMPBP.PATM = 1
                            TMPBP.PATM_METHOD = 1

                        End If

                    Case 1
                        If (Pus_Is_Abs(ZTYPE) <> 0) Then

                            TMPBP.PATM = 0
                            TMPBP.PATM_METHOD = 0

                        Else

                            TMPBP.PATM = 1
                            TMPBP.PATM_METHOD = 1

                        End If

                End Select

            Case 6
                '++ This is a Real Gas + Compatiblity Factor Table

                TMPBP.PB = 1
                TMPBP.TB = 1
                TMPBP.V = 1
                TMPBP.SG = 1
                TMPBP.CPCV = 1
                TMPBP.HV = 1
                TMPBP.PRP = 1

                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                If (Pus_Is_Abs(TPBUS) <> 0) Then

                    TMPBP.PATM = 0
                    TMPBP.PATM_METHOD = 0

                Else

                    TMPBP.PATM = 1
                    TMPBP.PATM_METHOD = 1

                End If

                PRINT_Y = PRINT_Y + PRINT_LSPACE

                ' Table 6 adds a standard-factor line after the base and flowing ones, and its
                ' flowing line uses the same NONE or single-row test as table 7.
                Call Do_One_Line("Compressibility Factor Method (Base/Flowing/Standard)", Get_Z_Method(GP.Z_METHOD), Print_Page, 0)
                Call Do_One_Line("Compressibility Factor (Base)", Format$(zb, DEC(18).FORMAT_STR), Print_Page, 0)

                If InStr(1, UCase(Get_Z_Method(GP.Z_METHOD)), "NONE") <> 0 Or GRD.Rows.Count < 2 Then

                    Call Do_One_Line("Compressibility Factor (Flowing)", Format$(zf, DEC(18).FORMAT_STR), Print_Page, 0)

                Else

                    Call Do_One_Line("Compressibility Factor (Flowing)", "Varies", Print_Page, 0)

                End If

                Call Do_One_Line("Compressibility Factor (Standard)", Format$(zs, DEC(18).FORMAT_STR), Print_Page, 0)

            Case 11

                ' These flags differ from tables 3 to 5 only in leaving SG at 0; the printed
                ' compressibility lines are the same.
                TMPBP.PB = 1
                TMPBP.TB = 1
                TMPBP.V = 0
                TMPBP.SG = 0
                TMPBP.CPCV = 0
                TMPBP.HV = 0
                TMPBP.PRP = 1
                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                If (Pus_Is_Abs(TPBUS) <> 0) Then

                    TMPBP.PATM = 0
                    TMPBP.PATM_METHOD = 0

                Else

                    TMPBP.PATM = 1
                    TMPBP.PATM_METHOD = 1

                End If

                PRINT_Y = PRINT_Y + PRINT_LSPACE

                Call Do_One_Line("Compressibility Factor Method (Base)", Get_Z_Method(GP.Z_METHOD), Print_Page, 0)
                Call Do_One_Line("Compressibility Factor (Base)", Format$(zb, DEC(18).FORMAT_STR), Print_Page, 0)

                PRINT_Y = PRINT_Y + PRINT_LSPACE

                Call Do_One_Line("Compressibility Factor Method (Flowing)", "Ignored", Print_Page, 0)
                Call Do_One_Line("Compressibility Factor (Flowing)", Format$(zf, DEC(18).FORMAT_STR), Print_Page, 0)

            ' Tables 1 and 2 print no compressibility lines and only set the flags for the
            ' base-property block.
            Case 1, 2

                '++ Ideal Gas table...

                TMPBP.PB = 1
                TMPBP.TB = 1
                TMPBP.V = 0
                TMPBP.SG = 1
                TMPBP.CPCV = 1
                TMPBP.HV = 0
                TMPBP.PRP = 1

                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                If (Pus_Is_Abs(TPBUS) <> 0) Then

                    TMPBP.PATM = 0
                    TMPBP.PATM_METHOD = 0

                Else

                    TMPBP.PATM = 1
                    TMPBP.PATM_METHOD = 1

                End If

            ' Table 9 also turns on HV, and its compressibility lines depend on calc_method.
            Case 9

                '++ Ideal Gas table...

                TMPBP.PB = 1
                TMPBP.TB = 1
                TMPBP.V = 0
                TMPBP.SG = 1
                TMPBP.CPCV = 1
                TMPBP.HV = 1
                TMPBP.PRP = 1

                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                If (Pus_Is_Abs(TPBUS) <> 0) Then

                    TMPBP.PATM = 0
                    TMPBP.PATM_METHOD = 0

                Else

                    TMPBP.PATM = 1
                    TMPBP.PATM_METHOD = 1

                End If

                ' calc_method 0 marks the factor as not used, and 1 uses the selected method with
                ' the NONE or single-row test. Values 2 and 3 name fixed AGA8-17 methods whose
                ' factor varies, and any other value prints Error on both lines.
                Select Case calc_method

                    Case 0

                        PRINT_Y = PRINT_Y + PRINT_LSPACE

                        Call Do_One_Line("Compressibility Factor Method", "Ignored", Print_Page, 0)
                        Call Do_One_Line("Compressibility Factor", "Not Used", Print_Page, 0)

                    Case 1

                        PRINT_Y = PRINT_Y + PRINT_LSPACE

                        If InStr(1, UCase(Get_Z_Method(GP.Z_METHOD)), "NONE") <> 0 Or GRD.Rows.Count < 2 Then

                            Call Do_One_Line("Compressibility Factor", Format$(zf, DEC(18).FORMAT_STR), Print_Page, 0)

                        Else

                            Call Do_One_Line("Compressibility Factor", "Varies", Print_Page, 0)

                        End If

                        ' The only place Z_METHOD is set to 1, so Print_Base_Props gets that flag
                        ' only for table 9 with calc_method 1.
                        TMPBP.Z_METHOD = 1

                    Case 2

                        PRINT_Y = PRINT_Y + PRINT_LSPACE

                        Call Do_One_Line("Compressibility Factor Method", "AGA8-17-Detailed", Print_Page, 0)
                        Call Do_One_Line("Compressibility Factor", "Varies", Print_Page, 0)

                    Case 3

                        PRINT_Y = PRINT_Y + PRINT_LSPACE

                        Call Do_One_Line("Compressibility Factor Method", "AGA8-17-GERG 2008", Print_Page, 0)
                        Call Do_One_Line("Compressibility Factor", "Varies", Print_Page, 0)

                    Case Else

                        PRINT_Y = PRINT_Y + PRINT_LSPACE

                        Call Do_One_Line("Compressibility Factor Method", "Error", Print_Page, 0)
                        Call Do_One_Line("Compressibility Factor", "Error", Print_Page, 0)

                End Select

            ' Same flags as table 11, but table 8 prints no compressibility lines.
            Case 8

                '++ Ideal Gas table...

                TMPBP.PB = 1
                TMPBP.TB = 1
                TMPBP.V = 0
                TMPBP.SG = 0
                TMPBP.CPCV = 0
                TMPBP.HV = 0
                TMPBP.PRP = 1
                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                If (Pus_Is_Abs(TPBUS) <> 0) Then

                    TMPBP.PATM = 0
                    TMPBP.PATM_METHOD = 0

                Else

                    TMPBP.PATM = 1
                    TMPBP.PATM_METHOD = 1

                End If

            ' Table 14 clears every base flag except the atmospheric pair. It numbers methods
            ' differently from table 9: here calc_method 0 is AGA8-92-Detailed, and 1 and 2 are
            ' the AGA8-17 methods.
            Case 14

                '++ Air Comparison table...

                TMPBP.PB = 0
                TMPBP.TB = 0
                TMPBP.V = 0
                TMPBP.SG = 0
                TMPBP.CPCV = 0
                TMPBP.HV = 0
                TMPBP.PRP = 0

                TMPBP.ZF = 0
                TMPBP.Z_METHOD = 0

                If (Pus_Is_Abs(TPBUS) <> 0) Then

                    TMPBP.PATM = 0
                    TMPBP.PATM_METHOD = 0

                Else

                    TMPBP.PATM = 1
                    TMPBP.PATM_METHOD = 1

                End If


                Select Case calc_method

                    Case 0

                        PRINT_Y = PRINT_Y + PRINT_LSPACE

                        Call Do_One_Line("Compressibility Factor Method", "AGA8-92-Detailed", Print_Page, 0)

                        ' Only the row count decides here; there is no method-name test as in the
                        ' other cases.
                        If GRD.Rows.Count < 2 Then

                            Call Do_One_Line("Compressibility Factor", Format$(zf, DEC(18).FORMAT_STR), Print_Page, 0)

                        Else

                            Call Do_One_Line("Compressibility Factor", "Varies", Print_Page, 0)

                        End If

                    Case 1

                        PRINT_Y = PRINT_Y + PRINT_LSPACE
                        Call Do_One_Line("Compressibility Factor Method", "AGA8-17-Detailed", Print_Page, 0)
                        Call Do_One_Line("Compressibility Factor", "Varies", Print_Page, 0)

                    Case 2

                        PRINT_Y = PRINT_Y + PRINT_LSPACE
                        Call Do_One_Line("Compressibility Factor Method", "AGA8-17-GERG 2008", Print_Page, 0)
                        Call Do_One_Line("Compressibility Factor", "Varies", Print_Page, 0)

                    Case Else

                        PRINT_Y = PRINT_Y + PRINT_LSPACE
                        Call Do_One_Line("Compressibility Factor Method", "Error", Print_Page, 0)
                        Call Do_One_Line("Compressibility Factor", "Error", Print_Page, 0)

                End Select

                ' Called here rather than at the shared call so that the base properties print
                ' before the thermo_form details.
                Call Print_Base_Props(GP, TMPBP, patm, zf, Print_Page, 1)

                '++ Print the location consistent with the property table.

                With thermo_form
                    ' The LBL_Z line prints only when that label is enabled and the pressure unit
                    ' is not absolute.
                    If .LBL_Z.Enabled And Pus_Is_Abs(TPBUS) = 0 Then

                        PRINT_Y = PRINT_Y + PRINT_LSPACE
                        Call Do_One_Line(.LBL_Z.Text, .DAT_Z.Text & " " & .UNIT_LST_ZUS.Text, Print_Page, 0)

                    End If

                    PRINT_Y = PRINT_Y + PRINT_LSPACE
                    Call Do_One_Line("Gas Properties File", .LST_PRP.Text, Print_Page, 0)

                    PRINT_Y = PRINT_Y + PRINT_LSPACE
                    ' The component list comes from thermo_form's grid, not this form's GRD, and
                    ' uses that grid's first two column headers as its heading.
                    Call Do_Two_Line(.GRD.Columns(0).HeaderText, "", .GRD.Columns(1).HeaderText, "", Print_Page)

                    For Row_Num = 0 To .GRD.Rows.Count - 1
                        ' Rows whose second cell gives zero or less through CVal are left out, so
                        ' a component entered as 0 is not printed.
                        If CVal(.GRD.Rows(Row_Num).Cells(1).Value) > 0 Then
                            Call Do_Two_Line(.GRD.Rows(Row_Num).Cells(0).Value, "", .GRD.Rows(Row_Num).Cells(1).Value, "", Print_Page)
                        End If
                    Next Row_Num


                    PRINT_Y = PRINT_Y + PRINT_LSPACE
                    Call Do_One_Line(.LBL_TOTAL.Text, .DAT_TOTAL.Text, Print_Page, 0)

                End With

                ' Jumps over the shared Print_Base_Props call so the block is not printed twice.
                GoTo Print_Values

            Case Else

                ' Unlisted table numbers print no base properties at all.
                GoTo Print_Values

        End Select

        Call Print_Base_Props(GP, TMPBP, patm, zf, Print_Page, 1)

' Reached by falling through from the shared call, or by GoTo from case 14 and Case Else.
Print_Values:

        Call Do_Print_Section_Title("Table Values...", Print_Page, 1)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' The three-space indent on the first header matches the indent added to each first-column
        ' value, so labels and values line up.
        temp_p1 = "   " & GRD.Columns(0).HeaderText
        temp_t1 = GRD.Columns(1).HeaderText

        '++ Need discrete break down for differing cases.

        Select Case col_cnt

            ' col_cnt 2 prints two columns. Any other value takes the three-column branch, which
            ' reads Columns(2) and Cells(2).
            Case 2

                With GRD

                    Call Do_Two_Line(temp_p1, "", temp_t1, "", Print_Page)

                    For Row_Num = 0 To .RowCount - 1

                        ' Checked before each row. When it sets Space_Flag, the header is drawn
                        ' again on the new page and the flag is cleared, so the header repeats
                        ' once per break.
                        Call Print_Ck_Space(PRINT_Y, Print_Page, Space_Flag)

                        If Space_Flag <> 0 Then

                            Call Do_Two_Line(temp_p1, "", temp_t1, "", Print_Page)

                            Space_Flag = 0

                        End If

                        temp_ps1 = "   " & .Rows.Item(Row_Num).Cells(0).Value
                        temp_v1 = .Rows.Item(Row_Num).Cells(1).Value

                        ' Row values go in the second and fourth arguments, while the header call
                        ' above used the first and third.
                        Call Do_Two_Line("", temp_ps1, "", temp_v1, Print_Page)

                    Next Row_Num

                End With

            Case Else

                With GRD

                    '++ Print the headers

                    temp_m1 = .Columns(2).HeaderText

                    ' Same layout as the two-column branch, with a third label and value pair
                    ' taken from Columns(2) and Cells(2).
                    Call Do_Three_Line(temp_p1, "", temp_t1, "", temp_m1, "", Print_Page)

                    '++ Print the values

                    For Row_Num = 0 To .RowCount - 1

                        '++ Fix for dynamic data print

                        Call Print_Ck_Space(PRINT_Y, Print_Page, Space_Flag)

                        If Space_Flag <> 0 Then

                            Call Do_Three_Line(temp_p1, "", temp_t1, "", temp_m1, "", Print_Page)

                            Space_Flag = 0

                        End If

                        temp_ps1 = "   " & .Rows.Item(Row_Num).Cells(0).Value
                        temp_v1 = .Rows.Item(Row_Num).Cells(1).Value
                        temp_m2 = .Rows.Item(Row_Num).Cells(2).Value

                        Call Do_Three_Line("", temp_ps1, "", temp_v1, "", temp_m2, Print_Page)

                    Next Row_Num

                End With

        End Select

        '++ Extend the page if needed

        Call Do_Print_Prgm(-Print_Page)

        ' DoEvents lets pending form events run, so a cancel that sets APP_CANCEL can be seen by
        ' the check below. The test compares with True, while this handler set it to 0 at the
        ' start.
        Application.DoEvents()
        If APP_CANCEL = True Then

            P_FLG = -2

        End If

Exit_Routine:

        ' Always False, so the print job ends after this single call on every path.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        ' Clears the handler so that errors in the closing steps do not re-enter PRINT_ERR.
        On Error GoTo 0

        Call Set_App_Wait(0)
        ' Reports the outcome held in P_FLG: 0, -2 for a cancel, or -3 for a cancelled print
        ' error.
        Call Do_Print_Msg(P_FLG)


        ' Keeps the normal path from running into the error handler below.
        Exit Sub

PRINT_ERR:

        ' The style sums to 48 + 4 + 1 = 53: the exclamation icon plus YesNo and OKCancel, which
        ' together give the Retry and Cancel buttons. A return of 2 is Cancel.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", 48 + MsgBoxStyle.YesNo + 1, "LantaNia Error...") = 2 Then

            APP_CANCEL = True
            P_FLG = -3
            Resume Exit_Routine

        End If
        ' Retry: Resume runs the failing statement again, so a printer that keeps failing shows
        ' this prompt until the user picks Cancel.
        Resume

    End Sub

End Class
