Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcMAOP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs setup once, on the first paint. If PREF(2) is set, it consults Ck_Shared_Form(FORMNO): 0
    ''' does nothing, 2 pushes this form to the shared data, and anything else pulls the material,
    ''' diameter and design pressure from SHARED_PIPE_DATA.
    ''' </summary>
    Private Sub CalcMAOP_Paint(eventSender As Object, eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If FIRST_PAINT <> False Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME : Set_Shared_Form(Me)
                    Case Else
                        With SHARED_PIPE_DATA
                            ' An empty CODE skips the material and diameter. The material is
                            ' matched by upper-cased substring in the order steel, plastic, cast
                            ' iron; for example "Carbon Steel" becomes "CARBON STEEL" and selects
                            ' STEEL. A material matching none of the three leaves LST_MTRL as it
                            ' was.
                            If .CODE <> "" Then
                                If InStr(1, UCase(Get_Pipe_Mtrl(.CODE)), "STEEL") > 0 Then
                                    Set_List(LST_MTRL, "STEEL")
                                ElseIf InStr(1, UCase(Get_Pipe_Mtrl(.CODE)), "PLASTIC") > 0 Then
                                    Set_List(LST_MTRL, "PLASTIC")
                                ElseIf InStr(1, UCase(Get_Pipe_Mtrl(.CODE)), "CAST IRON") > 0 Then
                                    Set_List(LST_MTRL, "CAST IRON")
                                End If
                                DAT_LST_OD.Text = .CODE
                                Set_List(UNIT_LST_DUS, .DUS)
                            End If
                            ' The shared design pressure is taken only if P1 is non-empty,
                            ' together with its pressure unit.
                            If .P1 <> "" Then
                                DAT_DP.Text = .P1
                                Set_List(UNIT_LST_PUS1, .PUS)
                            End If
                        End With
                End Select
            End If
            ' Clearing the flag stops later repaints from overwriting the user's edits with the
            ' shared data.
            FIRST_PAINT = False
            ' This runs on the first paint only, so a change mark set later by Clear_Form lasts
            ' through repaints.
            CHANGED = False
        End If
    End Sub

    Private Sub CalcMAOP_FormClosed(eventSender As Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The save is skipped when CANCEL_OK is nonzero, but Save_Form(Me, FORMNO, 0, 1) always runs.
        If CANCEL_OK = False Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        Call Save_Form(Me, FORMNO, 0, 1)
    End Sub

    ''' <summary>
    ''' Writes a sequential text file in a fixed line order that any loader must read back in
    ''' exactly this order. A failed open or write closes the file and shows the program's error
    ''' message.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)
        On Error GoTo SAVE_ERR
        Dim t As Short, T1 As Short

        ' FreeFile returns an unused file number, so this handle does not clash with other open
        ' files.
        t = FreeFile()
        ' Output mode creates the file, or overwrites an existing one.
        FileOpen(t, FILE, OpenMode.Output)

        PrintLine(t, VER_NO)
        PrintLine(t, PRGM_VER)
        ' Dates go out as raw text through MakeStr, while numbers go through CVal and WriteLine as
        ' delimited values.
        PrintLine(t, MakeStr(DAT_IDATE.Text))
        PrintLine(t, MakeStr(DAT_TDATE.Text))
        WriteLine(t, CVal(DAT_MAXIOP.Text))
        WriteLine(t, CVal(DAT_TP.Text))
        WriteLine(t, CVal(DAT_DP.Text))
        WriteLine(t, CVal(DAT_YTP.Text))
        WriteLine(t, CVal(DAT_MSAOP.Text))
        WriteLine(t, CVal(DAT_MSP.Text))
        WriteLine(t, CVal(DAT_HOP.Text))
        PrintLine(t, DAT_LST_OD.Text) 'string - so "" is saved as "" (0 if Value function).
        PrintLine(t, UNIT_LST_DUS.Text)
        PrintLine(t, UNIT_LST_PUS5.Text)
        PrintLine(t, UNIT_LST_PUS4.Text)
        PrintLine(t, UNIT_LST_PUS1.Text)
        PrintLine(t, UNIT_LST_PUS2.Text)
        PrintLine(t, UNIT_LST_PUS3.Text)
        PrintLine(t, UNIT_LST_PUS6.Text)
        ' The method is stored as its item data code rather than its display text.
        PrintLine(t, Get_List_Itemdata(LST_METHOD))
        PrintLine(t, LST_FAC.Text)
        PrintLine(t, LST_MTRL.Text)
        PrintLine(t, LST_CLASS.Text)

        ' The item count is written first, then one line per item: the item data if checked,
        ' otherwise 0. For example, three items with only the second checked give 3, 0, its data,
        ' 0.
        With CK_LST_OTHER
            PrintLine(t, .Items.Count)
            For T1 = 0 To .Items.Count - 1
                If .GetItemChecked(T1) Then
                    PrintLine(t, Get_List_ItemData_Idx(CK_LST_OTHER, T1))
                Else
                    PrintLine(t, 0)
                End If
            Next
        End With

        ' CheckState is saved as its integer value, so indeterminate boxes survive a reload.
        PrintLine(t, CK_UNK_ID.CheckState)
        PrintLine(t, CK_UNK_TP.CheckState)
        PrintLine(t, CK_UNK_DP.CheckState)
        PrintLine(t, CK_UNK_YTP.CheckState)
        PrintLine(t, CK_OVERRIDE.CheckState)
        WriteLine(t, CVal(DAT_ADJF.Text))

        PrintLine(t, LOCAL_TITLE)
        PrintLine(t, LOCAL_PROJECT)
        PrintLine(t, LOCAL_PREPARED)
        PrintLine(t, LOCAL_REVIEWED)
        ' Notes come last so that any line breaks inside them cannot shift the fields before them.
        PrintLine(t, LOCAL_NOTES) '*****MultiLine

        FileClose(t)
        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(t)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    ''' <summary>
    ''' Lays out the whole report on one page through the shared Do_Print helpers, each moving
    ''' PRINT_Y down. HasMorePages is always set False at the end, so the page event fires only
    ''' once. TMP_Q is passed to every helper and negated for Do_Print_Prgm.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim TMP_Q As Short, PRINT_TITLE As String, TMP_NOTES As String
        Dim LOOP_CNT As Short, oneOK As Short
        Dim CALC_METHOD As Short, ERR_NO As Short, PRINT_PAGE As Short

        ' These shared print globals are reset so that a cancel or page count left over from an
        ' earlier print cannot carry into this one.
        APP_CANCEL = False
        ERR_NO = 0
        PRINT_PAGE = 1
        SKIP_DATE = False
        PRINT_EVENT = e
        On Error GoTo PROC_ERR

        Call Calc_Line_Height(PRINT_EVENT)

        TMP_Q = 1 'print query
        PRINT_TITLE = "Maximum (Allowable) Operating Pressure Calculation"
        Call Do_Print_Title(PRINT_TITLE, LOCAL_TITLE, TMP_Q)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, TMP_Q)
        Call Do_Print_Filename(FILENAME, TMP_Q)
        Call Do_Print_Calc_Title(False, TMP_Q, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'based on selected options, define the specific calc...
        CALC_METHOD = Get_List_Itemdata(LST_METHOD)
        TMP_NOTES = "Calculation Method: " & LST_METHOD.Text
        Call Do_Print_Notes(TMP_NOTES, 0, TMP_Q, False)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        TMP_NOTES = "Pipe Data..."
        Call Do_Print_Notes(TMP_NOTES, 0, TMP_Q, False)
        TMP_NOTES = "  Facility Type"
        Call Do_One_Line(TMP_NOTES, LST_FAC.Text, TMP_Q, False)
        ' Any nonzero CheckState, checked or indeterminate, prints "Unknown" instead of a value.
        If CK_UNK_DP.CheckState Then
            SCRATCH = "Unknown"
        Else
            SCRATCH = DAT_DP.Text & " " & UNIT_LST_PUS1.Text
        End If
        Call Do_One_Line("  Design Pressure", SCRATCH, TMP_Q, False)

        ' Whether DAT_YTP is visible decides whether yield test pressure applies, so hidden inputs
        ' are left out of the report.
        If DAT_YTP.Visible Then
            If CK_UNK_YTP.CheckState Then
                SCRATCH = "Unknown"
            Else
                SCRATCH = DAT_YTP.Text & " " & UNIT_LST_PUS2.Text
            End If
            Call Do_One_Line("  Yield Test Pressure", SCRATCH, TMP_Q, False)
        End If

        ' The test date is printed only when the test pressure is known.
        If CK_UNK_TP.CheckState Then
            SCRATCH = "Unknown"
            Call Do_One_Line("  " & LBL_TP.Text, SCRATCH, TMP_Q, False)
        Else
            SCRATCH = DAT_TP.Text & " " & UNIT_LST_PUS4.Text
            Call Do_One_Line("  " & LBL_TP.Text, SCRATCH, TMP_Q, False)
            SCRATCH = DAT_TDATE.Text
            Call Do_One_Line("  Test Date", SCRATCH, TMP_Q, False)
        End If
        If CK_UNK_ID.CheckState Then SCRATCH = "Unknown" Else SCRATCH = DAT_IDATE.Text
        Call Do_One_Line("  Installation Date", SCRATCH, TMP_Q, False)
        Call Do_One_Line("  Pipe Material", LST_MTRL.Text, TMP_Q, False)

        If DAT_LST_OD.Visible = True Then
            Call Do_Print_Pipe(DAT_LST_OD.Text, "  Outside Diameter", "", UNIT_LST_DUS.Text, False, False, "  " & Get_Print_Lbl(LBL_OD.Text), TMP_Q)
        End If

        Call Do_One_Line("  Maximum Intended Operating Pressure", DAT_MAXIOP.Text & " " & UNIT_LST_PUS5.Text, TMP_Q, False)
        If DAT_HOP.Visible Then Call Do_One_Line("  " & LBL_HOP.Text, DAT_HOP.Text & " " & UNIT_LST_PUS5.Text, TMP_Q, False)
        ' DAT_MSAOP is printed with its own PUS3 unit.
        If DAT_MSAOP.Visible Then Call Do_One_Line("  " & LBL_MSAOP.Text, DAT_MSAOP.Text & " " & UNIT_LST_PUS3.Text, TMP_Q, False)
        If DAT_MSP.Visible Then Call Do_One_Line("  " & LBL_MSP.Text, DAT_MSP.Text & " " & UNIT_LST_PUS5.Text, TMP_Q, False)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        TMP_NOTES = "Limiting Conditions..."
        Call Do_Print_Notes(TMP_NOTES, 0, TMP_Q, False)
        ' Class location is printed only while LST_CLASS is enabled.
        If LST_CLASS.Enabled Then Call Do_One_Line("  Class Location", LST_CLASS.Text, TMP_Q, False)
        Call Do_Print_Notes("  Additional Conditions:", 0, TMP_Q, False)

        With CK_LST_OTHER
            oneOK = False
            For Each LOOP_CNT In .CheckedIndices
                oneOK = True
                TMP_NOTES = CK_LST_OTHER.Items.Item(LOOP_CNT).ToString
                Call Do_Print_Notes(TMP_NOTES, 0.1, TMP_Q, False)
            Next LOOP_CNT
        End With

        ' oneOK stays False when no condition is checked, which prints " None Selected" instead.
        If oneOK = False Then
            TMP_NOTES = " None Selected"
            Call Do_Print_Notes(TMP_NOTES, 0.1, TMP_Q, False)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", 0, TMP_Q, False)
        ' The unit is appended only when the result is numeric, so a text result prints on its
        ' own.
        If IsNumeric(DAT_MAOP.Text) Then
            Call Do_Print_Notes("  " & LBL_MAOP.Text & " " & DAT_MAOP.Text & " " & UNIT_LST_PUS6.Text, 0, TMP_Q, False)
        Else
            Call Do_Print_Notes("  " & LBL_MAOP.Text & " " & DAT_MAOP.Text, 0, TMP_Q, False)
        End If
        SCRATCH = "  Adjustment Factor: " & DAT_ADJF.Text
        ' Under override, the factor line with its suffix is printed here, then SCRATCH is
        ' replaced by the minimum-factor line. The shared call below prints either that line or,
        ' without override, the plain factor line.
        If CK_OVERRIDE.Checked Then
            SCRATCH = SCRATCH & "   (User Specified Value)"
            Call Do_Print_Notes(SCRATCH, 0, TMP_Q, False)
            SCRATCH = "  Minimum Factor Allowed By Selected Method: " & min_fact.ToString
        End If
        Call Do_Print_Notes(SCRATCH, 0, TMP_Q, False)

        '******************************************************************************************************************
        SCRATCH = "  Basis: " & DAT_BASIS.Text
        ' Under override the basis text gets the operator-determined pressure clause: for method 3
        ' with basis 1, 2, 3, 14, 15 or 16, for method 4 with basis 2, and for method 5 always.
        ' TrimEnd drops trailing periods, so "X." becomes "X - And The Operator ...".
        If CK_OVERRIDE.Checked Then
            Select Case CALC_METHOD
                Case 3
                    Select Case BASIS
                        Case 1, 2, 3, 14, 15, 16
                            SCRATCH = SCRATCH.TrimEnd(CChar(".")) & " - And The Operator Determined Maximum Safe Operating Pressure - 192.619(a)(4)."
                    End Select
                Case 4
                    If BASIS = 2 Then SCRATCH = SCRATCH.TrimEnd(CChar(".")) & " - And The Operator Determined Maximum Safe Operating Pressure - 192.619(a)(4)."
                Case 5
                    SCRATCH = SCRATCH.TrimEnd(CChar(".")) & " - And The Operator Determined Maximum Safe Operating Pressure - 192.619(a)(4)."
            End Select
        End If
        Call Do_Print_Notes(SCRATCH, 0, TMP_Q, False)

        ' The color from Set_VB_Color(255) on DAT_MAOP is taken as meaning the result is below the
        ' maximum intended operating pressure.
        If DAT_MAOP.ForeColor = Set_VB_Color(255) Then
            Call Do_Print_Notes("*** The " & Get_Print_Lbl(LBL_MAOP.Text) & " Is Less Than The Maximum Intended Operating Pressure ***", 0, TMP_Q, False)
        End If

        Call Do_Print_Notes_Title(TMP_Q)
        ' The comments depend on both CALC_METHOD and BASIS, and are printed only after a
        ' completed calculation.
        If CALC_DONE Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Comments:", 0, TMP_Q, False)
            Select Case CALC_METHOD
                Case 3
                    Call Do_Print_Notes("This calculation uses the minimum federal safety standards for natural gas pipelines specified in Part 192. Additional state requirements may exist for intrastate pipelines.", 0.1, TMP_Q, False)
                    Select Case BASIS
                        Case 4
                            Call Do_Print_Notes("The highest actual operating pressure must be from the 5 years preceding the applicable date in 192.619(a)(3).", 0.1, TMP_Q, False)
                        Case 11
                            Call Do_Print_Notes("Uprating must meet the requirements of Subpart K - 192.553, and either 192.555 or 192.557.", 0.1, TMP_Q, False)
                    End Select
                Case 4
                    Call Do_Print_Notes("This calculation uses the minimum federal safety standards for natural gas pipelines specified in Part 192. Additional state requirements may exist for intrastate pipelines.", 0.1, TMP_Q, False)
                    Call Do_Print_Notes("The pipeline segment must meet the conditions of 192.620(b) in order to use the alternative MAOP.", 0.1, TMP_Q, False)
                Case 5
                    Call Do_Print_Notes("This calculation uses the minimum federal safety standards for natural gas pipelines specified in Part 192. Additional state requirements may exist for intrastate pipelines.", 0.1, TMP_Q, False)
            End Select
            Call Do_Print_Notes("Additional documentation may be required to supplement this calculation.", 0.1, TMP_Q, False)
        Else
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, TMP_Q, False)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, TMP_Q, False)
        ' The reference line is chosen by method code: 0 and 3 to 5 cite Part 192, 1 cites ASME
        ' B31.8 and 2 cites CSA Z662. Any other code prints no reference.
        Select Case CALC_METHOD
            Case 0
                Call Do_Print_Notes("Calculated Values - US Department of Transportation, Pipeline Safety Regulations, Part 192, June 2011.", 0.1, TMP_Q, False)
            Case 1
                Call Do_Print_Notes("Calculated Values - American Society of Mechanical Engineers, ASME B31.8-2007.", 0.1, TMP_Q, False)
            Case 2
                Call Do_Print_Notes("Calculated Values - Canadian Standards Assocation, Oil And Gas Pipeline Systems, CSA Z662-19, 2019.", 0.1, TMP_Q, False)
            Case 3, 4, 5
                Call Do_Print_Notes("Calculated Values - US Department of Transportation, Pipeline Safety Regulations, Part 192, July 2020.", 0.1, TMP_Q, False)
        End Select

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0, TMP_Q, False)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, TMP_Q, False)

        Call Do_Print_Prgm(-TMP_Q)
        ' DoEvents lets a pending cancel set APP_CANCEL, which is then reported as ERR_NO -2.
        System.Windows.Forms.Application.DoEvents()
        If APP_CANCEL = True Then ERR_NO = -2
' Every path ends here: it finishes the page, closes SetPrint, clears the wait state and reports
' ERR_NO, where 0 means success, -2 a cancel and -3 a print error the user cancelled.
PROC_EXIT:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Call Set_App_Wait(False)
        Call Do_Print_Msg(ERR_NO)
        Exit Sub

PROC_ERR:
        ' Cancel leaves through PROC_EXIT with -3; Retry falls to Resume, which runs the failing
        ' statement again.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = True
            ERR_NO = -3
            Resume PROC_EXIT
        End If
        Resume

    End Sub

    ''' <summary>
    ''' Marks the form changed and discards stale results: it empties the pressure result and basis,
    ''' clears the factor unless override keeps it, and resets CALC_DONE. The asterisks on the
    ''' button prompt a recalculation, and "&amp;l" makes Alt+L its access key.
    ''' </summary>
    Public Sub Clear_Form()
        CHANGED = True
        If FORM_LOADING = True Then Exit Sub
        DAT_MAOP.Text = ""
        If CK_OVERRIDE.Checked = False Then DAT_ADJF.Text = ""
        DAT_BASIS.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
End Class
