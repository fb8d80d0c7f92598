Partial Class CalcPipeTran
    Inherits System.Windows.Forms.Form

#Region "Draw Plot"
    ''' <summary>
    ''' Draws the result chart for a finished run onto a fresh bitmap that becomes the picture box
    ''' background, then sets DRAW_PLOT_OK. It reads the header record PLOT_DAT(0) for counts, scans
    ''' records 1 to PLOT_CNT for the low and high pressure, flow and elevation, and sizes the left
    ''' margin from the widest high-value label. A world transform maps a box of X_MAX by Y_MAX onto
    ''' the bitmap for the frame and grid, and a second scale returns to pixels for text. LST_PLOT
    ''' picks which series are labelled, LST_PIPE picks a time or length axis, and each value scale
    ''' is handed to Draw_Text.
    ''' </summary>
    Sub Draw_Plot()
        ' Routine to draw the transient pipe flow plots
        Dim CONVA As Single
        Dim TXT_WIDTH, TXT_HEIGHT, TEXT_START As Single
        Dim PLUS_TEXT, ZERO_TEXT As String
        Dim I As Long
        Dim ROW_HT As Single
        Dim TxtX, TxtY, TOPY, YUS As Single
        Dim X_DELT, X_NOW As Single
        Dim LOWER_X, UPPER_X, LOWER_Y As Single
        Dim LINE_INC As Long
        Dim HGT_PICTURE, WID_PICTURE As Single
        Dim TEXT_W As String = ""
        Dim TEXT_H As String = ""
        Dim XP As Single
        Dim TEMP_Y, TEXT_ADJ_X, TEXT_ADJ_Y, YBOT As Single
        Dim NODE_CNTR, CNT As Long
        Dim NODE_DATA As PLOT_DATA
        Dim GRAPH As Graphics
        Dim PIPE_COLOR As Pen
        Dim TMP_PLOT_NO, PLOT_NO As Long
        Dim LENGTH_FACT As Single
        Dim TP, PP, QP As Single
        Dim YP As Single
        Dim RESP As Short

        ' A nonzero CALC_CANCEL ends the routine before the bitmap is replaced, so the old
        ' picture, DRAW_PLOT_OK and the shared limit variables stay as they were; Commands(0) is
        ' the only other step taken.
        If CALC_CANCEL <> 0 Then
            Commands(0)
            Return
        End If
        ' A new bitmap the size of the picture box replaces the background on every call, so
        ' nothing from an earlier chart survives, and it is filled with the box's back color so
        ' the unpainted area matches the control. All later drawing goes through GRAPH, which
        ' targets this bitmap rather than the screen, so nothing shows until the Refresh at the
        ' end.
        Dim OLD_IMAGE As Image = PICT_0.BackgroundImage
        PICT_0.BackgroundImage = New Bitmap(PICT_0.Width, PICT_0.Height)
        If OLD_IMAGE IsNot Nothing Then OLD_IMAGE.Dispose()
        GRAPH = Graphics.FromImage(PICT_0.BackgroundImage)
        Using BACK_BRUSH As New SolidBrush(PICT_0.BackColor)
            GRAPH.FillRectangle(BACK_BRUSH, PICT_0.ClientRectangle)
        End Using
        ' The vertical world span is fixed at 0 to 100 whatever the data, so pressure, flow and
        ' elevation share one frame and their real ranges appear only as the labels passed to
        ' Draw_Text. X_MAX is cleared here because the segment branch adds into it.
        Y_MAX = 100
        X_MAX = 0			' Max X,Y Axis length
        ' All three flags are set to 1 on every call, so the scan below always covers flow,
        ' pressure and elevation; within this routine the flags only gate that scan.
        Z_OK = 1
        Q_OK = 1
        P_OK = 1			' Setup flags for elev, flow, pressure 
        ' Lows start at 9999999 and highs at -9999999 so the first record replaces both. A series
        ' whose every value lies above 9999999 keeps its low at that start value, and one wholly
        ' below -9999999 keeps its high.
        P_LO = 9999999	' Set pressure low value
        P_HI = -9999999	' Set pressure high value
        Z_LO = 9999999	' Set elevation low value
        Z_HI = -9999999	' Set elevation high value
        Q_LO = 9999999	' Set flow low value
        Q_HI = -9999999	' Set flow high value
        ' The x extent depends on the axis chosen in LST_PIPE: entries 0 to 2 use time, entries 3
        ' and 4 use distance along the pipe, and any other index leaves X_MAX at 0.
        Select Case LST_PIPE.SelectedIndex
            Case 0, 1, 2
                ' Calc_Fact converts the entered time from the TIMEUS unit, and the same factor is
                ' divided out again when the end time is labelled, so the label shows the number
                ' the user typed; an entry of 2 with a factor of 60 gives X_MAX 120 and a label of
                ' 2. LENGTH_FACT stays 0 on the length branch, where it is never read.
                LENGTH_FACT = Calc_Fact("TIMESUS", TIMEUS, 0)
                X_MAX = CVal(DAT_TIME.Text) * LENGTH_FACT
            Case 3, 4
                ' Determine max x length of all segments 
                For I = 0 To GRD_SEG.RowCount - 1
                    ' Column 2 of each segment row holds its length, and summing them gives the
                    ' total pipe length, so rows of 1000 and 2500 give X_MAX 3500. No unit factor
                    ' is applied, so this axis is in the grid's own units.
                    X_MAX = X_MAX + CVal(GRD_SEG.Rows(I).Cells(2).Value)
                Next
        End Select
        ' Record 0 of PLOT_DAT is a header rather than a data point: its T field carries the node
        ' count, P the number of data records and Q the value shown as NODE_CNTR on the time axes.
        ' Data records run from 1 to PLOT_CNT.
        PLOT_NODE_CNT = PLOT_DAT(0).T
        PLOT_CNT = PLOT_DAT(0).P
        NODE_CNTR = PLOT_DAT(0).Q
        ' The chart is refused when there are no records, no nodes, the last record's T is 0, or
        ' X_MAX is 0.
        ' This exit comes after the background was cleared, so the box is left blank, Commands(0)
        ' is not called and DRAW_PLOT_OK is not set.
        If PLOT_CNT = 0 Or PLOT_NODE_CNT = 0 Or PLOT_DAT(PLOT_CNT).T = 0 Or X_MAX = 0 Then
            MsgBox("No Data To Plot.", MsgBoxStyle.Critical, "LantaNia Error...")
            GRAPH.Dispose()
            Exit Sub
        End If
        ' Determine y min max values
        For I = 1 To PLOT_CNT
            ' Each record adds its Q, P and Z to the running bounds. In this routine the bounds
            ' are read only as scale labels and in the margin measurement; nothing here places
            ' points by them.
            NODE_DATA = PLOT_DAT(I)
            If Q_OK <> 0 Then
                TP = NODE_DATA.Q
                If Q_LO > TP Then Q_LO = TP			' Test against low y value
                If Q_HI < TP Then Q_HI = TP			' Test against high y value
            End If
            If P_OK <> 0 Then
                TP = NODE_DATA.P
                If P_LO > TP Then P_LO = TP			' Test against low y value
                If P_HI < TP Then P_HI = TP			' Test against high y value
            End If
            If Z_OK <> 0 Then
                TP = PLOT_DAT(I).Z
                If Z_LO > TP Then Z_LO = TP			' Test against low y value
                If Z_HI < TP Then Z_HI = TP			' Test against high y value
            End If
        Next I
        ' Position Node Name Labels On Left Side Of Graph
        ROW_HT = GRAPH.MeasureString("abcABC", Me.Font).Height
        ' ROW_HT, measured from a sample of mixed-case letters, is the height kept free at the
        ' bottom of the bitmap. Each series' high value is formatted with a DEC entry and its
        ' unit, and the widest rendered string sets TXT_W, the left margin that holds the value
        ' labels, while TEXT_H keeps the winning string.
        PLUS_TEXT = Format(Q_HI, DEC(6).FORMAT_STR) & " " & QUS
        ' MeasureString on the bitmap's Graphics returns pixel widths here because no transform
        ' has been set yet; the same call after the transforms would give different numbers.
        CONVA = GRAPH.MeasureString(PLUS_TEXT, Me.Font).Width
        TEXT_H = PLUS_TEXT
        TXT_W = CONVA
        ' Check for greatest width
        PLUS_TEXT = Format(P_HI, DEC(10).FORMAT_STR) & " " & PUS
        CONVA = GRAPH.MeasureString(PLUS_TEXT, Me.Font).Width
        ' A strictly greater width is needed to replace the flow label, so on a tie the earlier
        ' string stays in TEXT_H.
        If CONVA > TXT_W Then
            TEXT_H = PLUS_TEXT
            TXT_W = CONVA
        End If
        PLUS_TEXT = Format(Z_HI, DEC(10).FORMAT_STR) & " " & ZUS
        CONVA = GRAPH.MeasureString(PLUS_TEXT, Me.Font).Width
        If CONVA > TXT_W Then
            TEXT_H = PLUS_TEXT
            TXT_W = CONVA
        End If
        HGT_PICTURE = PICT_0.ClientRectangle.Height
        WID_PICTURE = PICT_0.ClientRectangle.Width
        ' Margins in world units: one thousandth of X_MAX left of the y axis, 5% right of the x
        ' end, and 5% of Y_MAX above and below, giving an x range of -0.001·X_MAX to 1.05·X_MAX
        ' and a y range of -5 to 105.
        LEFT_X = -X_MAX * 0.001		' Create left side offset
        UPPER_X = X_MAX * 1.05			' Create right side offset
        TOP_Y = Y_MAX * 1.05			' Create upper y offset
        LOWER_Y = -Y_MAX * 0.05		' Create lower y offset
        ' Width of picturebox
        SX = (WID_PICTURE - TXT_W) / (UPPER_X - LEFT_X)
        ' Height of picturebox
        SY = (HGT_PICTURE - ROW_HT) / (LOWER_Y - TOP_Y)
        ' SX spreads the world span of 1.051·X_MAX over the width left after the label margin, and
        ' SY spreads the 110-unit y span over the height less one text row; SY is negative so
        ' larger y draws higher. For a 600 by 300 box with TXT_W 80, ROW_HT 15 and X_MAX 3500, SX
        ' = 520 / 3678.5 ≈ 0.1414 and SY = 285 / -110 ≈ -2.591.
        GRAPH.ScaleTransform(SX, SY)
        ' The translation is prepended, so a world point is shifted before it is scaled: pixel x =
        ' (x - LEFT_X)·SX + TXT_W and pixel y = (y - TOP_Y)·SY. In the example y = 100 lands at
        ' about 13 px, y = 0 at about 272 px and y = -5 at 285 px, leaving the bottom ROW_HT free
        ' for text.
        GRAPH.TranslateTransform(-LEFT_X + TXT_W / SX, -TOP_Y)
        ' Plot x, y axis
        PIPE_COLOR = New Pen(Brushes.Black, 0)
        PIPE_COLOR.ScaleTransform(1 / SX, 1 / SY)
        Dim RED_BRUSH As New SolidBrush(Color.Red)
        Dim BLUE_BRUSH As New SolidBrush(Color.Blue)
        Dim GRAY_BRUSH As New SolidBrush(Color.Gray)

        ' The frame is the box from (0,0) to (X_MAX, Y_MAX) in world units, and the extra line at
        ' Y_MAX / 2, that is 50, marks the middle that the value labels later align to.
        GRAPH.DrawLine(PIPE_COLOR, 0, 0, X_MAX, 0)	' Draw x axis
        GRAPH.DrawLine(PIPE_COLOR, 0, 0, 0, Y_MAX)	' Draw left y axis
        GRAPH.DrawLine(PIPE_COLOR, 0, Y_MAX, X_MAX, Y_MAX) ' Draw upper y axis
        GRAPH.DrawLine(PIPE_COLOR, X_MAX, 0, X_MAX, Y_MAX) ' Draw right y axis
        GRAPH.DrawLine(PIPE_COLOR, 0, Y_MAX / 2, X_MAX, Y_MAX / 2) ' Draw equilibrium line
        ' Get delta x spacing line
        X_DELT = X_MAX / 50
        ' X_DELT is one fiftieth of X_MAX, and the loop draws interior lines from one step in to
        ' one step short of X_MAX, nominally 49 of them since the frame already has lines at 0 and
        ' X_MAX; because X_NOW is a Single, rounding in the accumulated steps can shift that count
        ' by one. After the loop X_NOW holds its exit value, about X_MAX, which the "0" labels
        ' below use.
        For X_NOW = X_DELT To X_MAX - X_DELT Step X_DELT
            GRAPH.DrawLine(PIPE_COLOR, X_NOW, 0, X_NOW, Y_MAX) ' Draw vertical line
        Next X_NOW
        LINE_INC = NEXT_INC
        ' Prepending the inverse scale undoes SX and SY for everything drawn afterwards, so text
        ' comes out at normal size in plain pixels. A point (px, py) now lands px pixels right of
        ' the y axis and py pixels below the x axis, so the origin is the corner where the axes
        ' meet and positive y runs downward.
        GRAPH.ScaleTransform(1 / SX, 1 / SY)
        ' Y_MAX·SY is the pixel offset from the x axis to the top frame line in this frame,
        ' negative because it points upward; with SY ≈ -2.591 it is about -259, and half of it
        ' reaches the midline.
        YBOT = Y_MAX * SY             ' Get location of top/plots
        ' Draw units and plot name
        Select Case LST_PLOT.SelectedIndex
            ' Pressure-only labels. An LST_PLOT index outside 0 to 2 matches no case, leaving the
            ' frame and grid without any labels. Each time-axis branch writes two rows below the x
            ' axis, the first at offset 0 and the second 13 pixels down, then one scale through
            ' Draw_Text.
            Case 0 ' Pressure only plot
                Select Case LST_PIPE.SelectedIndex
                    ' Within each plot kind, LST_PIPE entries 0 to 2 label a time axis and 3 and 4
                    ' a length axis; the time entries differ only in that entry 0 alone draws the
                    ' inlet and outlet legend, and in whether Commands(0) follows.
                    Case 0 ' Time vs pressure plot
                        ' Draw time unit value
                        TEXT_W = Format(X_MAX / LENGTH_FACT, DEC(34).FORMAT_STR)
                        ' The end-of-axis value divides LENGTH_FACT back out to show the entered
                        ' time, and subtracting the measured width right-aligns the string on the
                        ' right frame line at X_MAX·SX.
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        ' X_NOW is the grid loop's exit value, so this offset is about three times
                        ' X_MAX·SX from the y axis, with the string's right edge at that point.
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw time ending value
                        TEXT_W = "Time, " & TIMEUS
                        ' Half of X_MAX·SX less half the string width centres the axis title under
                        ' the plot.
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        ' X_MIN is formatted the same way and drawn at the origin, so its left
                        ' edge sits on the y axis.
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        ' TXT_XUS is centred one full text height below the axis, a row under the
                        ' title.
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)

                        ' Draw x axis inlet, outlet
                        TEXT_W = "I = Inlet Node"
                        ' The two legend strings are centred at one quarter and three quarters of
                        ' the axis width, 6 pixels below the axis.
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.25 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 6)
                        TEXT_W = "O = Outlet Node"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.75 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 6)
                        ' The second row, 13 pixels down, repeats the layout with NODE_CNTR, taken
                        ' from the header record's Q, in the right-hand place and "Time Step" as
                        ' its title.
                        TEXT_W = Format(NODE_CNTR, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw time ending value
                        TEXT_W = "Time Step"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 13)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        ' X_MIN is placed at the left end of the second row as well.
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 13)
                        TEXT_W = TXT_XUS
                        ' This repeats the TXT_XUS draw from the first row at the same position,
                        ' one text height below the axis.
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        ' Draw pressure plot
                        TEXT_ADJ_X = YBOT
                        ' YBOT·0.5 is the pixel offset up to the midline, and taking half a font
                        ' height more centres one text line on it; with YBOT -259 and a font
                        ' height of 13 that is -136.
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        ' The pressure scale goes to Draw_Text with P_HI and P_LO from the scan,
                        ' its unit, the DEC(10) format and a red brush; TEXT_ADJ_X and TEXT_START
                        ' are offsets in the same pixel frame, here YBOT and minus one font
                        ' height.
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                        ' Commands(0) follows the time-axis branches except the flow-and-pressure
                        ' entry 1; the length branches never call it.
                        Commands(0)
                    ' Same layout as entry 0 without the inlet and outlet legend.
                    Case 1 ' Time vs pressure plot (not so tall)
                        ' Draw time unit value
                        TEXT_W = Format(X_MAX / LENGTH_FACT, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw time ending value
                        TEXT_W = "Time, " & TIMEUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        TEXT_W = Format(NODE_CNTR, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw time ending value
                        TEXT_W = "Time Step"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 13)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 13)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        ' Draw pressure plot
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                        Commands(0)
                    ' Identical in code to entry 1.
                    Case 2 ' Time vs pressure plot (not so tall)
                        ' Draw time unit value
                        TEXT_W = Format(X_MAX / LENGTH_FACT, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw time ending value
                        TEXT_W = "Time, " & TIMEUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        TEXT_W = Format(NODE_CNTR, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw time ending value
                        TEXT_W = "Time Step"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 13)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 13)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        ' Draw pressure plot
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                        Commands(0)
                    ' Length axis: the end value is X_MAX itself with the DEC(9) format because no
                    ' unit factor was applied, and there is a single row of labels titled with
                    ' LUS.
                    Case 3 ' length vs pressure
                        TEXT_W = Format(X_MAX, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw X axis values
                        ' Draw total length when time = TIMEUS
                        TEXT_W = "Length, " & LUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)

                        ' Draw starting X units (location in pipe) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)

                        ' Draw pressure plot
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                    ' Entry 4 adds an elevation scale: the gray elevation call comes first and the
                    ' red pressure call second, and the two differ by one font height in
                    ' TEXT_ADJ_X, TEXT_ADJ_Y and TEXT_START. The elevation range uses the DEC(3)
                    ' format.
                    Case 4
                        TEXT_W = Format(X_MAX, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw X axis values
                        ' Draw total length when time = TIMEUS
                        TEXT_W = "Length, " & LUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)

                        ' Draw starting X units (location in pipe) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)

                        ' Draw elev
                        TEXT_ADJ_X = YBOT
                        ' For a font height of 13 and YBOT of -259, elevation gets TEXT_ADJ_Y =
                        ' -129.5 - 19.5 = -149 and TEXT_START -26, while pressure gets -136 and
                        ' -13, with TEXT_ADJ_X -259 against -246.
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 1.5
                        TEXT_START = -Me.Font.Height * 2
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Z_HI, Z_LO, ZUS, DEC(3).FORMAT_STR, GRAY_BRUSH)
                        ' Draw press
                        TEXT_ADJ_X = YBOT + Me.Font.Height
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                End Select
            ' Flow-only labels use the same layouts as the pressure branches, with Q_HI, Q_LO,
            ' QUS, the DEC(6) format and a blue brush in place of the pressure values.
            Case 1 ' Flow only plot
                Select Case LST_PIPE.SelectedIndex
                    ' Time axis with the legend, as in the pressure entry 0; the single flow scale
                    ' is centred on the midline.
                    Case 0 ' Time vs flow plot
                        ' Draw time unit value
                        TEXT_W = Format(X_MAX / LENGTH_FACT, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw time ending value
                        TEXT_W = "Time, " & TIMEUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)


                        ' Draw x axis inlet, outlet
                        TEXT_W = "I = Inlet Node"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.25 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 6)
                        TEXT_W = "O = Outlet Node"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.75 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 6)
                        TEXT_W = Format(NODE_CNTR, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw time ending value
                        TEXT_W = "Time Step"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 13)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 13)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        ' Draw flow plot
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                        Commands(0)
                    Case 1 ' Time vs flow plot (not so tall)
                        ' Draw time unit value
                        TEXT_W = Format(X_MAX / LENGTH_FACT, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw time ending value
                        TEXT_W = "Time, " & TIMEUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        TEXT_W = Format(NODE_CNTR, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw time ending value
                        TEXT_W = "Time Step"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 13)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 13)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        ' Draw flow plot
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                        Commands(0)
                    Case 2 ' Time vs flow plot (shortest tall)
                        ' Draw time unit value
                        TEXT_W = Format(X_MAX / LENGTH_FACT, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw time ending value
                        TEXT_W = "Time, " & TIMEUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        TEXT_W = Format(NODE_CNTR, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw time ending value
                        TEXT_W = "Time Step"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 13)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 13)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        ' Draw flow plot
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                        Commands(0)
                    ' Length axis with a single flow scale centred on the midline, no legend and
                    ' no second row.
                    Case 3 ' length vs flow
                        TEXT_W = Format(X_MAX, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw X axis values
                        ' Draw total length when time = TIMEUS
                        TEXT_W = "Length, " & LUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)

                        ' Draw starting X units (location in pipe) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)

                        ' Draw flow
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                    Case 4 ' length vs elev and flow
                        TEXT_W = Format(X_MAX, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw X axis values
                        ' Draw total length when time = TIMEUS
                        TEXT_W = "Length, " & LUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)

                        ' Draw starting X units (location in pipe) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)

                        ' Draw elev
                        TEXT_ADJ_X = YBOT
                        ' Elevation here sits one font height above the midline and flow half a
                        ' font height below it, a different spacing from the pressure-only entry
                        ' 4: with font height 13 and YBOT -259 that gives -142.5 and -123, with
                        ' TEXT_START -26 and -13.
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height
                        TEXT_START = -Me.Font.Height * 2
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Z_HI, Z_LO, ZUS, DEC(3).FORMAT_STR, GRAY_BRUSH)
                        ' Draw flow
                        TEXT_ADJ_X = YBOT + Me.Font.Height
                        TEXT_ADJ_Y = YBOT * 0.5 + Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                End Select
            ' Combined flow and pressure: every entry stacks two scales, red pressure first with
            ' TEXT_START of minus two font heights, then blue flow one font height further in
            ' TEXT_ADJ_X with TEXT_START of minus one.
            Case 2 ' Flow and pressure plot
                Select Case LST_PIPE.SelectedIndex
                    Case 0 ' Time vs flow and pressure plot
                        ' Draw time unit value
                        TEXT_W = Format(X_MAX / LENGTH_FACT, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw time ending value
                        TEXT_W = "Time, " & TIMEUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)

                        ' Draw x axis inlet, outlet
                        TEXT_W = "I = Inlet Node"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.25 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 6)
                        TEXT_W = "O = Outlet Node"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.75 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 6)
                        TEXT_W = Format(NODE_CNTR, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw time ending value
                        TEXT_W = "Time Step"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 13)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 13)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        ' Draw pressure plot
                        TEXT_ADJ_X = YBOT
                        ' Pressure is set one and a half font heights above the midline and flow
                        ' half a height above it, so the two TEXT_ADJ_Y values are one font height
                        ' apart: -149 and -136 with YBOT -259 and font height 13.
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 1.5
                        TEXT_START = -Me.Font.Height * 2
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                        ' Draw flow plot
                        TEXT_ADJ_X = YBOT + Me.Font.Height
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                        Commands(0)
                    ' Same as entry 0 without the legend; unlike entries 0 and 2, this entry
                    ' returns to the common tail without calling Commands(0).
                    Case 1 ' Time vs flow and pressure plot (not so tall)
                        ' Draw time unit value
                        TEXT_W = Format(X_MAX / LENGTH_FACT, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw time ending value
                        TEXT_W = "Time, " & TIMEUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        TEXT_W = Format(NODE_CNTR, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw time ending value
                        TEXT_W = "Time Step"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 13)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 13)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        ' Draw pressure plot
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 1.5
                        TEXT_START = -Me.Font.Height * 2
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                        ' Draw flow plot
                        TEXT_ADJ_X = YBOT + Me.Font.Height
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                    ' Same as entry 1, followed by Commands(0).
                    Case 2 ' Time vs flow and pressure plot (shortest tall)
                        ' Draw time unit value
                        TEXT_W = Format(X_MAX / LENGTH_FACT, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw time ending value
                        TEXT_W = "Time, " & TIMEUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        TEXT_W = Format(NODE_CNTR, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 13)
                        ' Draw time ending value
                        TEXT_W = "Time Step"
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 13)
                        ' Draw starting X units (start time) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(34).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 13)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)
                        ' Draw pressure plot
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 1.5
                        TEXT_START = -Me.Font.Height * 2
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                        ' Draw flow plot
                        TEXT_ADJ_X = YBOT + Me.Font.Height
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                        Commands(0)
                    ' Length axis with the same two-scale offsets as the time entries above and a
                    ' single row of axis labels.
                    Case 3 ' length vs flow and pressure
                        TEXT_W = Format(X_MAX, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw X axis values
                        ' Draw total length when time = TIMEUS
                        TEXT_W = "Length, " & LUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)

                        ' Draw starting X units (location in pipe) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)

                        ' Draw pressure
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 1.5
                        TEXT_START = -Me.Font.Height * 2
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                        ' Draw flow
                        TEXT_ADJ_X = YBOT + Me.Font.Height
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                    ' Three scales, gray elevation, red pressure and blue flow, each one font
                    ' height further in TEXT_ADJ_X and TEXT_ADJ_Y than the last and one less
                    ' negative in TEXT_START: with font height 13 and YBOT -259 the TEXT_ADJ_Y
                    ' values are -149, -136 and -123 and TEXT_START runs -39, -26, -13.
                    Case 4 ' length vs elev, flow, and pressure
                        TEXT_W = Format(X_MAX, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw inc units above units
                        TEXT_W = Format(0, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_NOW * 3 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width, 0)
                        ' Draw X axis values
                        ' Draw total length when time = TIMEUS
                        TEXT_W = "Length, " & LUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX / 2 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, 0)

                        ' Draw starting X units (location in pipe) (x sites for in)
                        TEXT_W = Format(X_MIN, DEC(9).FORMAT_STR)
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, 0, 0)
                        TEXT_W = TXT_XUS
                        GRAPH.DrawString(TEXT_W, Me.Font, Brushes.Black, X_MAX * 0.5 * SX - GRAPH.MeasureString(TEXT_W, Me.Font).Width * 0.5, GRAPH.MeasureString(TEXT_W, Me.Font).Height)

                        ' Draw elev
                        TEXT_ADJ_X = YBOT
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 1.5
                        TEXT_START = -Me.Font.Height * 3
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Z_HI, Z_LO, ZUS, DEC(3).FORMAT_STR, GRAY_BRUSH)
                        ' Draw press
                        TEXT_ADJ_X = YBOT + Me.Font.Height
                        TEXT_ADJ_Y = YBOT * 0.5 - Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 2
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, P_HI, P_LO, PUS, DEC(10).FORMAT_STR, RED_BRUSH)
                        ' Draw flow
                        TEXT_ADJ_X = YBOT + Me.Font.Height * 2
                        TEXT_ADJ_Y = YBOT * 0.5 + Me.Font.Height * 0.5
                        TEXT_START = -Me.Font.Height * 1
                        Draw_Text(GRAPH, TEXT_ADJ_X, TEXT_ADJ_Y, TEXT_START, Q_HI, Q_LO, QUS, DEC(6).FORMAT_STR, BLUE_BRUSH)
                End Select
        End Select
        ' Refresh repaints the box so the new background bitmap appears; before this the drawing
        ' exists only in the bitmap.
        PICT_0.Refresh()
        ' The pen, brushes and Graphics are released once drawing is done, while the bitmap itself
        ' stays in place as BackgroundImage.
        PIPE_COLOR.Dispose()
        RED_BRUSH.Dispose()
        BLUE_BRUSH.Dispose()
        GRAY_BRUSH.Dispose()
        GRAPH.Dispose()
        ' Reached only on the full drawing path, so the cancel and no-data exits leave
        ' DRAW_PLOT_OK as it was.
        DRAW_PLOT_OK = 1
    End Sub
#End Region

End Class
