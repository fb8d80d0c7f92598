Partial Friend Class CalcService
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by all the label click handlers. LBL's Tag identifies which quantity becomes the
    ''' unknown, and DAT is the entry control for that quantity.
    ''' </summary>
    Sub Calc_Click(ByRef LBL As Label, ByRef [DAT] As Object)
        Dim LBL_TAG As Short

        ' The Tag must convert to Short. A label whose Tag is not numeric raises a conversion
        ' error here.
        LBL_TAG = CType(LBL.Tag, Short)                 'Which value is being clcs'd

        Select Case LBL_TAG
            ' Velocity toggles independently of the main unknown. A second click turns it back
            ' into an entered limit value, and then the sub exits before the shared underline and
            ' clear steps run.
            Case 9                                              'VEL
                If CALC_ITEM_2 <> FALSE_ Then
                    Call Set_Font_Underline(CALC_LBL_VEL, FALSE_)
                    Call Set_Calc_Tip_(CALC_LBL_VEL, 0, TT)

                    Call Set_Calc(DAT_VEL, FALSE_, FALSE_, TT)

                    CALC_ITEM_2 = False_
                    Exit Sub
                Else
                    ' On a first click, velocity is recorded and the sub falls through to the
                    ' common code below, which underlines it and marks it as calculated.
                    CALC_ITEM_2 = LBL_TAG
                End If
            ' Choosing any other quantity first returns all five main labels to entered-value
            ' state. This keeps exactly one of them underlined as the unknown. Velocity is left as
            ' it is.
            Case Else
                Call Set_Font_Underline(CALC_LBL_D, FALSE_)         'Remove all underlines
                Call Set_Font_Underline(CALC_LBL_L, FALSE_)         'Remove all underlines
                Call Set_Font_Underline(CALC_LBL_PD, FALSE_)        'Remove all underlines
                Call Set_Font_Underline(CALC_LBL_PS, FALSE_)        'Remove all underlines
                Call Set_Font_Underline(CALC_LBL_Q, FALSE_)         'Remove all underlines

                Call Set_Calc_Tip_(CALC_LBL_D, FALSE_, TT)          'Reset ToolTips
                Call Set_Calc_Tip_(CALC_LBL_L, FALSE_, TT)          'Reset ToolTips
                Call Set_Calc_Tip_(CALC_LBL_PD, FALSE_, TT)         'Reset ToolTips
                Call Set_Calc_Tip_(CALC_LBL_PS, FALSE_, TT)         'Reset ToolTips
                Call Set_Calc_Tip_(CALC_LBL_Q, FALSE_, TT)          'Reset ToolTips

                Call Set_Calc(DAT_LST_D, FALSE_, 4, TT)             'Set user entry if user selection caused change
                Call Set_Calc(DAT_L, FALSE_, FALSE_, TT)            'Set user entry if user selection caused change
                Call Set_Calc(DAT_PD, FALSE_, FALSE_, TT)           'Set user entry if user selection caused change
                Call Set_Calc(DAT_PS, FALSE_, FALSE_, TT)           'Set user entry if user selection caused change
                Call Set_Calc(DAT_Q, FALSE_, FALSE_, TT)            'Set user entry if user selection caused change

                ' For example, clicking the length label stores 8. The pipe-size branch below then
                ' turns the sizing controls off.
                CALC_ITEM = LBL_TAG                             'Define calc value

                ' Only pipe size (7) is solved by sizing from a material list, so the material,
                ' multi-size and selected-size controls appear only then. The manual pipe
                ' selection buttons are disabled while the size is being calculated.
                If CALC_ITEM <> 7 Then
                    CMD_SEL_PIPE.Enabled = TRUE_
                    CMD_PIPE_INFO.Enabled = TRUE_
                    LBL_SIZING.Visible = FALSE_
                    LST_MTRL.Visible = FALSE_
                    CK_MULTI.Visible = FALSE_
                    LBL_PIPESIZE.Visible = FALSE_
                    DAT_PIPESIZE.Visible = FALSE_
                Else
                    CMD_SEL_PIPE.Enabled = FALSE_
                    CMD_PIPE_INFO.Enabled = FALSE_
                    LBL_SIZING.Visible = TRUE_
                    LST_MTRL.Visible = TRUE_
                    CK_MULTI.Visible = TRUE_
                    LBL_PIPESIZE.Visible = TRUE_
                    DAT_PIPESIZE.Visible = TRUE_
                End If
        End Select

        ' Print_Handler tests this underline on the velocity label to decide whether velocity is
        ' reported as calculated or as an entered limit.
        Call Set_Font_Underline(LBL, TRUE_)     'Underline value to be calc'd
        Call Set_Calc_Tip_(LBL, TRUE_, TT)      'Fill in ToolTip for variable being calcd
        Call Set_Calc(DAT, TRUE_, FALSE_, TT)   'Set variable for calc

        ' The entry control is about to become a calculated output, so focus moves to the next
        ' control in tab order.
        If DAT.Focused Then                      'Reset Tab order
            SelectNextControl(DAT, TRUE_, TRUE_, TRUE_, TRUE_)
        End If

        ' Results shown from the previous unknown no longer apply, so they are cleared after the
        ' unknown changes.
        Call Clear_Form()                        'Clear Calc'd values from Form
    End Sub

    ''' <summary>
    ''' Each label click handler below just pairs its label with the input control it turns into the
    ''' unknown.
    ''' </summary>
    Private Sub CALC_LBL_D_Click(sender As Object, e As EventArgs) Handles CALC_LBL_D.Click
        Call Calc_Click(CALC_LBL_D, DAT_LST_D)
    End Sub

    Private Sub CALC_LBL_L_Click(sender As Object, e As EventArgs) Handles CALC_LBL_L.Click
        Call Calc_Click(CALC_LBL_L, DAT_L)
    End Sub

    Private Sub CALC_LBL_PD_Click(sender As Object, e As EventArgs) Handles CALC_LBL_PD.Click
        Call Calc_Click(CALC_LBL_PD, DAT_PD)
    End Sub

    Private Sub CALC_LBL_PS_Click(sender As Object, e As EventArgs) Handles CALC_LBL_PS.Click
        Call Calc_Click(CALC_LBL_PS, DAT_PS)
    End Sub

    Private Sub CALC_LBL_Q_Click(sender As Object, e As EventArgs) Handles CALC_LBL_Q.Click
        Call Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub

    Private Sub CALC_LBL_VEL_Click(sender As Object, e As EventArgs) Handles CALC_LBL_VEL.Click
        Call Calc_Click(CALC_LBL_VEL, DAT_VEL)
    End Sub

    ''' <summary>
    ''' Builds one report page from the current control texts, in order: header, supply, service
    ''' line, sizing, fittings, demand, results, base properties, notes and references. Each section
    ''' is spaced by adding PRINT_LSPACE to PRINT_Y.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, e As Printing.PrintPageEventArgs)
        Dim I As Short, HERR As Short
        Dim INCR_P_LINE As Short
        Dim LBL_TXT As String = ""
        Dim TXT As String
        Dim SS_STR As String

        ' The flags set on PP before Print_Base_Props decide which gas base properties appear in
        ' the report.
        Dim PP As BASE_PROP_OK

        'Print Handler MUST start with this call sequence
        APP_CANCEL = 0
        ' HERR is passed to Do_Print_Msg at close. It is 0 on success, -2 when the user cancels,
        ' and -3 after an error the user chose to cancel.
        HERR = 0

        INCR_P_LINE = 1
        ' Kept in a shared variable because the Do_Print helpers draw onto PRINT_EVENT, not onto
        ' e.
        PRINT_EVENT = e
        On Error GoTo PROC_ERR         'Go here if there was an error

        'Set Printer Page Parameters
        Call Calc_Line_Height(PRINT_EVENT)

        'Now do SetPrint items
        Call Do_Print_Title("Service Line Sizing Calculation", LOCAL_TITLE, INCR_P_LINE)             'Print Title
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, INCR_P_LINE)         'Print Project info
        Call Do_Print_Filename(FILENAME, INCR_P_LINE)                                                'Print File Name
        Call Do_Print_Calc_Title(FALSE_, INCR_P_LINE, "")

        'PHYSICAL PROPERTIES
        PRINT_Y += PRINT_LSPACE
        Call Do_Print_Notes("Supply Conditions...", FALSE_, INCR_P_LINE)
        Call Do_One_Line("  Tap/Connection Type", DAT_LST_TAP.Text, INCR_P_LINE)
        Call Do_One_Line("  Supply Pressure", DAT_PS.Text & " " & UNIT_LST_PUS.Text, INCR_P_LINE)
        Call Do_One_Line("  Elevation At Supply Location", DAT_ZS.Text & " " & UNIT_LST_ZUS.Text, INCR_P_LINE)
        ' For example, in the form's base units the factor is 1, so P1A prints unchanged.
        ' Otherwise P1A is divided by the selected unit's factor.
        Call Do_One_Line("  Atmospheric Pressure At Supply Location", Format(P1A / Calc_Fact("PUS", UNIT_LST_PUS.Text), DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS.Text, INCR_P_LINE)
        Call Do_One_Line("  Flowing Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, INCR_P_LINE)

        PRINT_Y += PRINT_LSPACE
        Call Do_One_Line("Excess Flow Valve Type", DAT_LST_EFV.Text, INCR_P_LINE)

        'Reg Station Prop.
        PRINT_Y += PRINT_LSPACE
        LBL_TXT = "  " & Get_Print_Lbl(CALC_LBL_D.Text)
        Call Do_Print_Notes("Service Line...", FALSE_, INCR_P_LINE)
        ' The label text of the pipe-size field is passed so the printed line carries the same
        ' caption the form shows.
        Call Do_Print_Pipe(DAT_LST_D.Text, "  Service Line Size/Type Code", LBL_TXT, UNIT_LST_DUS.Text, TRUE_, TRUE_, LBL_TXT, INCR_P_LINE)
        Call Do_One_Line("  Service Line Length", DAT_L.Text & " " & UNIT_LST_LUS.Text, INCR_P_LINE)

        ' The underline set by Calc_Click is the only record here of whether velocity was solved
        ' or entered.
        If CALC_LBL_VEL.Font.Underline = True Then
            Call Do_One_Line("  Maximum Velocity", DAT_VEL.Text & " " & UNIT_LST_VELUS.Text & "  [Calculated]", INCR_P_LINE)
        Else
            Call Do_One_Line("  Maximum Velocity", DAT_VEL.Text & " " & UNIT_LST_VELUS.Text & "  [Entered Limit Value]", INCR_P_LINE)
        End If

        Call Do_One_Line("  Pipe Efficiency", DAT_E.Text & " " & UNIT_LST_EUS.Text, INCR_P_LINE)
        Call Do_One_Line("  Pipe Flow Equation", DAT_LST_EQ.Text, INCR_P_LINE)

        ' The sizing options are printed only when pipe size was the unknown. For any other
        ' CALC_ITEM nothing extra is printed.
        Select Case CALC_ITEM
            Case 7
                PRINT_Y += PRINT_LSPACE
                ' Any nonzero check state, including indeterminate, counts as multiple sizes
                ' allowed.
                If CK_MULTI.CheckState <> FALSE_ Then TXT = "Composite/Multiple Pipe Sizes Were Allowed During Calculation" Else TXT = "Composite/Multiple Pipe Sizes Were Not Allowed During Calculation"
                Call Do_Print_Notes(TXT, FALSE_, INCR_P_LINE)
                Call Do_One_Line("Pipe Material For Sizing", LST_MTRL.Text, INCR_P_LINE)
                PRINT_Y += PRINT_LSPACE
                Call Do_One_Line("Selected Pipe Size", DAT_PIPESIZE.Text, INCR_P_LINE)
            Case Else

        End Select

        'Print xtra component list if one exists
        If COMP_FIT.Items.Count > 0 Then
            PRINT_Y += PRINT_LSPACE
            Call Do_Print_Notes("Additional Fittings & Components...", FALSE_, INCR_P_LINE)
            'List Comps
            For I = 0 To COMP_FIT.Items.Count - 1
                ' Items are numbered from 1 by adding 1 to the zero-based index.
                Call Do_Print_Notes(Format(I + 1) & ") " & COMP_FIT.Items.Item(I).ToString, 0.1, INCR_P_LINE)
            Next
        End If

        'OTHER
        PRINT_Y += PRINT_LSPACE
        Call Do_Print_Notes("Demand Conditions...", FALSE_, INCR_P_LINE)
        Call Do_One_Line("  Load", DAT_Q.Text & " " & UNIT_LST_QUS.Text, INCR_P_LINE)
        Call Do_One_Line("  Termination Pressure", DAT_PD.Text & " " & UNITS_P.Text, INCR_P_LINE)

        PRINT_Y += PRINT_LSPACE
        Call Do_One_Line("Riser/Termination Type", DAT_LST_RISER.Text, INCR_P_LINE)

        'CALC'D VALUES
        PRINT_Y += PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", FALSE_, INCR_P_LINE)
        Call Do_One_Line("  Total Equivalent Length", DAT_EQL.Text, INCR_P_LINE)
        Call Do_One_Line("  Total Linear Pressure Drop", DAT_DP.Text, INCR_P_LINE)
        Call Do_One_Line("  Minimum Severed Flow", DAT_QMIN_SEV.Text, INCR_P_LINE)
        Call Do_One_Line("  Minimum EFV Trip Point", DAT_MINTRIP.Text, INCR_P_LINE)
        Call Do_One_Line("  Maximum EFV Trip Point", DAT_MAXTRIP.Text, INCR_P_LINE)

        ' The colour of the result text is the only signal here. ToOle of pure red is 255, and
        ' that colour triggers the "Less Than Service Length" warning after the value.
        If ColorTranslator.ToOle(DAT_LMAX.ForeColor) = 255 Then          'Red
            SS_STR = " *** Less Than Service Length ***"
        Else
            SS_STR = ""
        End If
        Call Do_One_Line("  Maximum Protected Length", DAT_LMAX.Text & SS_STR, INCR_P_LINE)

        Call Do_One_Line("  Maximum EFV By-Pass Rate", DAT_QMAX_EFV.Text, INCR_P_LINE)
        Call Do_One_Line("  EFV Reset Time", DAT_RESET_EFV.Text, INCR_P_LINE)

        ' Selects which base properties are printed: base pressure and temperature, V, SG, PRP,
        ' the atmospheric method, ZF and the Z method. CPCV, HV and PATM are left off.
        PP.PB = True_
        PP.TB = True_
        PP.V = True_
        PP.SG = True_
        PP.CPCV = False_
        PP.HV = False_
        PP.PRP = True_
        PP.PATM = False_
        PP.PATM_METHOD = True_
        PP.ZF = True_
        PP.Z_METHOD = True_

        ' GP supplies the values and PP the selection. ZF is passed in separately.
        Call Print_Base_Props(GP, PP, FALSE_, ZF, INCR_P_LINE)

        'NOTES
        Call Do_Print_Notes_Title(INCR_P_LINE)

        PRINT_Y += PRINT_LSPACE

        ' When a calculation has completed, one note names the solved value from CALC_ITEM. Tags 9
        ' and 10 add nothing here, and velocity is reported from CALC_ITEM_2 instead.
        If CALC_DONE <> FALSE_ Then
            Select Case CALC_ITEM
                Case 1
                    Call Do_Print_Notes("The Supply (Upstream) Pressure value was calculated.", FALSE_, INCR_P_LINE)
                Case 7
                    Call Do_Print_Notes("The Service Line Inside Diameter value was calculated.", FALSE_, INCR_P_LINE)
                Case 8
                    Call Do_Print_Notes("The Service Line Length value was calculated.", FALSE_, INCR_P_LINE)
                Case 11
                    Call Do_Print_Notes("The Load value was calculated.", FALSE_, INCR_P_LINE)
                Case 12
                    Call Do_Print_Notes("The Pressure value at the Termination (Downstream) location was calculated.", FALSE_, INCR_P_LINE)
                Case 9
                Case 10
            End Select
            ' Velocity can be solved together with another item, so this note may follow the main
            ' one.
            If CALC_ITEM_2 <> FALSE_ Then Call Do_Print_Notes("The Maximum Velocity value was calculated.", FALSE_, INCR_P_LINE)
            PRINT_Y += PRINT_LSPACE
            Call Do_Print_Notes("Comments:", FALSE_, INCR_P_LINE)
            Call Do_Print_Notes("These calculations are only valid within the applicability of the selected flow equation.", 0.1, INCR_P_LINE)
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", FALSE_, INCR_P_LINE)
        End If

        'NOTES - REMAINDER
        PRINT_Y += PRINT_LSPACE
        Call Do_Print_Notes("References:", FALSE_, INCR_P_LINE)
        Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, INCR_P_LINE)
        Call Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, INCR_P_LINE)
        ' The equation reference is chosen from the item data of the selected equation, not from
        ' its display text.
        Call Do_Print_Notes("Pipe Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(DAT_LST_EQ)), 0.1, INCR_P_LINE)

        PRINT_Y += PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", FALSE_, INCR_P_LINE)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, INCR_P_LINE)
        Call Do_Print_Prgm(-INCR_P_LINE)
        'Do a DoEvents to see if there is a pending Cancel from the user to halt printing
        Application.DoEvents()

        ' DoEvents lets a pending cancel set APP_CANCEL before the page is finished. A cancel is
        ' reported as HERR -2.
        If APP_CANCEL = -1 Then
            HERR = -2
            GoTo PROC_CLOSE
        End If
        'Normal Exit

PROC_CLOSE:
        ' The whole report is one page, so HasMorePages is always cleared on exit, whether
        ' printing succeeded, was cancelled or failed.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()                                        'Close SetPrint Form

        On Error GoTo 0
        Call Set_App_Wait(FALSE_)
        Call Do_Print_Msg(HERR)

        Exit Sub

PROC_ERR:
        ' Retry re-runs the statement that failed, through Resume. Cancel records HERR -3 and
        ' jumps to the common close path, so SetPrint is still closed and the wait state is still
        ' reset.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            HERR = -3
            Resume PROC_CLOSE
        End If
        Resume
    End Sub
    ''' <summary>
    ''' The tap type is the first input, so focus starts there once the form is visible.
    ''' </summary>
    Private Sub CalcService_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        DAT_LST_TAP.Focus()
    End Sub
    ''' <summary>
    ''' Returns TRUE_ after a file is dispatched to a loader, FALSE_ when ver_str is "CANCEL", and
    ''' -1 for an unrecognised tag. Callers can use this to tell a cancelled open from an invalid
    ''' file.
    ''' </summary>
    Public Function File_Router(file_name As String, ver_str As String) As Short
        'This function routes the file request to the correct sub to process - New or OLD file sequence
        File_Router = FALSE_
        Select Case ver_str
            Case VER_NO
                ' The current and previous GC60 formats share one loader. The number tells
                ' Get_GC60 which layout to read.
                Call Get_GC60(file_name, 61)
            Case "GC60_SERV"
                Call Get_GC60(file_name, 60)                'For Calc screen Services form only
            Case "GC51_SERV"
                ' For example, a "GC51_SERV" file calls Get_GC50 with 1, and a "GC50_SERV" file
                ' passes FALSE_, so the same loader reads both GC50 variants.
                Call Get_GC50(file_name, 1)                 'ADD SHELL # NUM to SHIFT GC50 -> GC51
            Case "GC50_SERV"
                Call Get_GC50(file_name, FALSE_)            'FOR SERVICE LINE, SHELL_NUM IS FALSE_ FOR ORG GC50 (DON'T SHIFT)
            ' Cancel leaves the return value at FALSE_ and loads nothing.
            Case "CANCEL"
                GoTo PROC_EXIT
            Case Else                                       'Invalid GCALC File
                File_Router = -1
                GoTo PROC_EXIT
        End Select

        ' Reached only after one of the four loader calls.
        File_Router = TRUE_

PROC_EXIT:
        Exit Function
    End Function


    ''' <summary>
    ''' The button opens the form's own context menu at the sender control.
    ''' </summary>
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' A fresh CalcService is created, and Open_Duplicate_Form receives both this form and the new
    ''' one to set it up.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim I As New CalcService
        Call Open_Duplicate_Form(Me, I)
    End Sub
End Class
