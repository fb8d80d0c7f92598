Option Explicit On

Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Displays XY data sets in the chart as lines, with zoom, scrolling and a text tag on every point
''' that serves as the hover tooltip and the click popup. Create_Graph_XY_Series fills the chart,
''' calling Calc_Y_Axis first to round the Y range. Each data set becomes a pair of series: a line
''' series and a black point series laid over the same points, whose tags also carry the record
''' number. Printing runs in two steps: CMD_PRINT_Click shows SetPrint and calls Print_Calc, and
''' Print_Handler then draws the title, the chart image and the notes using the shared page fields
''' PRINT_EVENT, PRINT_Y, PG_WID, PG_LEN and PG_LMARG.
''' </summary>
Public Class ShowGraph

    Public TT As New ToolTip
    ''' <summary>
    ''' Makes this form a child window of LantaNia and shows LantaNia, so the graph opens inside it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdiParent = LantaNia
        LantaNia.Show()

    End Sub


    Private Sub Show_Graph_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        Dim lft As Integer
        lft = FNCT_GLOBAL.WIN_BWIDTH_X + FNCT_GLOBAL.WIN_3D_X
        ' The group box takes the form height minus the menu, the borders and a 37-pixel allowance
        ' for the button row. The chart is kept 32 pixels shorter so it fits inside the group box
        ' frame.
        FRM_GRF.Height = Me.Height - (FRM_GRF.Top + FNCT_GLOBAL.WIN_MENU + FNCT_GLOBAL.WIN_BWIDTH_Y * 2 + CMD_CLOSE.Height + 37)
        CHART_GRAPH.Height = FRM_GRF.Height - 32
        CMD_PRINT.Top = FRM_GRF.Top + FRM_GRF.Height + 7
        CMD_CLOSE.Top = CMD_PRINT.Top
        CMD_HELP.Top = CMD_PRINT.Top
        CMD_CON_MEN.Top = CMD_HELP.Top
        FRM_GRF.Width = Me.Width - (FRM_GRF.Left + lft) * 2 - 4
        CHART_GRAPH.Width = FRM_GRF.Width - 16
        ' The three main buttons share the group box width, less the context button and the
        ' 4-pixel gaps. For example, a width of 695 with a 25-pixel context button gives
        ' CInt((695-25-12)/3) = 219, so the buttons start at 8, 231 and 454, and the context
        ' button sits at 8+695-25 = 678.
        CMD_PRINT.Width = CInt((FRM_GRF.Width - CMD_CON_MEN.Width - 12) / 3)
        CMD_HELP.Width = CMD_PRINT.Width
        CMD_HELP.Left = CMD_PRINT.Width + CMD_PRINT.Left + 4
        CMD_CLOSE.Width = CMD_PRINT.Width
        CMD_CLOSE.Left = CMD_HELP.Width + CMD_HELP.Left + 4
        CMD_CON_MEN.Left = FRM_GRF.Left + FRM_GRF.Width - CMD_CON_MEN.Width

    End Sub

    Private Sub Chart_Graph_GetToolTipText(sender As Object, e As DataVisualization.Charting.ToolTipEventArgs) Handles CHART_GRAPH.GetToolTipText

        Dim res As Object

        ' HitTest returns an Object here, so chartelementtype, pointindex and series are resolved
        ' late-bound at run time.
        res = CHART_GRAPH.HitTest(e.X, e.Y)
        If res.chartelementtype = DataVisualization.Charting.ChartElementType.DataPoint Then
            If res.pointindex <> -1 Then
                ' The tooltip shows the tag stored on the point in Create_Graph_XY_Series. Line
                ' points have X and Y only; the overlaid point series adds the record number.
                e.Text = res.series.points(res.pointindex).tag
            End If
        End If

    End Sub

    Private Sub Chart_Graph_MouseDown(sender As Object, e As MouseEventArgs) Handles CHART_GRAPH.MouseDown

        Dim res As Object

        res = CHART_GRAPH.HitTest(e.X, e.Y)
        ' No element-type test is made here, so any hit with a point index shows that point's tag.
        ' Any error raised while reading the tag is ignored, so a click never stops with an error.
        If res.pointindex <> -1 Then
            Try
                MsgBox(res.series.points(res.pointindex).tag, , "Data Point Values...")
            Catch
            End Try
        End If

    End Sub

    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)   'ABS(PRGM_IDX) = Graph Printing Module

        Dim lne As Short
        lne = 1
        Dim rslt As Short
        rslt = 0
        ' Clears the cancel and date flags and stores the page event, so the shared print helpers
        ' draw onto this page.
        APP_CANCEL = 0
        SKIP_DATE = 0
        PRINT_EVENT = e

        ' On an error, control goes to L1, where the user chooses between retrying and cancelling.
        On Error GoTo L1
        Call Calc_Line_Height(PRINT_EVENT)

        Call Do_Print_Title(Me.Text, "", lne)

        ' - Size To The Images
        Dim W As Single
        Dim H As Single
        W = CHART_GRAPH.Width
        H = CHART_GRAPH.Height

        ' - Set The Maximum Size Of The Image
        Dim PIC_WIDTH As Single
        Dim PIC_HEIGHT As Single
        ' The image is scaled to 99% of the page width while keeping the chart's aspect ratio. For
        ' example, with PG_WID = 700 and a 673x338 chart, the image is 693 wide and about 348
        ' high. If that height reaches PG_LEN, the image is fitted to 99% of the page length
        ' instead.
        PIC_WIDTH = CSng(0.99 * PG_WID)
        PIC_HEIGHT = PIC_WIDTH * H / W
        If PIC_HEIGHT >= PG_LEN Then
            PIC_HEIGHT = CSng(PG_LEN * 0.99)
            PIC_WIDTH = W / H * PIC_HEIGHT
        End If

        ' - Calculate The Offset For The Pictures
        Dim PIC_Y_OFFSET As Single
        Dim PIC_X_OFFSET As Single
        ' Centres the image vertically within the page length, and horizontally within the
        ' printable width after the left margin.
        PIC_Y_OFFSET = (PG_LEN - PIC_HEIGHT) / 2
        PIC_X_OFFSET = PG_LMARG + (PG_WID - PIC_WIDTH) / 2

        ' - Increment To The Next Line
        PRINT_Y += PIC_Y_OFFSET

        ' - Print The Picture Object
        '*** Turning Strict Off Makes CBMP Workable Last ***

        Dim CBMP1 As Bitmap
        Using MS1 As New System.IO.MemoryStream()
            ' The chart is rendered to a BMP in memory and loaded as a Bitmap, so the printed
            ' image comes from the chart's own rendering rather than a screen capture.
            CHART_GRAPH.SaveImage(MS1, ImageFormat.Bmp)
            MS1.Position = 0
            Using SRC As New Bitmap(MS1)
                CBMP1 = New Bitmap(SRC)
            End Using
        End Using
        PRINT_EVENT.Graphics.DrawImage(CBMP1, PIC_X_OFFSET, PRINT_Y, PIC_WIDTH, PIC_HEIGHT)
        CBMP1.Dispose()

        ' - Print The Program Notes
        Call Do_Print_Prgm(-lne)

' Common exit for success and for cancel. It sends only one page, closes the setup dialog, clears
' the wait state and reports rslt.
L0:
        ' - Reset The Cursor
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Call Set_App_Wait(0)

        ' - Print The Message
        Call Do_Print_Msg(rslt)
        Exit Sub

L1:
        ' Cancel sets rslt to -3 and leaves through L0. Retry re-runs the statement that failed.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", vbExclamation + vbRetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            rslt = -3
            Resume L0
        End If
        Resume

    End Sub

    Private Sub CMD_PRINT_Click(sender As Object, e As EventArgs) Handles CMD_PRINT.Click

        'Show Print Page Setup Screen
        SetPrint.ShowDialog()

        ' Printing goes ahead only if the setup dialog left APP_CANCEL at 0.
        If APP_CANCEL <> 0 Then Exit Sub
        Call Print_Calc(Me)

    End Sub

    Private Sub CMD_CLOSE_Click(sender As Object, e As EventArgs) Handles CMD_CLOSE.Click
        Me.Close()
    End Sub

    Private Sub Set_ToolTips()

        ' When PREF(3) is 0, the button tooltips are not set.
        If PREF(PREF_IDX_SHOW_TT) = 0 Then Exit Sub

        With TT
            .SetToolTip(CMD_CLOSE, "Click To Exit")
            .SetToolTip(CMD_PRINT, "Click To Print The Screen Contents")
            .SetToolTip(CMD_HELP, "Click To View Help Information For This Screen")
            .SetToolTip(CMD_CON_MEN, "Click To Display Additional Actions")
        End With

    End Sub

    Private Sub Show_Graph_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call Set_ToolTips()
        Call Show_Graph_Resize(Me, e)

    End Sub

    Private Sub CMD_HELP_Click(sender As Object, e As EventArgs) Handles CMD_HELP.Click

        Call Show_Help_PDF(Me.Name)

    End Sub

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click

        Call Show_Context_Menu(CON_MEN, sender)

    End Sub

    Private Sub MENU_SAVE_Click(sender As Object, e As EventArgs) Handles MENU_SAVE.Click

        Dim res As String
        ' The save goes ahead unless File_IO returns "CANCEL". The chart is then written as WMF to
        ' filename_show_graph, and the window caption shows that path in lower case.
        res = File_IO(2, "wmf", filename_show_graph, "Graph", 1)
        If res <> "CANCEL" Then
            CHART_GRAPH.SaveImage(filename_show_graph, ImageFormat.Wmf)
            Text = "Graph - " & LCase(filename_show_graph) & "..."
        End If

    End Sub

    Private Sub MENU_CLIPBOARD_Click(sender As Object, e As EventArgs) Handles MENU_CLIPBOARD.Click

        Using tmpStream As New MemoryStream()
            ' The chart is rendered as JPEG into a memory stream, and a copy of the Bitmap read from
            ' it is placed on the clipboard.
            CHART_GRAPH.SaveImage(tmpStream, ImageFormat.Jpeg)
            tmpStream.Position = 0
            Dim bmp As Bitmap
            Using SRC As New Bitmap(tmpStream)
                bmp = New Bitmap(SRC)
            End Using
            Clipboard.SetDataObject(bmp)
        End Using
        Call Set_App_Wait(0)
        MsgBox("The Graph Has Been Copied To The Clipboard.", vbInformation, "LantaNia Message...")

    End Sub

    Public Function Create_Graph_XY_Series(ByRef tbl_name As String, ByRef x_str As String, ByRef x_col As Short, ByRef x_axis_min As Double, ByRef x_axis_max As Double, ByRef x_frmt As String,
                                           ByVal y_str As String, y_col As Short, ByRef y_axis_min As Double, ByRef y_axis_max As Double, ByRef y_frmt As String,
                                           ByVal s_str As String, ByVal s_col As Short, ByRef s_frmt As String, ByRef series_idx As Integer, ByRef series_x As Double(,), ByRef series_y As Double(,),
                                           ByRef series_val() As Double, ByRef series_count() As Integer, ByRef series_row(,) As Integer) As Object

        'Populate A Graph Where Each Series Represents A Unique Parameter (i.e. Z-Variable)

        Dim s_cnt As Long
        Dim i As Long
        Dim tagstr As String
        Dim results As Short
        results = 0
        Dim series_number As Integer
        series_number = 0
        Dim mapping As String
        mapping = ""

        ' - Add Title To The Chart Window
        CHART_GRAPH.Titles.Add(tbl_name)
        CHART_GRAPH.Titles(0).Font = New Font("Microsoft Sans Serif", 20, FontStyle.Bold)

        With CHART_GRAPH.ChartAreas(0)

            ' - Make Sure The Axes Are Labeled
            .AxisX.Title = x_str
            .AxisX.TitleFont = New Font("Microsoft Sans Serif", 15)
            .AxisX.Minimum = x_axis_min
            .AxisX.Maximum = x_axis_max
            .AxisX.LabelStyle.Format = x_frmt

            ' - Allow Selection Of Area For Zooming And Set Scroll Bar
            .CursorX.IsUserSelectionEnabled = True
            .AxisX.ScaleView.Zoomable = True
            .AxisX.ScrollBar.IsPositionedInside = True
            .CursorX.AutoScroll = True

            ' - Make Sure The Axes Are Labeled
            .AxisY.Title = y_str
            .AxisY.TitleFont = New Font("Microsoft Sans Serif", 15)
            ' Calc_Y_Axis changes y_axis_min and y_axis_max in place, so the caller's variables
            ' also receive the rounded range.
            Call Calc_Y_Axis(y_axis_min, y_axis_max)
            .AxisY.Minimum = y_axis_min
            .AxisY.Maximum = y_axis_max
            ' A reversed range, which Calc_Y_Axis leaves untouched, ends the graph here before any
            ' series is built.
            If .AxisY.Minimum > .AxisY.Maximum Or .AxisX.Minimum > .AxisX.Maximum Then
                results = -1
                Me.Close()
                Return results
            End If

            .AxisY.LabelStyle.Format = y_frmt

            ' - Allow Selection Of Area For Zooming And Set Scroll Bar
            .CursorY.IsUserSelectionEnabled = True
            .AxisY.ScaleView.Zoomable = True
            .AxisY.ScrollBar.IsPositionedInside = True
            .CursorY.AutoScroll = True
        End With

        With CHART_GRAPH
            ' - Make Sure The Legend Is To The Right Of The Chart
            .Legends(0).TitleFont = New Font("Microsoft Sans Serif", 12, FontStyle.Regular)
            .Legends(0).Title = s_str & LINEFEED

            ' - Build Graph With Series Controling Lines And Points Controling Hotspot Placement
            For s_cnt = 1 To series_idx
                If s_cnt <> 1 Then
                    .Series.Add("new")
                    series_number += 1
                End If

                ' - Remove The Legend
                .Series(series_number).ChartType = DataVisualization.Charting.SeriesChartType.Line
                .Series(series_number).BorderWidth = 2
                If s_str <> "" Then
                    .Series(series_number).IsVisibleInLegend = True
                Else
                    .Series(series_number).IsVisibleInLegend = False
                End If

                ' - Line Series
                Try
                    ' Renaming throws if the formatted value matches an existing series name, for
                    ' example two values that look the same under s_frmt. The form then closes
                    ' with -1.
                    .Series(series_number).Name = CStr(Format(series_val(CInt(s_cnt)), s_frmt))
                Catch ex As Exception
                    results = -1
                    Me.Close()
                    Return results
                End Try
                ' - Create Points Series
                .Series.Add(CStr(Format(series_val(CInt(s_cnt)), s_frmt)) & "_points")
                series_number += 1
                .Series(series_number).IsVisibleInLegend = False
                .Series(series_number).ChartType = DataVisualization.Charting.SeriesChartType.Point

                ' - Populate The Data Points
                For i = 0 To series_count(s_cnt) - 1
                    ' Both series of the pair get identical XY values. The point series draws the
                    ' markers that hover and click pick up.
                    .Series(series_number - 1).Points.AddXY(series_x(CInt(s_cnt), CInt(i)), series_y(CInt(s_cnt), CInt(i)))
                    .Series(series_number).Points.AddXY(series_x(CInt(s_cnt), CInt(i)), series_y(CInt(s_cnt), CInt(i)))

                    '*** Use Tag To Return Labels ***
                    ' - Provides Details For The Tool Tip Text
                    .Series(series_number).Points(CInt(i)).Color = Color.Black
                    .Series(series_number).Points(CInt(i)).BorderDashStyle = DataVisualization.Charting.ChartDashStyle.Dash
                    tagstr = x_str & " = " & Format(series_x(CInt(s_cnt), CInt(i)), x_frmt) & LINEFEED & y_str & " = " & Format(series_y(CInt(s_cnt), CInt(i)), y_frmt)
                    .Series(series_number - 1).Points(CInt(i)).Tag = tagstr
                    ' Only the points series tags include the data row from series_row, so
                    ' clicking a marker identifies the source record.
                    .Series(series_number).Points(CInt(i)).Tag = tagstr & LINEFEED & "Record: " & Format(series_row(CInt(s_cnt), CInt(i)), "")
                Next i
                Call Set_App_Wait(-1)
            Next s_cnt
        End With
        Return results

    End Function

    Public Sub Calc_Y_Axis(ByRef y_min As Double, ByRef y_max As Double)

        ' - Calculate A Reasonable Y-Axis Range Based On The Mininum And Maximum Values
        ' - Use No Augmentation Of The Minimum, The Range Is Calculated Correctly And
        '   Is Derived From The Maximum Value In The Range
        On Error Resume Next

        Dim total_max As Double
        Dim y_diff As Double
        Dim y_inc As Double
        Dim y_pwr As Integer
        Dim y_pwr10 As Double
        total_max = y_max
        y_diff = y_max - y_min
        y_inc = y_diff / 5
        ' A negative span, where max is below min, leaves both values unchanged.
        If y_inc < 0 Then Exit Sub
        If y_inc = 0 Then y_inc = 1

        If y_inc < 1 Then
            ' - Round Fractions To Nearest 10
            y_pwr10 = 10 ^ Math.Floor(Log10(y_inc))
            ' A fractional step is rounded up on its leading digit. For example, 0.083 uses the
            ' scale 0.01 and becomes 0.09.
            y_inc = Math.Ceiling(y_inc / y_pwr10) * y_pwr10
        Else
            y_inc = Math.Ceiling(y_inc)
        End If

        ' - Addjust The Range Based Upon The Increment
        y_diff = y_inc * 5
        y_pwr = CInt(Math.Floor(Log10(y_diff)))
        y_pwr10 = 10 ^ y_pwr * 0.1

        ' - Check The Minimum Value To Verify It Fits In The Range
        y_inc = Math.Floor(y_min / y_pwr10)
        y_min = y_inc * y_pwr10
        ' If the rounded-down minimum plus the span falls short of the maximum, one unit is added.
        ' Continuing the example, 3+45 = 48 < 48.5, so the maximum becomes 49.
        If y_min + y_diff < y_max Then
            y_max = y_min + y_diff + y_pwr10
        Else
            y_max = y_min + y_diff
        End If

        On Error GoTo 0

    End Sub

End Class
