Partial Class CalcLowering
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Choosing a method resets CALC_OK to 0 and reads the selected item's data value. A value of 0
    ''' lays the form out for an in-service pipe and 1 for out-of-service, and any other value keeps
    ''' the current layout. In every case the form is cleared afterwards, so no result from the
    ''' previous method stays on screen.
    ''' </summary>
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        CALC_OK = 0
        CALC_METHOD = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        Select Case CALC_METHOD
            Case 0 : Setup_In_Service()
            Case 1 : Setup_Out_Of_Service()
        End Select
        Clear_Form()
    End Sub

    ''' <summary>
    ''' The chosen temperature unit is copied into the UNITS_TO label, and any shown result is
    ''' cleared because it was computed in the old unit.
    ''' </summary>
    Private Sub UNIT_inst_temp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        UNITS_TO.Text = UNIT_LST_TUS.Text
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Same pattern for the stress unit: UNITS_BSTRESS mirrors the list text and results are
    ''' cleared.
    ''' </summary>
    Private Sub UNIT_LST_max_op_stress_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        UNITS_BSTRESS.Text = UNIT_LST_PUS.Text
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Passes the current density value and unit to the SelectData dialog through the shared
    ''' SET_SELECT_* variables, shows it modally, and reads the chosen value and unit back the same
    ''' way. A nonzero APP_CANCEL leaves both fields untouched and skips CK_Calc.
    ''' </summary>
    Private Sub CMD_MTRL_DENSITY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_PMD.Click
        SET_SELECT_VAL = DAT_RHOMTRL.Text
        SET_SELECT_UNIT = UNIT_LST_RHOUS.Text
        SET_SELECT_STYLE = 5        'list of material densities
        SelectData.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub
        DAT_RHOMTRL.Text = SET_SELECT_VAL
        FNCT_LIST.Set_List(UNIT_LST_RHOUS, SET_SELECT_UNIT)
        CK_Calc()
    End Sub

    ''' <summary>
    ''' Each grid button first saves the open cell editor, so its text is written to the cell
    ''' recorded in EDIT_ROW before rows shift and that index points elsewhere.
    ''' </summary>
    Private Sub IMG_ADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_ADD.Click
        Hide_Edit(1)    'force save of previous edits
        Add_Record(0)   'option = 0 = add
    End Sub

    Private Sub IMG_INSERT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_INSERT.Click
        Hide_Edit(1)    'force save of previous edits
        Add_Record(1)   'option = 1 = insert
    End Sub

    Private Sub IMG_DEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_DEL.Click
        Hide_Edit(1)    'force save of previous edits
        Del_Record()
    End Sub
    ''' <summary>
    ''' Adds a blank profile row and opens the cell editor on its first cell. A nonzero STYLE
    ''' inserts at the current row's index, which pushes the current row down, so the new row sits
    ''' above it; zero appends after the last row. Without a current row, inserting appends instead.
    ''' </summary>
    Public Sub Add_Record(ByRef STYLE As Short)
        Dim ROW As Short
        Dim can_edit As Short
        With GRD_EXPROFILE
            If STYLE <> 0 AndAlso .CurrentRow IsNot Nothing Then   'insert record
                ROW = .CurrentRow.Index
                .Rows.Insert(ROW, 1)
                If ROW > 0 Then can_edit = ROW - 1 Else can_edit = 1
            Else            'add at end
                can_edit = .RowCount - 1
                ' RowCount is read before Add, so it equals the new row's index; with 4 rows the
                ' new one is row 4.
                ROW = .RowCount
                .Rows.Add()
            End If
            ' Making the new first cell current is what Place_Edit uses to position the editor and
            ' set EDIT_ROW and EDIT_COL.
            .CurrentCell = .Rows(ROW).Cells(0)
            ' Set after the caller's Hide_Edit, which reset CHANGE_MADE to 0, so the added row
            ' still counts as a change.
            CHANGE_MADE = 1
            SKIP_CLICK = 0
            Place_Edit(GRD_EXPROFILE, DAT_EXPROF)
        End With
    End Sub

    ''' <summary>
    ''' Removes whichever row is current, and does nothing when there is none. EDIT_ROW is not adjusted
    ''' here, which is why IMG_DEL saves and hides the editor first.
    ''' </summary>
    Public Sub Del_Record()
        If GRD_EXPROFILE.CurrentRow Is Nothing Then Exit Sub
        GRD_EXPROFILE.Rows.RemoveAt(GRD_EXPROFILE.CurrentRow.Index)
        CHANGE_MADE = 1
    End Sub
    ''' <summary>
    ''' Shows the temperature and XCOEFF inputs with their unit lists, re-enables the profile tab,
    ''' restores normal grid text colour and shows the station option.
    ''' </summary>
    Public Sub Setup_In_Service()
        LBL_XCOEFF.Visible = True
        LBL_TI.Visible = True
        LBL_TO.Visible = True
        DAT_XCOEFF.Visible = True
        DAT_TI.Visible = True
        DAT_TO.Visible = True
        UNIT_LST_XUS.Visible = True
        UNIT_LST_TUS.Visible = True
        UNIT_LST_SUS.Visible = True
        UNITS_TO.Visible = True
        CMD_SEL_XC.Visible = True
        TB_PROFILE.Enabled = True
        GRD_EXPROFILE.ForeColor = SystemColors.ControlText
        CK_STA.Visible = True
    End Sub
    ''' <summary>
    ''' Out of service, the temperature inputs are hidden and the profile grid is greyed with its
    ''' selection cleared. The profile tab is disabled and the station option is unchecked and
    ''' hidden.
    ''' </summary>
    Public Sub Setup_Out_Of_Service()
        LBL_XCOEFF.Visible = False
        LBL_TI.Visible = False
        LBL_TO.Visible = False
        DAT_XCOEFF.Visible = False
        DAT_TI.Visible = False
        DAT_TO.Visible = False
        UNIT_LST_XUS.Visible = False
        UNIT_LST_TUS.Visible = False
        UNIT_LST_SUS.Visible = False
        UNITS_TO.Visible = False
        CMD_SEL_XC.Visible = False
        ' Hide_Edit(0) discards any text still in the cell editor rather than writing it into a
        ' grid that is about to be disabled.
        Hide_Edit(0)
        With GRD_EXPROFILE
            .ForeColor = SystemColors.GrayText
            .ClearSelection()
        End With
        TB_PROFILE.Enabled = False
        CK_STA.Visible = False
        ' Unchecking raises CK_STA_CheckStateChanged, which hides the station field and clears the
        ' form.
        CK_STA.Checked = False
    End Sub
    Private Sub OPT_curve_stress_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OPT_Selected()
    End Sub

    Private Sub OPT_DEPTH_VAL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OPT_Selected()
    End Sub
    ''' <summary>
    ''' Visibility of the grid and its add, insert, delete and clear controls follows CK_HORIZONTAL:
    ''' all are hidden when it is checked and shown otherwise.
    ''' </summary>
    Public Sub OPT_Selected()
        If CK_HORIZONTAL.Checked Then
            GRD_EXPROFILE.Visible = False
            IMG_ADD.Visible = False
            IMG_INSERT.Visible = False
            IMG_DEL.Visible = False
            CMD_CLEAR_PROF.Visible = False
        Else
            GRD_EXPROFILE.Visible = True
            IMG_ADD.Visible = True
            IMG_INSERT.Visible = True
            IMG_DEL.Visible = True
            CMD_CLEAR_PROF.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Adds two terms into the critical buckling stress. SCB depends only on the
    ''' deflection-to-length ratio, which has no unit, so the feet values are used directly; Kz uses
    ''' the inch values. All arguments are only read, despite ByRef.
    ''' </summary>
    Public Function Compute_Sc(ByRef D As Single, ByRef t As Single, ByRef E As Single, ByRef current_l As Single, ByRef current_def As Single, ByRef roef As Single, ByRef roem As Single) As Single
        Dim K1 As Single
        Dim Kz As Single
        Dim SCB As Single

        Dim SCM As Single
        Dim a As Single
        Dim Z As Single
        Dim Y As Single
        Dim K As Single

        Dim Deft As Single
        Dim l As Single

        ' convert deflection(feet) and length(feet) to inches
        Deft = current_def * 12.0
        ' Because K/Z equals D/2, Kz reduces to 16·E·D·Deft/l². For D = 12, E = 29,000,000 and a 1
        ' ft deflection over 100 ft, Kz = 16·29e6·12·12/1200² = 46,400 and SCB = 2.67·29e6·0.01² ≈
        ' 7,743, giving about 54,143. A zero length divides by zero, which for Single yields
        ' Infinity or NaN instead of raising an error.
        l = current_l * 12
        '       DATE: 6-20-03
        '       Purpose:    this function computes the critical buckling stress from the pipe parameters
        '                   D = outside diameter of pipe
        '                   t = pipe wall thickness
        '                   E = pipe steel modulus of elasticity
        '                       l = current length of pipeline (in)
        '                       Deft = current deflection of pipeline (in)
        '                       roef = specific weight of soil (lb/in3)
        '                       roem = specific weight of pipeline material (lb/in3)
        '       Formulas used:
        '               from ASME B31G 1991 FORMS    pages 18 to 20

        '       compute pipe inside diameter (in)
        a = D - 2 * t
        '       compute moment of inertia (in4)
        Y = D ^ 4 - (a ^ 4)
        '       compute section modulus  (in3)
        Z = .098175 * Y / D
        '       compute moment of inertia  (in4)
        K = .049087 * Y     '(in4)
        '       compute bending moment in the pipeline  (lb-in)
        K1 = (384 * E * K * Deft) / (l ^ 4)
        '       compute compressive stress due to shortening in the pipeline (psi)
        Kz = (K1 * l ^ 2) / (12 * Z)
        '       compute bending stress in the pipeline (psi)
        SCB = 2.67 * E * (current_def / current_l) ^ 2
        '       compute the critical buckling stress (psi)
        SCM = SCB + Kz

        ' With D = 12 and t = 0.5, a = 11, Y = 20736 − 14641 = 6095, Z ≈ 49.87 and K ≈ 299.2.
        Compute_Sc = SCM
    End Function

    Private Sub IMG_COPY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Save_To_Clipboard()
    End Sub

    Private Sub IMG_PASTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Paste_From_Clipboard(TBL_IDX)
    End Sub

    ''' <summary>
    ''' Builds tab-separated text from the lowered-profile grid and replaces the clipboard contents
    ''' with it. The text is a header line from the first two column titles, then one line per row
    ''' holding the visible cells.
    ''' </summary>
    Public Sub Save_To_Clipboard()
        Dim COL As Short
        Dim ROW As Short
        Dim result As String = ""
        My.Computer.Clipboard.Clear()
        With GRD_LOPROFILE
            Set_App_Wait(-1)
            ' save the column header values
            result = .Columns(0).HeaderText
            result = result & vbTab & .Columns(1).HeaderText & LINEFEED
            For ROW = 0 To .RowCount - 1
                ' save all of the cell values
                For COL = 0 To .ColumnCount - 2
                    ' Hidden columns are skipped entirely, so the copied text has no empty field
                    ' for them.
                    If .Columns(COL).Visible Then result = result & .Rows(ROW).Cells(COL).Value & vbTab
                Next
                ' After the inner For loop ends, COL holds ColumnCount − 1, so this handles the
                ' last column and ends the line with LINEFEED instead of a tab. If that column is
                ' hidden, the line ends with the previous cell's tab followed by LINEFEED.
                If .Columns(COL).Visible Then
                    result = result & .Rows(ROW).Cells(COL).Value & LINEFEED
                Else
                    result = result & LINEFEED
                End If
            Next
        End With
        My.Computer.Clipboard.SetText(result)
        Set_App_Wait(0)
        MsgBox("The Stationing Has Been Saved To The Clipboard.", vbInformation + vbOKOnly, "LantaNia Message...")
    End Sub


    ''' <summary>
    ''' Reads clipboard text and inserts one grid row per line into GRD_EXPROFILE. The first line
    ''' goes to row 0 and each later line goes just below the previous one, so existing rows end up
    ''' beneath the pasted block. Only the first line's field count is checked against the grid.
    ''' </summary>
    Public Sub Paste_From_Clipboard(ByRef IDX As Short)
        Dim RESPONSE As String
        Dim CLIP_ALL As String
        Dim CLIP_VAL As String
        Dim CLIP_POS As Integer
        Dim CLIP_MORE As Short
        Dim COL As Short
        Dim ROW As Short
        Dim K As Short
        Dim FIRST As Short
        Dim TAB_LEN As Short
        ' TAB_POSITION(K) holds the character position of the K-th tab in the current line. The
        ' entry after the last tab holds the line length, which marks the end of the final field.
        Dim TAB_POSITION(100) As Short
        Dim NEXT_CHK As Short

        With GRD_EXPROFILE
            CLIP_ALL = ""           'load clipboard into table
            CLIP_MORE = 0           'flag to continue loading rows
            ROW = 0                 'start with row 0
            FIRST = 1               'need to check for number of fields
            Set_App_Wait(-1)
            On Error Resume Next
            CLIP_ALL = My.Computer.Clipboard.GetText()       'load everthing from the clipboard
            If String.IsNullOrEmpty(CLIP_ALL) Then
                MsgBox("The Clipboard Is Empty.", vbCritical + vbOKOnly, "LantaNia Warning...")
            Else
                With GRD_EXPROFILE
                    Do
                        CLIP_POS = InStr(CLIP_ALL, LINEFEED)     'find the linefeed character
                        If CLIP_POS Then    'are there any more records to paste
                            CLIP_VAL = Left_Str(CLIP_ALL, CLIP_POS - 1)   'grab the first value line
                            ' The line is taken up to the separator match, and the remainder
                            ' starts two characters past the match's first character.
                            CLIP_ALL = Mid(CLIP_ALL, CLIP_POS + 2)       'now load the rest
                            CLIP_MORE = 1   'more to come
                        Else
                            ' A final line without a trailing separator is still pasted; when
                            ' nothing remains, the loop ends.
                            If Len(CLIP_ALL) Then
                                CLIP_VAL = CLIP_ALL    'no return need to get last record
                            Else
                                Exit Do
                            End If
                            CLIP_MORE = 0   'no more after this time
                        End If
                        '***** Check For Number Of Columns
                        COL = 0
                        For NEXT_CHK = 1 To Len(CLIP_VAL)
                            'find the tab character
                            If Mid(CLIP_VAL, NEXT_CHK, 1) = vbTab Then
                                COL = COL + 1   'next character
                                TAB_POSITION(COL) = NEXT_CHK
                            End If
                        Next
                        '***** we have a string of data
                        COL = COL + 1    'Number Of Columns Copied
                        TAB_POSITION(COL) = Len(CLIP_VAL)
                        If FIRST Then
                            FIRST = 0   'only need to check for number of columns once
                            ' If the first line's field count differs from the grid's column
                            ' count, answering no stops before any row is inserted. Answering yes
                            ' pastes every line without checking them again.
                            If COL <> .ColumnCount Then
                                RESPONSE = MsgBox("The Number Of Columns To Be Pasted (Inserted) Is Different Than The Number Of Columns In The Current Table - Continue...",
                                                  vbYesNo + vbQuestion + vbDefaultButton2, "LantaNia Warning...")
                                If RESPONSE = vbNo Then Exit Do
                            End If
                        End If
                        .Rows.Insert(ROW)
                        TAB_LEN = 1     'tab position pointer
                        ' Fields are cut between tabs. For "12<tab>3.5" the tab is at 3 and the
                        ' length is 6, so field 1 is Mid(1, 2) = "12". TAB_LEN then becomes 4, and
                        ' the last field is Mid(4, 6 − 3) = "3.5".
                        For K = 1 To COL
                            If K = COL Then
                                .Rows(ROW).Cells(K - 1).Value = Mid(CLIP_VAL, TAB_LEN, TAB_POSITION(K) - (TAB_LEN - 1))
                            Else
                                .Rows(ROW).Cells(K - 1).Value = Mid(CLIP_VAL, TAB_LEN, TAB_POSITION(K) - TAB_LEN)
                                TAB_LEN = TAB_POSITION(K) + 1
                            End If
                        Next K
                        ROW = ROW + 1
                        ' CLIP_MORE = 0 means no separator followed the line just pasted, so it
                        ' was the last one.
                        If CLIP_MORE = 0 Then Exit Do
                    Loop While (1)
                End With
                CHANGE_MADE = 1 'changes were made
            End If
            Set_App_Wait(0)
            On Error GoTo 0
        End With

    End Sub

    ''' <summary>
    ''' Removes every profile row and clears the results.
    ''' </summary>
    Private Sub CMD_CLEAR_PREV_EXST_GRD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLEAR_PROF.Click
        GRD_EXPROFILE.Rows.Clear()
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Empties the first three series and keeps their settings for the next plot; the chart must
    ''' have at least three series.
    ''' </summary>
    Public Sub Clear_Chart()
        With GRF_PIPE_PROFILE
            .Series(0).Points.Clear()
            .Series(1).Points.Clear()
            .Series(2).Points.Clear()
        End With
    End Sub
    ''' <summary>
    ''' With the chart hidden, the copy and save menu items for both the chart and the stationing
    ''' are disabled, and LBL_NOGRAPH shows in its place.
    ''' </summary>
    Public Sub Hide_Chart()
        GRF_PIPE_PROFILE.Visible = False
        LBL_NOGRAPH.Visible = True
        MENU_COPY_GRF.Enabled = False
        MENU_SAVE_GRF.Enabled = False
        MENU_COPY_STA.Enabled = False
        MENU_SAVE_STA.Enabled = False
    End Sub
    ''' <summary>
    ''' One station unit list drives both the obstruction unit label and the station unit label.
    ''' </summary>
    Private Sub UNIT_LST_ST_INTRVL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_STAUS.SelectedIndexChanged
        UNIT_PIPE_OBST.Text = UNIT_LST_STAUS.Text
        UNITS_STA.Text = UNIT_LST_STAUS.Text
        Clear_Form()
    End Sub
    ''' <summary>
    ''' HitTest is called through an Object, so chartelementtype, pointindex and series are resolved
    ''' by name at run time. The tooltip shows a point's Tag only when the element type is 16 and a
    ''' point index is reported.
    ''' </summary>
    Private Sub GRF_PIPE_PROFILE_GetToolTipText(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles GRF_PIPE_PROFILE.GetToolTipText
        Dim pos As Object = GRF_PIPE_PROFILE.HitTest(e.X, e.Y)
        If pos.chartelementtype = 16 Then
            If pos.pointindex <> -1 Then
                e.Text = pos.series.points(pos.pointindex).tag
            End If
        End If
    End Sub
    ''' <summary>
    ''' Style 0 turns a plain station number into "hundreds + remainder" form and wraps negatives in
    ''' parentheses. Any other style turns "A + B" text back into digits for calculation; text
    ''' without "+" is returned unchanged.
    ''' </summary>
    Public Function Station_Format_rev1(ByRef station As String, Optional style As Short = 0) As String
        Dim SCRATCH As Single
        Dim SCRATCH1 As Single
        Dim IDX As Integer
        Dim result As String = ""

        Select Case style
            Case 0      'from ([+/-]XX.XX) to XXX+XX.XX
                ' For 1234.5, SCRATCH1 = 34.5 and IDX = 12, giving "12 + 34.50". For −250 the
                ' value is made positive first, giving "(2 + 50.00)".
                SCRATCH = CVal(station)
                If SCRATCH < 0 Then
                    SCRATCH = -SCRATCH
                    SCRATCH1 = Math.Abs(SCRATCH Mod 100)
                    IDX = Math.Floor(SCRATCH / 100)
                    result = "(" & Format(Math.Abs(IDX), "0") & " + " & Format(SCRATCH1, "00.00") & ")"
                Else
                    SCRATCH1 = Math.Abs(SCRATCH Mod 100)
                    IDX = Math.Floor(SCRATCH / 100)
                    result = Format(IDX, "0") & " + " & Format(SCRATCH1, "00.00")
                End If
            Case Else   'from XXX+XX.XX to ([+/-]XX.XX) used for calculations
                ' "12 + 5" has "+" at position 4. The left part "12 " trims to 12, the right part
                ' " 5" becomes 5 and is padded by "00", so the result is "1205". CInt rounds each
                ' part to a whole number, half to even, so "34.50" becomes 34.
                IDX = InStr(station, "+")
                If IDX Then
                    SCRATCH = CInt(Trim(Strings.Left(station, IDX - 1)))
                    SCRATCH1 = CInt(Trim(Strings.Right(station, station.Length - IDX)))
                    result = Format(SCRATCH, "0") & Format(SCRATCH1, "00")
                Else
                    result = station
                End If
        End Select
        Return result
    End Function

    ''' <summary>
    ''' The station field and its unit label follow the check box, and results are cleared either
    ''' way.
    ''' </summary>
    Private Sub CK_STA_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK_STA.CheckStateChanged
        If CK_STA.Checked Then
            DAT_STATION.Visible = True
            UNITS_STA.Visible = True
        Else
            DAT_STATION.Visible = False
            UNITS_STA.Visible = False
        End If
        Clear_Form()
    End Sub


    ''' <summary>
    ''' Checking CK_HORIZONTAL forces depth entry: OPT_DEPTH is checked, elevation is disabled, the
    ''' station option is unchecked and hidden, and the profile grid is greyed with pasting
    ''' disabled. Unchecking restores the controls but leaves the depth choice and CK_STA as they
    ''' are.
    ''' </summary>
    Private Sub CK_HORIZONTAL_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CK_HORIZONTAL.CheckStateChanged
        If CK_HORIZONTAL.Checked Then
            ' Unchecking raises CK_STA's own handler, which hides DAT_STATION and UNITS_STA and
            ' clears the form.
            CK_STA.Checked = False
            CK_STA.Visible = False
            DAT_STATION.Visible = False
            UNITS_STA.Visible = False
            With GRD_EXPROFILE
                .ForeColor = SystemColors.GrayText
                .ClearSelection()
            End With
            TB_PROFILE.Enabled = False
            ' Checking OPT_DEPTH runs its handler, which relabels the depth field and clears the
            ' form whenever the check actually changes.
            OPT_DEPTH.Checked = True
            OPT_ELEV.Enabled = False
            MENU_PASTE_PROF.Enabled = False
        Else
            CK_STA.Visible = True
            TB_PROFILE.Enabled = True
            GRD_EXPROFILE.ForeColor = SystemColors.ControlText
            OPT_ELEV.Enabled = True
            MENU_PASTE_PROF.Enabled = True
        End If
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Every context-menu item is hidden first, and then the shown tab turns on only its own items:
    ''' paste on tab 2, stationing copy and save on tab 3, chart copy and save on tab 4. Focus then
    ''' moves to the tab's first input.
    ''' </summary>
    Private Sub TB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB.SelectedIndexChanged
        MENU_COPY_GRF.Visible = False
        MENU_COPY_STA.Visible = False
        MENU_SAVE_GRF.Visible = False
        MENU_SAVE_STA.Visible = False
        MENU_PASTE_PROF.Visible = False
        Select Case TB.SelectedIndex
            Case 0
                DAT_LST_OD.Focus()
            Case 1
                DAT_ZPIPE.Focus()
            Case 2
                ' When DAT_DSTRESS is hidden, focus goes to CK_HORIZONTAL instead, because a
                ' hidden control cannot take focus.
                If DAT_DSTRESS.Visible Then
                    DAT_DSTRESS.Focus()
                Else
                    CK_HORIZONTAL.Focus()
                End If
                MENU_PASTE_PROF.Visible = True
            Case 3
                CMD_NEXT4.Focus()
                MENU_COPY_STA.Visible = True
                MENU_SAVE_STA.Visible = True
            Case 4
                CMD_NEXT5.Focus()
                MENU_COPY_GRF.Visible = True
                MENU_SAVE_GRF.Visible = True
        End Select
    End Sub

    Private Sub CalcLowering_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LST_METHOD.Focus()
    End Sub

    ''' <summary>
    ''' Writes the editor's text back to the grid when SAVE_OK is nonzero, while zero discards the
    ''' typed text. In both cases the editor is hidden and CHANGE_MADE is reset to 0.
    ''' </summary>
    Public Sub Hide_Edit(ByRef SAVE_OK As Short)
        With GRD_EXPROFILE
            Dim DAT As Object = DAT_EXPROF
            ' Saving must happen while the editor is still visible, because Save_Edit only copies
            ' text from a visible editor.
            If SAVE_OK Then Save_Edit(GRD_EXPROFILE, DAT)
            On Error Resume Next
            DAT.Visible = False
            CHANGE_MADE = 0
            On Error GoTo 0
        End With
    End Sub
    ''' <summary>
    ''' EDIT_ROW and EDIT_COL, set by Place_Edit, pick the target cell, and a negative EDIT_ROW
    ''' means no cell has been placed. Text is copied only while the editor is visible, so a second
    ''' hide does not write again.
    ''' </summary>
    Public Sub Save_Edit(ByVal GRD As DataGridView, ByVal DAT As Object)
        Dim NEW_VAL As String
        If EDIT_ROW < 0 Then Exit Sub
        With GRD
            If DAT.Visible Then
                NEW_VAL = DAT.Text
                .Rows(EDIT_ROW).Cells(EDIT_COL).Value = MakeStr(NEW_VAL)
            End If
        End With
        ' DoEvents processes pending window messages before returning, letting the grid repaint
        ' the new value.
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Moves the floating editor over the grid's current cell, loads that cell's value, and focuses
    ''' it with all text selected so typing replaces the value. The cell rectangle is relative to
    ''' the grid, so adding the grid's Left and Top assumes the editor and grid share a parent.
    ''' </summary>
    Private Sub Place_Edit(ByVal GRD As DataGridView, ByVal DAT As Object)
        Dim RECT As Rectangle
        Dim cell As DataGridViewCell
        With GRD
            cell = .CurrentCell
            ' These indexes are the cell Save_Edit writes to and the position Next_Cell advances
            ' from.
            EDIT_ROW = cell.RowIndex
            EDIT_COL = cell.ColumnIndex
            RECT = .GetCellDisplayRectangle(EDIT_COL, EDIT_ROW, True)
            With DAT
                On Error Resume Next            'DON'T IF AREA HIDDEN
                .Left = RECT.Location.X + GRD.Left
                .Top = RECT.Location.Y + GRD.Top
                .Width = RECT.Width
                On Error GoTo 0
                .Text = cell.Value
                .SelectionStart = 0
                .SelectionLength = 32000
                .Visible = True
                .Focus()
            End With
        End With
    End Sub

    Private Sub GRD_EXPROFILE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD_EXPROFILE.CellClick
        Hide_Edit(1)    'force save of previous edits
        ' Clicking a header (row index −1) saves and hides the editor without opening a new one.
        If e.RowIndex >= 0 Then Place_Edit(GRD_EXPROFILE, DAT_EXPROF)
    End Sub

    Private Sub GRD_EXPROFILE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GRD_EXPROFILE.CellFormatting
        With sender.ROWS(e.RowIndex).CELLS(e.ColumnIndex)
            ' Editable cells get the hint tooltip each time they are formatted; read-only cells
            ' keep whatever tooltip they have.
            If .readonly = False Then .TOOLTIPTEXT = "Select A Cell To Edit A Value"
        End With
    End Sub

    ''' <summary>
    ''' Tab leaves the grid for the next control in tab order, and Shift+Tab for the previous one,
    ''' instead of moving between cells. Enter is marked handled so the grid does not move down a
    ''' row, and arrow keys fall into the empty case and keep their default behaviour.
    ''' </summary>
    Private Sub GRD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GRD_OTHER.KeyDown, GRD_LOPROFILE.KeyDown, GRD_EXPROFILE.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab
                If e.Shift Then
                    Me.SelectNextControl(sender, False, True, True, True)
                Else
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
                e.Handled = True
            Case Keys.Enter : e.Handled = True
            Case Keys.Left To Keys.Down
        End Select
    End Sub

    Private Sub GRD_EXPROFILE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD_EXPROFILE.KeyPress
        Dim KEY_PRESS As Short
        KEY_PRESS = Form_Key_Press_Clear(Me, e, False)
        ' When Form_Key_Press_Clear reports Enter, the editor opens on the current cell through
        ' the same handler a click uses.
        If KEY_PRESS <> Keys.Enter Then Exit Sub
        GRD_EXPROFILE_CellClick(sender, New DataGridViewCellEventArgs(GRD_EXPROFILE.CurrentCell.ColumnIndex, GRD_EXPROFILE.CurrentCell.RowIndex))
    End Sub

    Private Sub GRD_EXPROFILE_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles GRD_EXPROFILE.Scroll
        ' The editor's position is fixed to the cell rectangle at placement, so scrolling would
        ' leave it over the wrong cell; saving and hiding keeps the grid and editor in step.
        Hide_Edit(1)
    End Sub

    ''' <summary>
    ''' Tab saves and moves focus on. Enter is marked handled here without suppressing KeyPress,
    ''' where the save-and-advance happens.
    ''' </summary>
    Private Sub DAT_EXPROF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DAT_EXPROF.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab
                Hide_Edit(1)
                Me.SelectNextControl(sender, True, True, True, True)
                e.Handled = True
            Case Keys.Enter : e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Enter saves and moves to the next cell, while Escape hides the editor and drops what was
    ''' typed. CHANGE_MADE is set on every key, though both Hide_Edit calls set it back to 0.
    ''' </summary>
    Private Sub DAT_EXPROF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_EXPROF.KeyPress
        Dim KEY_PRESS As Short
        CHANGE_MADE = 1         'assume changes were made
        KEY_PRESS = Form_Key_Press_Clear(Me, e, 1)   '1 - allow decimal point
        Select Case KEY_PRESS
            Case Keys.Enter
                Hide_Edit(1)
                Next_Cell(GRD_EXPROFILE, EDIT_ROW, EDIT_COL)
            Case Keys.Escape
                Hide_Edit(0)
        End Select
    End Sub

    ''' <summary>
    ''' Moves one cell to the right, wrapping from the last column to the first cell of the next
    ''' row; at the last row, a row is appended first. With 3 columns and 5 rows, leaving (4, 2)
    ''' appends row 5 and moves to (5, 0), while leaving (1, 0) moves to (1, 1). The column test
    ''' reads the grid's current cell.
    ''' </summary>
    Public Sub Next_Cell(ByVal GRD As DataGridView, ByVal ROW As Short, ByVal COL As Short)
        Dim cel As DataGridViewCell
        With GRD
            If .CurrentCell.ColumnIndex = .ColumnCount - 1 Then
                If ROW = GRD.RowCount - 1 Then
                    Add_Record(0)
                End If
                ' After an append, Add_Record has already opened the editor on the new row;
                ' otherwise only the current cell changes here.
                cel = .Item(0, ROW + 1)
            Else
                cel = .Item(COL + 1, ROW)
            End If
            .CurrentCell = cel
        End With
    End Sub

    Private Sub DAT_EXPROF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Leaving the editor for any other control saves its text, so clicking elsewhere keeps the
    ''' typed value.
    ''' </summary>
    Private Sub DAT_EXPROF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_EXPROF.LostFocus
        Hide_Edit(1)
    End Sub

    Private Sub OPT_DEPTH_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_DEPTH.CheckedChanged
        ' Acts only when this option becomes checked, so being unchecked changes nothing; the
        ' field label follows the choice and results are cleared.
        If sender.checked Then
            LBL_ZPIPE.Text = "Desired Pipe Depth:"
            Clear_Form()
        End If
    End Sub

    Private Sub OPT_ELEV_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPT_ELEV.CheckedChanged
        If sender.checked Then
            LBL_ZPIPE.Text = "Desired Pipe Elevation:"
            Clear_Form()
        End If
    End Sub

    Private Sub OPT_ELEV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles OPT_ELEV.KeyPress, OPT_DEPTH.KeyPress
        ' Both options pass key presses through Form_Key_Press_Clear, and its return value is not
        ' used.
        Form_Key_Press_Clear(Me, e, True)
    End Sub

    ''' <summary>
    ''' Rounds the chart's Y limits outward to whole multiples of the power of ten at or below the
    ''' data range. For y_min 3.2 and y_max 47.9, the range 44.7 gives MAG 1 and Y_LARGE 10, so the
    ''' axis runs from 0 to 50. The ByRef arguments are not changed.
    ''' </summary>
    Public Sub Calc_Y_Axis_rev1(ByRef y_min As Double, ByRef y_max As Double)
        Dim Y_RANGE As Double
        Dim MAG As Integer
        Dim INCR As Double
        Dim Y_LARGE As Double
        Dim YMAX As Double
        Dim YMIN As Double
        Dim N_DIV As Double = 5
        Dim MIN_INC As Double = 1

        On Error Resume Next
        Y_RANGE = y_max - y_min
        MAG = Math.Floor(FNCT_CALC.Log10(Y_RANGE))
        Y_LARGE = 10 ^ MAG
        YMAX = Math.Ceiling(y_max / Y_LARGE) * Y_LARGE
        YMIN = Math.Floor(y_min / Y_LARGE) * Y_LARGE

        'now compute the increment of the data
        Y_RANGE = YMAX - YMIN
        INCR = Y_RANGE / N_DIV

        With GRF_PIPE_PROFILE.ChartAreas(0)
            .AxisY.Minimum = YMIN
            .AxisY.Maximum = YMAX
        End With
        On Error GoTo 0
    End Sub

    Private Sub CMD_CON_MEN_Click_rev1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        ' The button opens CON_MEN through Show_Context_Menu, passing itself as the sender.
        Show_Context_Menu(CON_MEN, sender)
    End Sub

End Class
