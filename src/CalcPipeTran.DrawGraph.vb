Option Strict Off
Option Explicit On

Partial Friend Class CalcPipeTran
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the chart from the form's shared fields. It makes a new bitmap, sets a transform
    ''' from data units to pixels, and then picks curves by LST_PLOT and LST_PIPE. Time plots walk
    ''' PLOT_DAT with stride PLOT_NODE_CNT; along-pipe plots read one block of it. Callers must
    ''' first fill PLOT_DAT and the range, scale and count fields and set DRAW_PLOT_OK to nonzero.
    ''' </summary>
    Public Sub Draw_Graph()
        Dim TXT As String
        TXT = ""
        Dim ELTY As Double
        Dim X_SPC As Single, Y_SPC As Single
        Dim I As Long
        Dim NEXT_SEC As Long
        Dim VAL_X_PREV As Single, VAL_Y_PREV As Single
        Dim VAL_X As Single, VAL_Y As Single
        Dim G As Graphics
        Dim MY_PEN As Pen
        Dim NX As Integer
        Dim XX As Single, YY As Single
        Dim SF As New StringFormat
        If DRAW_PLOT_OK = 0 Then Exit Sub
        Dim BFont As Font
        Try
            BFont = New Font("Century", 12, FontStyle.Bold)
        Catch
            BFont = New Font(Me.Font, FontStyle.Bold)
        End Try
        ' Assigning a fresh bitmap each call discards the previous chart, so every branch below
        ' draws onto a blank image.
        Dim OLD_IMG As Image = PICT_0.Image
        PICT_0.Image = New Bitmap(PICT_0.Width, PICT_0.Height)
        If OLD_IMG IsNot Nothing Then OLD_IMG.Dispose()
        G = Graphics.FromImage(PICT_0.Image)
        G.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        Using CLR_BRUSH As New SolidBrush(Color.Transparent)
            G.FillRectangle(CLR_BRUSH, PICT_0.ClientRectangle)
        End Using
        SF.Alignment = StringAlignment.Center
        SF.LineAlignment = StringAlignment.Center
        ' Minimum horizontal gap between labels on one curve. For example, X_MAX = 500 gives XX =
        ' 20, so labels go at points where x first reaches 20, 40, 60 and so on.
        XX = X_MAX / 25 'space to place text
        MY_PEN = New Pen(Brushes.Black, 0)
        ELTY = PLOT_DAT(0).L / Calc_Fact("LUS", LUS, 0)
        ' GDI+ prepends new transforms by default, so the translate added next acts before this
        ' scale. A data point (x, y) ends up at pixel ((x - LEFT_X) * SX + TXT_W, (y - TOP_Y) *
        ' SY).
        G.ScaleTransform(SX, SY)
        G.TranslateTransform(-LEFT_X + (TXT_W / SX), -TOP_Y)
        ' The pen's own transform cancels the world scale, so the width of 3 set below stays close
        ' to 3 pixels whatever SX and SY are.
        MY_PEN.ScaleTransform(1 / SX, 1 / SY)
        ' LST_PLOT picks the quantity; each case then branches on LST_PIPE for the location.
        Select Case LST_PLOT.SelectedIndex
            Case 0 'P
                Select Case LST_PIPE.SelectedIndex
                    Case 0 'Both
                        ' Pressure scale. For example, P_LO = 100, P_HI = 300 and Y_MAX = 400 give
                        ' YY = 2, so P = 250 plots at y = 300.
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        ' The start point equals the first point of the loop, so the first
                        ' DrawLine has zero length and the curve begins exactly at record 1.
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).P - P_LO) * YY
                        ' Inlet series: record 1 of each block. With PLOT_NODE_CNT = 5 and
                        ' PLOT_CNT = 20 it visits 1, 6, 11 and 16, one per time step.
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        X_SPC = XX
                        ' Prepending the inverse scale leaves net scale 1 but keeps the translate.
                        ' Passing the data point times SX and SY therefore puts the letter on the
                        ' curve while the font stays unscaled.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).P - P_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            TXT = "I"
                            ' The label goes at the previous point once x reaches the next
                            ' threshold, and the threshold then moves up by XX. This allows at
                            ' most one label per point and about one per XX of width.
                            If VAL_X_PREV >= X_SPC Then
                                G.DrawString(TXT, BFont, Brushes.Red, (VAL_X_PREV) * SX, (VAL_Y_PREV) * SY, SF)
                                X_SPC = X_SPC + XX
                            End If
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        ' Restores the data scale before the outlet curve is drawn with the same
                        ' pen.
                        G.ScaleTransform(SX, SY)
                        ' Outlet series: the last record of each block. With PLOT_NODE_CNT = 5 and
                        ' PLOT_CNT = 20 it visits 5, 10, 15 and 20.
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).P - P_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        X_SPC = XX
                        G.ScaleTransform(1 / SX, 1 / SY)
                        ' Same threshold walk as the inlet labels, restarted at XX, so the O
                        ' letters are spaced on their own curve.
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).P - P_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            TXT = "O"
                            If VAL_X_PREV >= X_SPC Then
                                G.DrawString(TXT, BFont, Brushes.Red, (VAL_X_PREV) * SX, (VAL_Y_PREV) * SY, SF)
                                X_SPC = X_SPC + XX
                            End If
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        ' Leaves the Graphics at data scale, matching the state the other branches
                        ' end in.
                        G.ScaleTransform(SX, SY)
                    ' Inlet curve only, with no labels.
                    Case 1 'Inlet End
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).P - P_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                    ' Outlet-only curve. The loop uses the outlet stride from mode 0, and no
                    ' labels are drawn.
                    Case 2 'Outlet End
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).P - P_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                    Case 3 'Time Step Graph  At Node
                        ' Every along-pipe branch calls Set_Form(0) and Set_Play_Cmd(99) before
                        ' drawing, then Set_Form(1) and Set_Play_Cmd(0) after the caption, so
                        ' these pairs must stay around the drawing.
                        Call Set_Form(0)
                        Call Set_Play_Cmd(99)
                        NEXT_SEC = NEXT_INC
                        NX = 0
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        ' Block to read. For example, NEXT_INC = 3 gives PLT_IDX = 2, so with 4
                        ' nodes the profile reads records 9 to 12.
                        PLT_IDX = NEXT_SEC - 1
                        ' Gated by P_OK: when it is zero only the caption is drawn.
                        If P_OK Then
                            VAL_X_PREV = 0
                            VAL_X = 0
                            VAL_Y_PREV = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + 1).P - P_LO) * YY
                            ' The horizontal position accumulates segment lengths taken from
                            ' records 1 to PLOT_NODE_CNT - 1 of step 0, whatever step is shown.
                            ' Lengths 100, 150 and 100 place the four nodes at x = 0, 100, 250 and
                            ' 350.
                            For I = 2 To PLOT_NODE_CNT
                                VAL_Y = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + I).P - P_LO) * YY
                                VAL_X = VAL_X + PLOT_DAT(I - 1).L
                                G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                                VAL_X_PREV = VAL_X
                                VAL_Y_PREV = VAL_Y
                            Next I
                        End If
                        ' Returns to unit scale so that the caption is drawn at font size.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        ' Both numbers in the caption are NEXT_INC - 1, so NEXT_INC = 4 gives
                        ' "Time Step 3, 3 Seconds".
                        TXT = "Time Step " & NEXT_INC - 1 & ", " & NEXT_INC - 1 & " Seconds"
                        ' The x position subtracts half the measured text width from the centre
                        ' X_MAX / 2, in pixels, so the caption is centred. y = 13 is given in
                        ' unscaled units and is still shifted by the translate.
                        G.DrawString(TXT, Me.Font, Brushes.Black, X_MAX / 2 * SX - G.MeasureString(TXT, Me.Font).Width * 0.5, 13)
                        Call Set_Form(1)
                        Call Set_Play_Cmd(0)
                    ' Draws the same pressure profile and caption as mode 3, with the same
                    ' Set_Form and Set_Play_Cmd bracketing.
                    Case 4 'Time Step Graph  Next Node
                        Call Set_Form(0)
                        Call Set_Play_Cmd(99)
                        NEXT_SEC = NEXT_INC
                        NX = 0
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        PLT_IDX = NEXT_SEC - 1
                        If P_OK Then
                            VAL_X_PREV = 0
                            VAL_X = 0
                            VAL_Y_PREV = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + 1).P - P_LO) * YY
                            For I = 2 To PLOT_NODE_CNT
                                VAL_Y = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + I).P - P_LO) * YY
                                VAL_X = VAL_X + PLOT_DAT(I - 1).L
                                G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                                VAL_X_PREV = VAL_X
                                VAL_Y_PREV = VAL_Y
                            Next I
                        End If
                        ' Unit scale again for the caption text.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        TXT = "Time Step " & NEXT_INC - 1 & ", " & NEXT_INC - 1 & " Seconds"
                        G.DrawString(TXT, Me.Font, Brushes.Black, X_MAX / 2 * SX - G.MeasureString(TXT, Me.Font).Width * 0.5, 13)
                        Call Set_Form(1)
                        Call Set_Play_Cmd(0)
                End Select
            ' The flow branches follow the pressure ones with blue ink, Q values and the Q_LO to
            ' Q_HI range.
            Case 1 'Q
                Select Case LST_PIPE.SelectedIndex
                    Case 0 'Both
                        ' Flow scale. For example, Q_LO = 0, Q_HI = 50 and Y_MAX = 400 give YY =
                        ' 8.
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).Q - Q_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        X_SPC = XX
                        ' Same unscaled labelling as the pressure inlet curve, using Q values for
                        ' the positions.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).Q - Q_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            TXT = "I"
                            If VAL_X_PREV >= X_SPC Then
                                G.DrawString(TXT, BFont, Brushes.Blue, (VAL_X_PREV) * SX, (VAL_Y_PREV) * SY, SF)
                                X_SPC = X_SPC + XX
                            End If
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        G.ScaleTransform(SX, SY)
                        ' Outlet flow series starts at the last node of step 0.
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).Q - Q_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        X_SPC = XX
                        G.ScaleTransform(1 / SX, 1 / SY)
                        ' O labels for the outlet flow curve, spaced by the same XX threshold
                        ' walk.
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).Q - Q_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            TXT = "O"
                            If VAL_X_PREV >= X_SPC Then
                                G.DrawString(TXT, BFont, Brushes.Blue, (VAL_X_PREV) * SX, (VAL_Y_PREV) * SY, SF)
                                X_SPC = X_SPC + XX
                            End If
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        G.ScaleTransform(SX, SY)
                    ' Inlet flow only, with no labels.
                    Case 1 'Inlet End
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).Q - Q_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                    ' Outlet flow only, with no labels.
                    Case 2 'Outlet End
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).Q - Q_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                    ' Flow profile along the pipe at block NEXT_INC - 1, gated by Q_OK.
                    Case 3 'Time Step Graph  At Node
                        Call Set_Form(0)
                        Call Set_Play_Cmd(99)
                        NEXT_SEC = NEXT_INC
                        NX = 0
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        PLT_IDX = NEXT_SEC - 1
                        ' At zero, Q_OK skips the curve and leaves only the caption.
                        If Q_OK Then
                            VAL_X_PREV = 0
                            VAL_X = 0
                            VAL_Y_PREV = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + 1).Q - Q_LO) * YY
                            For I = 2 To PLOT_NODE_CNT
                                VAL_Y = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + I).Q - Q_LO) * YY
                                ' Same distances from step 0 lengths as the pressure profile, so
                                ' nodes line up across quantities.
                                VAL_X = VAL_X + PLOT_DAT(I - 1).L
                                G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                                VAL_X_PREV = VAL_X
                                VAL_Y_PREV = VAL_Y
                            Next I
                        End If
                        ' Unit scale for the caption.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        TXT = "Time Step " & NEXT_INC - 1 & ", " & NEXT_INC - 1 & " Seconds"
                        G.DrawString(TXT, Me.Font, Brushes.Black, X_MAX / 2 * SX - G.MeasureString(TXT, Me.Font).Width * 0.5, 13)
                        Call Set_Form(1)
                        Call Set_Play_Cmd(0)
                    ' Same as flow mode 3.
                    Case 4 'Time Step Graph  Next Node
                        Call Set_Form(0)
                        Call Set_Play_Cmd(99)
                        NEXT_SEC = NEXT_INC
                        NX = 0
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        PLT_IDX = NEXT_SEC - 1
                        If Q_OK Then
                            VAL_X_PREV = 0
                            VAL_X = 0
                            VAL_Y_PREV = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + 1).Q - Q_LO) * YY
                            For I = 2 To PLOT_NODE_CNT
                                VAL_Y = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + I).Q - Q_LO) * YY
                                VAL_X = VAL_X + PLOT_DAT(I - 1).L
                                G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                                VAL_X_PREV = VAL_X
                                VAL_Y_PREV = VAL_Y
                            Next I
                        End If
                        ' Caption drawn at font size, centred on X_MAX / 2.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        TXT = "Time Step " & NEXT_INC - 1 & ", " & NEXT_INC - 1 & " Seconds"
                        G.DrawString(TXT, Me.Font, Brushes.Black, X_MAX / 2 * SX - G.MeasureString(TXT, Me.Font).Width * 0.5, 13)
                        Call Set_Form(1)
                        Call Set_Play_Cmd(0)
                End Select
            ' Both quantities share the plot height: each curve is scaled to its own range, so the
            ' heights of red and blue are not comparable in units.
            Case 2 'Both
                Select Case LST_PIPE.SelectedIndex
                    Case 0 'Both
                        'draw P
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).P - P_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        X_SPC = XX
                        G.ScaleTransform(1 / SX, 1 / SY)
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).P - P_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            TXT = "I"
                            If VAL_X_PREV >= X_SPC Then
                                G.DrawString(TXT, BFont, Brushes.Red, (VAL_X_PREV) * SX, (VAL_Y_PREV) * SY, SF)
                                X_SPC = X_SPC + XX
                            End If
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        ' Data scale restored before the outlet pressure curve.
                        G.ScaleTransform(SX, SY)
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).P - P_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        X_SPC = XX
                        G.ScaleTransform(1 / SX, 1 / SY)
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).P - P_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            TXT = "O"
                            If VAL_X_PREV >= X_SPC Then
                                G.DrawString(TXT, BFont, Brushes.Red, (VAL_X_PREV) * SX, (VAL_Y_PREV) * SY, SF)
                                X_SPC = X_SPC + XX
                            End If
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        ' The data scale must be back in place before the flow curves, which draw
                        ' in data units.
                        G.ScaleTransform(SX, SY)
                        'draw Q
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).Q - Q_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        X_SPC = XX
                        ' Flow inlet labels, restarted at XX independently of the pressure labels.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).Q - Q_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            TXT = "I"
                            If VAL_X_PREV >= X_SPC Then
                                G.DrawString(TXT, BFont, Brushes.Blue, (VAL_X_PREV) * SX, (VAL_Y_PREV) * SY, SF)
                                X_SPC = X_SPC + XX
                            End If
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        G.ScaleTransform(SX, SY)
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).Q - Q_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        X_SPC = XX
                        ' Outlet flow labels.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).Q - Q_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            TXT = "O"
                            If VAL_X_PREV >= X_SPC Then
                                G.DrawString(TXT, BFont, Brushes.Blue, (VAL_X_PREV) * SX, (VAL_Y_PREV) * SY, SF)
                                X_SPC = X_SPC + XX
                            End If
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        ' Ends at data scale like the other time branches.
                        G.ScaleTransform(SX, SY)
                    ' Inlet pressure and flow, with no labels; the pen colour and scale are
                    ' switched between the two curves.
                    Case 1 'Inlet End
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).P - P_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        'draw Q
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(1).T
                        VAL_Y_PREV = (PLOT_DAT(1).Q - Q_LO) * YY
                        For I = 1 To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                    ' Outlet pressure and flow, with no labels.
                    Case 2 'Outlet End
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).P - P_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).P - P_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                        'draw Q
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        VAL_X_PREV = PLOT_DAT(PLOT_NODE_CNT).T
                        VAL_Y_PREV = (PLOT_DAT(PLOT_NODE_CNT).Q - Q_LO) * YY
                        For I = PLOT_NODE_CNT To PLOT_CNT Step PLOT_NODE_CNT
                            VAL_X = PLOT_DAT(I).T
                            VAL_Y = (PLOT_DAT(I).Q - Q_LO) * YY
                            G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                            VAL_X_PREV = VAL_X
                            VAL_Y_PREV = VAL_Y
                        Next I
                    ' Both profiles at the same block: pressure gated by P_OK, then flow gated by
                    ' Q_OK, then one caption.
                    Case 3 'Time Step Graph  At Node
                        Call Set_Form(0)
                        Call Set_Play_Cmd(99)
                        NEXT_SEC = NEXT_INC
                        NX = 0
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        PLT_IDX = NEXT_SEC - 1
                        If P_OK Then
                            VAL_X_PREV = 0
                            VAL_X = 0
                            VAL_Y_PREV = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + 1).P - P_LO) * YY
                            For I = 2 To PLOT_NODE_CNT
                                VAL_Y = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + I).P - P_LO) * YY
                                VAL_X = VAL_X + PLOT_DAT(I - 1).L
                                G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                                VAL_X_PREV = VAL_X
                                VAL_Y_PREV = VAL_Y
                            Next I
                        End If
                        ' NEXT_SEC and PLT_IDX are recomputed from the same NEXT_INC, so the flow
                        ' profile reads the same block as the pressure profile.
                        NEXT_SEC = NEXT_INC
                        NX = 0
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        PLT_IDX = NEXT_SEC - 1
                        If Q_OK Then
                            VAL_X_PREV = 0
                            VAL_X = 0
                            VAL_Y_PREV = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + 1).Q - Q_LO) * YY
                            For I = 2 To PLOT_NODE_CNT
                                VAL_Y = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + I).Q - Q_LO) * YY
                                ' Same node distances as the pressure profile above.
                                VAL_X = VAL_X + PLOT_DAT(I - 1).L
                                G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                                VAL_X_PREV = VAL_X
                                VAL_Y_PREV = VAL_Y
                            Next I
                        End If
                        ' Unit scale for the shared caption.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        TXT = "Time Step " & NEXT_INC - 1 & ", " & NEXT_INC - 1 & " Seconds"
                        G.DrawString(TXT, Me.Font, Brushes.Black, X_MAX / 2 * SX - G.MeasureString(TXT, Me.Font).Width * 0.5, 13)
                        Call Set_Form(1)
                        Call Set_Play_Cmd(0)
                    ' Same as mode 3 for both quantities.
                    Case 4 'Time Step Graph  Next Node
                        Call Set_Form(0)
                        Call Set_Play_Cmd(99)
                        NEXT_SEC = NEXT_INC
                        NX = 0
                        YY = Y_MAX / (P_HI - P_LO)
                        MY_PEN.Color = Color.Red
                        MY_PEN.Width = 3
                        PLT_IDX = NEXT_SEC - 1
                        If P_OK Then
                            VAL_X_PREV = 0
                            VAL_X = 0
                            VAL_Y_PREV = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + 1).P - P_LO) * YY
                            For I = 2 To PLOT_NODE_CNT
                                VAL_Y = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + I).P - P_LO) * YY
                                VAL_X = VAL_X + PLOT_DAT(I - 1).L
                                G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                                VAL_X_PREV = VAL_X
                                VAL_Y_PREV = VAL_Y
                            Next I
                        End If
                        ' Same block as the pressure profile, for the flow curve.
                        NEXT_SEC = NEXT_INC
                        NX = 0
                        YY = Y_MAX / (Q_HI - Q_LO)
                        MY_PEN.Color = Color.Blue
                        MY_PEN.Width = 3
                        PLT_IDX = NEXT_SEC - 1
                        If Q_OK Then
                            VAL_X_PREV = 0
                            VAL_X = 0
                            VAL_Y_PREV = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + 1).Q - Q_LO) * YY
                            For I = 2 To PLOT_NODE_CNT
                                VAL_Y = (PLOT_DAT((PLT_IDX * PLOT_NODE_CNT) + I).Q - Q_LO) * YY
                                VAL_X = VAL_X + PLOT_DAT(I - 1).L
                                G.DrawLine(MY_PEN, VAL_X_PREV, VAL_Y_PREV, VAL_X, VAL_Y)
                                VAL_X_PREV = VAL_X
                                VAL_Y_PREV = VAL_Y
                            Next I
                        End If
                        ' Unit scale for the caption, then the bracketing calls.
                        G.ScaleTransform(1 / SX, 1 / SY)
                        TXT = "Time Step " & NEXT_INC - 1 & ", " & NEXT_INC - 1 & " Seconds"
                        G.DrawString(TXT, Me.Font, Brushes.Black, X_MAX / 2 * SX - G.MeasureString(TXT, Me.Font).Width * 0.5, 13)
                        Call Set_Form(1)
                        Call Set_Play_Cmd(0)
                End Select
        End Select
        ' Drawing into the bitmap after it is assigned does not repaint the picture box, so
        ' Refresh is needed to show the new chart.
        PICT_0.Refresh()
        G.Dispose()
        MY_PEN.Dispose()
        BFont.Dispose()
    End Sub
End Class
