Imports LantaNia.FNCT_APP
Imports LantaNia.FNCT_FORMS
Imports LantaNia.FNCT_LIST
Imports LantaNia.FNCT_PRINT
Imports System.Math

Partial Friend Class CalcLowering
    Inherits System.Windows.Forms.Form

#Region "*** Print Sub ***"
    ''' <summary>
    ''' Draws the whole report in one call. PRINT_Y is the running vertical position that every
    ''' helper advances, and each section below adds PRINT_LSPACE for a blank line. The routine
    ''' always ends at CLEAR_PRINT with HasMorePages set to False, so no further page events are
    ''' requested from here.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)

        Dim GRPROW As DataGridViewRow
        Dim TDUMMY As String = ""
        ' Passed to both Print_Ck_Space calls and read after the second one: when it is nonzero it
        ' is reset to 0 and the blank line before the stationing section is left out.
        Dim SPACE_FLAG As Short
        ' Never assigned in this routine, so the reference line prints with nothing appended.
        Dim SAVSTR1 As String = ""
        Dim CONV As Single, CONV_Y As Single
        Dim GRAPH_WID As Single, GRAPH_LEN As Single
        Dim XMARG As Single, YMARG As Single

        APP_CANCEL = 0

        Dim INT_CAN As Short = 0
        ' Separator code handed to every print helper; the closing Do_Print_Prgm call receives its
        ' negation.
        Dim PRT_SEP As Short = 1

        SKIP_DATE = 0               'FOR Print_Ck_Space

        ' The helpers draw through the shared PRINT_EVENT, so it must be set before
        ' Calc_Line_Height and every Do_ call that follows.
        PRINT_EVENT = e

        ' Any error up to CLEAR_PRINT jumps to PrintH_Error. There Retry re-runs the failing
        ' statement and Cancel jumps straight to the cleanup.
        On Error GoTo PrintH_Error
        Calc_Line_Height(PRINT_EVENT)

        'DO TITLE BLOCK AND CALC TITLE

        Do_Print_Title("Pipe Lowering Calculation", LOCAL_TITLE, PRT_SEP)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRT_SEP)
        Do_Print_Filename(FILENAME, PRT_SEP)
        Do_Print_Calc_Title(0, PRT_SEP, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'CALC METHOD

        Do_One_Line("Calculation Method", LST_METHOD.Text, PRT_SEP, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'PIPE DATA

        Do_Print_Notes("Pipe Data...", 0, PRT_SEP, 0)
        ' The same padded, print-ready label from LBL_OD is passed in both label positions of
        ' Do_Print_Pipe.
        TDUMMY = "  " & Get_Print_Lbl(LBL_OD.Text)
        Do_Print_Pipe(DAT_LST_OD.Text, "  Pipe Size/Type Code", _
                        TDUMMY, _
                        UNIT_LST_DUS.Text, 0, 0, _
                        TDUMMY, PRT_SEP)
        Do_One_Line("  Pipe Wall Thickness", DAT_THICK.Text & " " & UNIT_LST_DUS.Text, PRT_SEP, 0)
        Do_One_Line("  SMYS", DAT_SMYS.Text & " " & UNIT_LST_SMYS.Text, PRT_SEP, 0)
        Do_One_Line("  Modulus Of Elasticity", DAT_EMOD.Text & " " & UNIT_LST_MODUS.Text, PRT_SEP, 0)
        Do_One_Line("  Pipe Material Density", DAT_RHOMTRL.Text & " " & UNIT_LST_RHOUS.Text, PRT_SEP, 0)
        Do_One_Line("  Poisson's Ratio", DAT_POISSON.Text, PRT_SEP, 0)
        Do_One_Line("  Maximum Operating Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, PRT_SEP, 0)
        Do_One_Line("  Temperature At Installation", DAT_TI.Text & " " & UNIT_LST_TUS.Text, PRT_SEP, 0)
        Do_One_Line("  Operating Temperature At Movement", DAT_TO.Text & " " & UNITS_TO.Text, PRT_SEP, 0)
        Do_One_Line("  Coefficient Of Thermal Expansion", DAT_XCOEFF.Text & " " & UNIT_LST_XUS.Text, PRT_SEP, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'TRENCH DATA

        Do_Print_Notes("Trench Data...", 0, PRT_SEP, 0)
        ' The station is printed beside the depth only when CK_STA is checked; otherwise the depth
        ' prints alone.
        If CK_STA.Checked = True Then
            Do_Two_Line("  " & LBL_ZPIPE.Text, DAT_ZPIPE.Text & " " & UNIT_LST_ZUS.Text, _
                        "  At Station", DAT_STATION.Text & " " & UNITS_STA.Text, PRT_SEP)
        Else
            Do_One_Line("  " & LBL_ZPIPE.Text, DAT_ZPIPE.Text & " " & UNIT_LST_ZUS.Text, PRT_SEP, 0)
        End If
        Do_One_Line("  Stationing Interval", DAT_INTERVAL.Text & " " & UNIT_LST_STAUS.Text, PRT_SEP, 0)
        Do_One_Line("  Pipe Obstruction Length", DAT_PIPE_OBST.Text & " " & UNIT_PIPE_OBST.Text, PRT_SEP, 0)
        Do_One_Line("  Stress Due To Existing Deflection", DAT_DSTRESS.Text & " " & UNIT_LST_SUS.Text, PRT_SEP, 0)
        Do_One_Line("  Design Factor", DAT_DFACT.Text, PRT_SEP, 0)

        'EXISTING STATIONING PROFILE

        If CK_HORIZONTAL.Checked = False Then
            ' The surveyed profile grid is printed only when CK_HORIZONTAL is unchecked.
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Existing Profile...", 0, PRT_SEP, 0)

            ' The header row is printed first, then one two-column line per grid row; cell values
            ' go through MakeStr before printing.
            With GRD_EXPROFILE
                'HEADER ROW
                Do_Two_Line("  " & .Columns(0).HeaderText, "", _
                            "     " & .Columns(1).HeaderText, "", PRT_SEP)
                For Each GRPROW In .Rows
                    Do_Two_Line("  " & MakeStr(GRPROW.Cells(0).Value), "", _
                                "     " & MakeStr(GRPROW.Cells(1).Value), "", _
                                PRT_SEP)
                Next GRPROW
            End With
        End If

        'CALCED VALUES

        If CALC_DONE Then
            ' Calculated values, other values, the chart and stationing are all inside this block,
            ' so an incomplete calculation prints only inputs, followed by the "Not Completed"
            ' note further down.
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Calculated Values...", 0, PRT_SEP, 0)
            Do_One_Line("  Minimum Required Trench Length", DAT_LTRENCH.Text & " " & UNITS_LTRENCH.Text, PRT_SEP, 0)
            Do_One_Line("  Total Stress Available For Lowering", DAT_STRESSAVAIL.Text & " " & UNITS_BSTRESS.Text, PRT_SEP, 0)

            'OTHER VALUES

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Other Values...", 0, PRT_SEP, 0)

            With GRD_OTHER
                'HEADER ROW
                Do_Two_Line("  " & .Columns(0).HeaderText, "", _
                            "  " & .Columns(1).HeaderText, "", PRT_SEP)
                For Each GRPROW In .Rows
                    Do_Two_Line("  " & MakeStr(GRPROW.Cells(0).Value), "", _
                                "  " & MakeStr(GRPROW.Cells(1).Value), "", _
                                PRT_SEP)
                Next GRPROW
            End With

            'CHECK FOR MAX Y PIXELS

            With GRF_PIPE_PROFILE
                'GET CHART HEIGHT AND WIDTH
                CONV = .Width   'PIXELS IN X
                ' Width and height are the chart's on-screen pixel size, and only their ratio is
                ' used, so the printed chart keeps the screen aspect ratio.
                CONV_Y = .Height   'PIXELS IN Y
                GRAPH_WID = 0.99 * PG_WID   'IN
                ' The chart is sized to 99% of the page width and scaled to match. Example: a
                ' 600x300 px chart with PG_WID 7.5 gives GRAPH_WID 7.425 and GRAPH_LEN
                ' 7.425*300/600 = 3.7125.
                GRAPH_LEN = GRAPH_WID * CONV_Y / CONV

                'CHECK TO SEE IF LENGTH IS LESS THAN A FULL PAGE

                If GRAPH_LEN >= PG_LEN Then
                    ' A chart taller than a page is refit by height instead. Example: 300x1000 px
                    ' with PG_WID 7.5 and PG_LEN 10 first gives 24.75, so GRAPH_LEN becomes 9.9
                    ' and GRAPH_WID becomes 300/1000*9.9 = 2.97.
                    GRAPH_LEN = PG_LEN * 0.99
                    GRAPH_WID = CONV / CONV_Y * GRAPH_LEN
                End If

                'CENTER HORIZONTALLY
                XMARG = PG_LMARG + (PG_WID - GRAPH_WID) / 2
                ' The space needed runs from the current position to the chart bottom plus four
                ' lines, which room is left for the section title.
                YMARG = PRINT_Y + GRAPH_LEN + (PRINT_LSPACE * 4)

                'CHECK FOR SPACE ON PAGE FOR GRAPH AND TITLE

                Print_Ck_Space(YMARG, PRT_SEP, SPACE_FLAG)

                'GRAPH TITLE
                Do_Print_Section_Title("Pipe Profile...", PRT_SEP, 1)
                PRINT_Y = PRINT_Y + PRINT_LSPACE

                ' The chart and its first legend are switched to white backgrounds only while the
                ' image is captured; the lines after the drawing restore SystemColors.Control.
                .BackColor = Color.White
                .Legends.Item(0).BackColor = Color.White

                ' The chart is rendered to a BMP in memory, reloaded as a Bitmap and drawn centred
                ' at XMARG, scaled to GRAPH_WID by GRAPH_LEN. Both Using blocks dispose the stream
                ' and the image.
                Using APP_STREAM As New IO.MemoryStream
                    GRF_PIPE_PROFILE.SaveImage(APP_STREAM, Drawing.Imaging.ImageFormat.Bmp)
                    APP_STREAM.Position = 0

                    Using APP_IMAGE As New Bitmap(APP_STREAM)
                        PRINT_EVENT.Graphics.DrawImage(APP_IMAGE, XMARG, PRINT_Y, GRAPH_WID, GRAPH_LEN)
                    End Using
                End Using

                .BackColor = SystemColors.Control
                .Legends.Item(0).BackColor = SystemColors.Control

            End With
            ' PRINT_Y moves past the drawn chart so the stationing section starts below it.
            PRINT_Y = PRINT_Y + GRAPH_LEN

            'CHECK FOR SPACE ON PAGE FOR STATION DATA

            YMARG = PRINT_Y + (PRINT_LSPACE * 4)
            Print_Ck_Space(YMARG, PRT_SEP, SPACE_FLAG)
            If SPACE_FLAG <> 0 Then
                SPACE_FLAG = 0
            Else
                PRINT_Y = PRINT_Y + PRINT_LSPACE
            End If

            'STATIONING PROFILE

            Do_Print_Notes("Stationing...", 0, PRT_SEP, 0)

            ' Stationing is printed from GRD_LOPROFILE in the same header-then-rows layout as the
            ' existing profile.
            With GRD_LOPROFILE
                '   Set ROW HEADER.
                Do_Two_Line("  " & .Columns(0).HeaderText, "", _
                            "     " & .Columns(1).HeaderText, "", PRT_SEP)
                For Each GRPROW In .Rows
                    Do_Two_Line("  " & MakeStr(GRPROW.Cells(0).Value), "", _
                                "     " & MakeStr(GRPROW.Cells(1).Value), "", _
                        PRT_SEP)
                Next GRPROW
            End With
        End If

        '  Progams Notes, Comments, and references:
        Do_Print_Notes_Title(PRT_SEP)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        If CALC_DONE Then
            Do_Print_Notes("Comments:", 0, PRT_SEP, 0)
            Do_Print_Notes("These calculations are only valid for circular pipe and within the bounds and limits established by the selected calculation method.", 0.1, PRT_SEP, 0)
            'MATERIAL COMMENT
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            ' Only methods 0 and 1 add the steel-only caution; any other CALC_METHOD value prints
            ' no material comment.
            Select Case CALC_METHOD
                Case 0, 1
                    Do_Print_Notes("This method is based off a standard that only considers steel pipe. Equations have been modifed to work with plastic pipe but may not be valid.", 0.1, PRT_SEP, 0)
            End Select
        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0, PRT_SEP, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("References:", 0, PRT_SEP, 0)
        Do_Print_Notes("Calculation Method - API Recommended Practice 1117 In-Service Pipe Movement." & SAVSTR1, 0.1, PRT_SEP, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, PRT_SEP, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, PRT_SEP, 0)

        ' This is the last drawing call before cleanup.
        Do_Print_Prgm(-PRT_SEP)

' Reached by normal completion and also by Cancel in the error handler, so the cleanup steps
' always run.
CLEAR_PRINT:
        '  Turn Off Events.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0
        Set_App_Wait(0)
        ' INT_CAN is 0 after a normal print and -3 after the user cancels at the error prompt.
        Do_Print_Msg(INT_CAN)
        Exit Sub

PrintH_Error:

        ' Retry falls through to Resume, which repeats the failing statement, so the prompt keeps
        ' returning until the print succeeds or Cancel is chosen.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", _
                        vbRetryCancel + vbExclamation, "LantaNia Error...") = _
            vbCancel Then
            APP_CANCEL = -1
            INT_CAN = -3
            Resume CLEAR_PRINT
        End If
        'PRINTER ERROR RETRY, RESUME
        Resume
    End Sub

#End Region

    ''' <summary>
    ''' When Form_Key_Press_Clear returns 13 (Enter), the calculation is rerun or the results
    ''' cleared, depending on CALC_OK; the other key handlers below work the same way.
    ''' </summary>
    Private Sub LST_METHOD_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs)
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub TB_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs)
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' CALC_OK is zeroed first, so CK_Calc clears the results rather than recalculating until
    ''' something sets CALC_OK again.
    ''' </summary>
    Public Sub Clear_All()
        CALC_OK = 0

        'CLEAR ALL INPUT AND OUTPUT BOXES
        On Error Resume Next
        DAT_THICK.Text = ""
        DAT_P.Text = ""
        DAT_SMYS.Text = ""
        DAT_TI.Text = ""
        DAT_TO.Text = ""
        DAT_XCOEFF.Text = ""
        DAT_POISSON.Text = ""
        DAT_EMOD.Text = ""
        DAT_ZPIPE.Text = ""
        DAT_DFACT.Text = ""
        DAT_DSTRESS.Text = ""
        DAT_INTERVAL.Text = ""
        DAT_RHOMTRL.Text = ""
        DAT_PIPE_OBST.Text = ""
        DAT_LST_OD.Text = ""
        DAT_STATION.Text = ""
        CK_STA.CheckState = CheckState.Unchecked
        CK_HORIZONTAL.CheckState = CheckState.Unchecked
        GRD_EXPROFILE.Rows.Clear()
        On Error GoTo 0

        'CLEAR PROJECT AND NOTES VARIABLES
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        'CLEAR CALC
        Clear_Form()
        ' Dropping FILENAME and resetting the caption leaves the form with no file attached.
        FILENAME = ""
        Text = "Pipe Lowering..."

    End Sub

    ''' <summary>
    ''' With CALC_OK nonzero the calculation runs through the Calculate button's click handler;
    ''' otherwise the shown results are cleared.
    ''' </summary>
    Public Sub CK_Calc()
        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If
    End Sub

    ''' <summary>
    ''' Reads a saved calculation strictly in sequence, so the order of reads must match the order
    ''' of fields in the file. Under On Error Resume Next a failed read is skipped and loading
    ''' continues with the next field.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim EMAIL As String = ""
        On Error Resume Next        'CONTROL ERRORS DURING READ OF DATA FILE
        ' CLEAR CALC_OK SO IT DOES NOT TRIGGER ANOTHER CALC IF ONE IS PENDING.
        CALC_OK = 0

        Dim S As Short, TS As Short = 0
        Dim NROW As Short = 0
        Dim ST As Single
        S = FreeFile() : FileOpen(S, DATAFILE, OpenMode.Input)
        ' The first field and the rest of its line are read and discarded; the third read is the
        ' pipe size/type code.
        Input(S, EMAIL)

        'INPUT NAME OF CALC
        EMAIL = LineInput(S)
        Input(S, EMAIL)
        DAT_LST_OD.Text = EMAIL

        '   Get input parameters
        Input(S, ST) : DAT_THICK.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_P.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_SMYS.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_XCOEFF.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_EMOD.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_POISSON.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_TI.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_TO.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_ZPIPE.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_DFACT.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_RHOMTRL.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_INTERVAL.Text = Format(ST, "0.##########")
        Input(S, ST) : DAT_PIPE_OBST.Text = Format(ST, "0.##########")
        ' The stored method number goes into CALC_METHOD and selects the LST_METHOD entry whose
        ' item data matches it.
        Input(S, CALC_METHOD) : Set_List_Itemdata(LST_METHOD, CALC_METHOD)
        EMAIL = LineInput(S) : Set_List(UNIT_LST_DUS, EMAIL)
        EMAIL = LineInput(S) : Set_List(UNIT_LST_SMYS, EMAIL)
        EMAIL = LineInput(S) : Set_List(UNIT_LST_PUS, EMAIL)
        EMAIL = LineInput(S) : Set_List(UNIT_LST_TUS, EMAIL)
        EMAIL = LineInput(S) : Set_List(UNIT_LST_XUS, EMAIL)
        EMAIL = LineInput(S) : Set_List(UNIT_LST_MODUS, EMAIL)
        EMAIL = LineInput(S) : Set_List(UNIT_LST_ZUS, EMAIL)
        EMAIL = LineInput(S) : Set_List(UNIT_LST_RHOUS, EMAIL)
        EMAIL = LineInput(S) : Set_List(UNIT_LST_STAUS, EMAIL)
        ' The checkbox state is stored as an integer and cast to CheckState: 0 is Unchecked, 1 is
        ' Checked and 2 is Indeterminate.
        Input(S, TS) : CK_HORIZONTAL.CheckState = CType(TS, CheckState)
        Input(S, ST) : DAT_DSTRESS.Text = Format(ST, "0.##########")
        EMAIL = LineInput(S) : Set_List(UNIT_LST_SUS, EMAIL)
        Input(S, TS) : CK_STA.CheckState = CType(TS, CheckState)
        Input(S, EMAIL) : DAT_STATION.Text = MakeStr(EMAIL)
        ' A nonzero flag selects depth entry; zero selects elevation.
        Input(S, TS)
        If TS <> 0 Then
            OPT_DEPTH.Checked = True
        Else
            OPT_ELEV.Checked = True
        End If
        ' NROW gives the number of profile rows that follow, each stored as two lines: survey
        ' position, then elevation.
        Input(S, NROW)

        Dim I As Short

        With GRD_EXPROFILE
            .Rows.Clear()
            ' When NROW is 0 the loop body never runs and the profile grid stays empty.
            For I = 0 To NROW - 1
                .Rows.Add()
                EMAIL = LineInput(S)
                .Rows(I).Cells(0).Value = EMAIL
                EMAIL = LineInput(S)
                .Rows(I).Cells(1).Value = EMAIL
            Next I
            .ClearSelection()
        End With

        'INPUT CALC TITLE
        LOCAL_TITLE = LineInput(S)
        LOCAL_PROJECT = LineInput(S)
        LOCAL_PREPARED = LineInput(S)
        LOCAL_REVIEWED = LineInput(S)

        'INPUT  NOTES
        LOCAL_NOTES = CalcNotes.Notes_IO(S)

        'FILE VERSION NUMBER
        EMAIL = LineInput(S)

        '   Close file and turn error checking off.
        FileClose(S)

        ' Error trapping is switched off here, so errors raised by the following calls are
        ' reported normally instead of being skipped.
        On Error GoTo 0

        ' Re-applies the loaded pipe code and units to DAT_THICK and TT. Clear_Form then drops any
        ' results shown from an earlier calculation.
        Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, _
                       DAT_THICK, TT)
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_DEPTH_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs)
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_DUS_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        ' The thickness units follow the diameter units, and the pipe data is re-applied with the
        ' new units before the results are cleared.
        UNITS_THICK.Text = UNIT_LST_DUS.Text
        Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, _
                            DAT_THICK, TT)
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' The depth units drive the trench length units and both grid headers, for example "ft" gives
    ''' "Survey Position [ft]" and "Elevation [ft]".
    ''' </summary>
    Private Sub UNIT_LST_depth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        UNITS_LTRENCH.Text = UNIT_LST_ZUS.Text

        With GRD_EXPROFILE
            '   Set COLUMN HEADER
            .Columns(0).HeaderText = "Survey Position [" & UNIT_LST_ZUS.Text & "]"
            .Columns(1).HeaderText = "Elevation [" & UNIT_LST_ZUS.Text & "]"
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False
        End With
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs)
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_SMYS_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_SMYS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

End Class
