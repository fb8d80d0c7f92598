Partial Class CalcRlfSys
    Inherits System.Windows.Forms.Form

    'Global Finals
    Private Const VER_NO As String = "GC61_RSS" ' File Version


    Public Sub Print_Schematic(ByRef DAT_OK As Short, ByRef PG_CNT As Short)

        APP_CANCEL = 0
        Dim T_CNT As Short = 0 'Temp Counter (Loops)
        ' PREF(4) is held in APP_TMP and set to zero while the schematic is printed.
        Dim APP_TMP As Short = PREF(PREF_IDX_FLASH_SCHEMATIC) 'Save Array Setting
        PREF(PREF_IDX_FLASH_SCHEMATIC) = 0

        TB_SelectedIndexChanged(TAB, New System.EventArgs()) 'TRICK: Resizes ALT Tabs to Fit Correct Position
        Application.DoEvents()
        Dim PRT_WID As Single = FRM_SCHE.Width
        Dim PRT_HI As Single
        ' One scale factor maps form units to page units for lines, labels and image alike; for
        ' example a 400 wide frame on a 700 wide page gives 1.75, so a 200 high frame needs 350 on
        ' the page.
        Dim SCAL As Single = PG_WID / PRT_WID
        PRT_HI = FRM_SCHE.Height * SCAL
        ' The page break is decided from the scaled frame height before anything is drawn, so the
        ' whole schematic stays on one page.
        If PRINT_Y + PRT_HI >= CKLEN Then
            Do_New_Page(PG_CNT) 'NEW PAGE
        End If

        Dim STR_CLC As String
        Dim STR_VAL As String
        Dim STR_STK As String

        Dim X_MARG As Single
        Dim Y_MARG As Single
        Dim Y_TAB As Single
        Dim BX_LCH As Single
        Dim BX_WCH As Single

        Dim PRT_PEN As System.Drawing.Pen
        Dim PRT_PEN_FONT As System.Drawing.Font

        Do_Print_Section_Title("Schematic...", PG_CNT, 1)
            X_MARG = PG_LMARG 'Shift Left
            ' Every scaled control position is offset by this margin pair, which puts the drawing
            ' one line below the section title.
            Y_MARG = PRINT_Y + PRINT_LSPACE 'Shift Down

            PRT_PEN = New System.Drawing.Pen(System.Drawing.Brushes.Black, 0)
            PRT_PEN.Color = LN_UPIPE.BorderColor
            PRT_PEN.Width = LN_UPIPE.BorderWidth * SCAL
            PRINT_EVENT.Graphics.DrawLine(PRT_PEN, LN_UPIPE.X1 * SCAL + X_MARG, LN_UPIPE.Y1 * SCAL + Y_MARG, LN_UPIPE.X2 * SCAL + X_MARG, LN_UPIPE.Y2 * SCAL + Y_MARG)
            PRT_PEN.Color = LN_STACK.BorderColor
            PRT_PEN.Width = LN_STACK.BorderWidth * SCAL
            PRINT_EVENT.Graphics.DrawLine(PRT_PEN, LN_STACK.X1 * SCAL + X_MARG, LN_STACK.Y1 * SCAL + Y_MARG, LN_STACK.X2 * SCAL + X_MARG, LN_STACK.Y2 * SCAL + Y_MARG)

            PRT_PEN.Color = LN_SENSE1.BorderColor
            ' A zero-width GDI+ pen draws a one-pixel hairline at any scale, so the sense lines
            ' stay thin while the pipe and stack lines keep their scaled border widths.
            PRT_PEN.Width = 0
            PRINT_EVENT.Graphics.DrawLine(PRT_PEN, LN_SENSE1.X1 * SCAL + X_MARG, LN_SENSE1.Y1 * SCAL + Y_MARG, LN_SENSE1.X2 * SCAL + X_MARG, LN_SENSE1.Y2 * SCAL + Y_MARG)
            PRINT_EVENT.Graphics.DrawLine(PRT_PEN, LN_SENSE2.X1 * SCAL + X_MARG, LN_SENSE2.Y1 * SCAL + Y_MARG, LN_SENSE2.X2 * SCAL + X_MARG, LN_SENSE2.Y2 * SCAL + Y_MARG)

            'Write Text
            If DAT_OK Then
                ' With several piping items only the first is printed, followed by an ellipsis, so
                ' the text fits the schematic label position.
                Select Case COMP_UP.Items.Count
                    Case 0
                        STR_CLC = "No Supply Piping"
                    Case 1
                        STR_CLC = COMP_UP.Items(0).ToString
                    Case Else
                        STR_CLC = COMP_UP.Items(0).ToString & "..."
                End Select

                Select Case COMP_STACK.Items.Count
                    Case 0
                        STR_STK = "No Stack Piping"
                    Case 1
                        STR_STK = COMP_STACK.Items(0).ToString
                    Case Else
                        STR_STK = COMP_STACK.Items(0).ToString & "..."
                End Select

                STR_VAL = DAT_LST_VALVE.Text
            Else
                ' When the data is not valid, the captions currently shown on the schematic labels
                ' are printed instead of list contents.
                STR_CLC = LBL_SCHE_UPIPE.Text
                STR_STK = LBL_SCHE_STACK.Text
                STR_VAL = LBL_SCHE_RLFV.Text
            End If

            PRT_PEN_FONT = New System.Drawing.Font(PRINT_FONT, FontStyle.Regular)
            ' The height of one text line is subtracted from each label's top below, so every
            ' string prints one line above its label's position.
            BX_LCH = Print_Text_Size(PRINT_EVENT.Graphics, STR_CLC, PRT_PEN_FONT).Height

            'Top Left
            Print_Text(PRINT_EVENT.Graphics, STR_CLC, PRT_PEN_FONT, PRINT_BRUSH, LBL_SCHE_UPIPE.Left * SCAL + X_MARG, LBL_SCHE_UPIPE.Top * SCAL + Y_MARG - BX_LCH)
            Print_Text(PRINT_EVENT.Graphics, STR_VAL, PRT_PEN_FONT, PRINT_BRUSH, LBL_SCHE_RLFV.Left * SCAL + X_MARG, LBL_SCHE_RLFV.Top * SCAL + Y_MARG - BX_LCH)
            'Bottom Left
            Print_Text(PRINT_EVENT.Graphics, STR_STK, PRT_PEN_FONT, PRINT_BRUSH, LBL_SCHE_STACK.Left * SCAL + X_MARG, LBL_SCHE_STACK.Top * SCAL + Y_MARG - BX_LCH)
            'Top Center
            PRINT_EVENT.Graphics.DrawImage(IMG_RLF_NORM.Image, (IMG_RLF_NORM.Left - 4) * SCAL + X_MARG, IMG_RLF_NORM.Top * SCAL + Y_MARG - BX_LCH, IMG_RLF_NORM.Width * SCAL, IMG_RLF_NORM.Height * SCAL)
            PRT_PEN.Dispose()
            PRT_PEN_FONT.Dispose()
            ' Advancing PRINT_Y by the scaled frame height and the line offset puts the next printed
            ' section below the schematic.
            PRINT_Y += PRT_HI + PRINT_LSPACE

        PREF(PREF_IDX_FLASH_SCHEMATIC) = APP_TMP 'Restore Array Setting
    End Sub

    ''' <summary>
    ''' Each tick swaps the caption of every flagged tab between its saved text and an error marker,
    ''' so two ticks make one full flash; unflagged tabs are never touched.
    ''' </summary>
    Private Sub TMR_1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMR_1.Tick
        ' Any failure in the loop, such as a tab index beyond the flag or caption arrays, is
        ' skipped instead of raised.
        On Error Resume Next 'Enable if Release Debugging, disable otherwise
        Dim CNT As Short 'Temp (Loops)

        If TMR_CNT(1) = 0 Then
            For CNT = 0 To TAB.TabPages.Count - 1
                If TB_BAD(CNT) Then TAB.TabPages(CNT).Text = TB_CAP(CNT)
            Next
            TMR_CNT(1) = 1
        Else
            For CNT = 0 To TAB.TabPages.Count - 1
                If TB_BAD(CNT) Then TAB.TabPages(CNT).Text = "***Error***"
            Next
            TMR_CNT(1) = 0
        End If
        Application.DoEvents()
        On Error GoTo 0 'Clear Ignore Error State

    End Sub
    ''' <summary>
    ''' Blinks TMR_OBJ by inverting its visibility on each tick, using TMR_CNT(0) as the current
    ''' state.
    ''' </summary>
    Private Sub TMR_0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMR_0.Tick
        On Error Resume Next 'Enable if Release Debugging, disable otherwise
        If TMR_CNT(0) Then 'Flick TimerObj.Visible
            TMR_OBJ.Visible = False
            TMR_CNT(0) = 0
        Else
            TMR_OBJ.Visible = True
            TMR_CNT(0) = 1
        End If
        Application.DoEvents()
        On Error GoTo 0 'Clear Ignore Error State
    End Sub
    Private Sub CalcRlfSys_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Run again once the form is first shown.
        TB_SelectedIndexChanged(TAB, New System.EventArgs()) 'TRICK: Resizes ALT Tabs to Fit Correct Position
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being set, so one
    ''' switch between options runs this handler twice.
    ''' </summary>
    Private Sub OPT_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_PREF.CheckedChanged, OPT_SONIC.CheckedChanged, OPT_ENTERED.CheckedChanged

        If OPT_ENTERED.Checked Then
            ' DAT_MAXV_ALL gets mode 0 when the entered option is checked and mode 1 for either of
            ' the other two options.
            Set_Calc(DAT_MAXV_ALL, 0, 0, TT)
        Else
            Set_Calc(DAT_MAXV_ALL, 1, 0, TT)
        End If

        'Auto Calculates
        CK_Calc()

    End Sub

    Private Sub OPT_ENTERED_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_PREF.KeyPress, OPT_SONIC.KeyPress, OPT_ENTERED.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        ' Key code 13 is Enter, so pressing Enter on any of the three options recalculates at
        ' once.
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Print setup and output style are chosen first, then the page handler that matches the chosen
    ''' style is attached only for the length of one Print call.
    ''' </summary>
    Private Sub CMD_PRINT_Click_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim RES As Short = -1

L0:
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub

        PRINT_OUTPUT_STYLE = 0 'Style 0 WORKLINE
        SetOutput.ShowDialog()
        ' Cancelling the output dialog returns to print setup, not out of the routine, so the user
        ' can go back one step.
        If APP_CANCEL Then GoTo L0

        'User Has Passed through the gauntlet of settings
        RES = Do_Print_Vars() 'GROUP of Vars to PRE Print
        ' Nothing is printed unless Do_Print_Vars returns nonzero, though PRINT_DOC is still
        ' disposed below.
        If RES Then
            Select Case PRINT_OUTPUT_STYLE
                Case 2
                    AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Inspection
                    Try
                        PRINT_DOC.Print()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Inspection
                Case 1
                    AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Short
                    Try
                        PRINT_DOC.Print()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Short
                Case 0
                    AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Standard
                    Try
                        PRINT_DOC.Print()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Standard
            End Select
        End If

        PRINT_DOC.Dispose()

    End Sub

    ''' <summary>
    ''' Routes a page event to the printer for the current output style; a style other than 0, 1 or
    ''' 2 draws nothing on the page.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Select Case PRINT_OUTPUT_STYLE
            Case 2
                Call Print_Calc_Inspection(sender, e)
            Case 1
                Call Print_Calc_Short(sender, e)
            Case 0
                Call Print_Calc_Standard(sender, e)
        End Select

    End Sub

    ''' <summary>
    ''' Returns 1 when a known file version was loaded, 0 when the version string is CANCEL, and -1
    ''' for an unknown version.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case VER_NO
                ' The current and GC60 versions share one reader, which gets the version number so
                ' it can handle the difference.
                Call Get_GC60(filename, 61)
                File_Router = 1
            Case "GC60_RSS"
                Call Get_GC60(filename, 60)
                File_Router = 1
            Case "GC50_RSS", "GC51_RSS", "GC52_RSS", "GC53_RSS"
                'Upgrade settings to GC60
                Call Get_GC50(filename)
                File_Router = 1
            Case "GC40_RSS", "GC41_RSS"
                'Upgrade settings to GC60
                Call Get_GC40(filename)
                File_Router = 1
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
        End Select

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click

        ' The clicked button is passed along with the menu to Show_Context_Menu.
        Call Show_Context_Menu(CON_MEN, sender)

    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click

        ' A fresh form instance is handed to Open_Duplicate_Form together with this one.
        Dim FRM As New CalcRlfSys
        Call Open_Duplicate_Form(Me, FRM)

    End Sub
End Class
