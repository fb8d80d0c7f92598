Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Devices
''' <summary>
''' Prints a DataGridView as a ruled table onto the Graphics in PRINT_EVENT. Every routine moves the
''' shared vertical cursor PRINT_Y in steps of PRINT_LSPACE, between margins PG_LMARG and PG_WID.
''' Grid_Columns fills a per-column width array, with 0 for hidden columns. Print_Grid_Header and
''' Print_Grid_Lines then walk that array to place header text and column rules. Print_Page_Title
''' and Print_Grid_Footer write the title at the top margin and the version and page text at the
''' bottom.
''' </summary>
Module FNCT_PRINT_VIEW
    '
    Public PRINT_INDEX As Short
    ''' <summary>
    ''' Distance above the page bottom at which Print_Grid_Footer writes its line.
    ''' </summary>
    Public PG_INCY As Single           ' Increment Bottom
    Dim MTAB As Short                  ' Tab Length
    Dim PG_HEADER_TEXT As String       ' Page Header Text
    Dim PBTM As Single                 ' Bottom Of Page
    '
    Public Function PageCnt(ByRef X As Double) As Integer
        '
        Dim Y As String
        Dim Z As Double
        '
        Y = Format(X, "0.00")
        ' Drops the last three characters (".00") to get the whole part. Any remainder rounds up:
        ' 2.30 gives 3, 4.00 gives 4, and 2.001 formats as "2.00" but still gives 3.
        Z = Left(Y, Len(Y) - 3)
        If X - Z > 0 Then
            PageCnt = Z + 1
        Else
            PageCnt = Z
        End If
        '
    End Function
    '
    Public Function GetWhole(ByRef X As Double) As Short
        '
        Dim cWork As String
        '
        cWork = Format(X, "0.0")
        ' Rounds to one decimal before truncating, so 3.94 gives 3 but 3.96 formats as "4.0" and
        ' gives 4.
        GetWhole = Left(cWork, Len(cWork) - 2)
        '
    End Function
    '
    Public Sub Do_Printer_Print()
        '
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '
    End Sub
    '
    Public Sub Print_Grid_Header(ByRef GRD As DataGridView, ByRef START_GRID_Y As Single, ByRef X_BUF As Single, ByRef LAST_FLD As Short, ByRef FIRST_DBL As Short, ByRef GRID_COL() As Single, ByRef FIRST_COL As Short, ByRef HEADER_ROW As Short, ByVal REC_NO_OK As Short)
        '
        Dim LASTX As Single
        Dim PRINT_X As Single
        Dim GRID_X As Single
        Dim COL_WID As Single
        Dim I As Short
        Dim WHERE_STR As String
        Dim OLD_FONT As System.Drawing.Font
        '
        OLD_FONT = PRINT_FONT
        PRINT_FONT = New System.Drawing.Font(OLD_FONT, FontStyle.Bold)
        OLD_FONT.Dispose()
        '
        PRINT_X = PG_LMARG + X_BUF
        ' Despite its name, GRID_X holds the vertical start of the header row; PRINT_Y is reset to
        ' it for each column, so every header starts on the same row.
        GRID_X = START_GRID_Y
        '
        LASTX = PG_LMARG
        COL_WID = 0
        '
        If GRID_COL(0) <> 0 Then
            '
            I = 0
            PRINT_Y = GRID_X
            LASTX = LASTX + COL_WID
            COL_WID = GRID_COL(I)
            PRINT_X = LASTX + X_BUF
            WHERE_STR = GRD.Columns(I).HeaderText
            ' Column 0 is printed first when it has width. Each column starts at the left margin
            ' plus the widths before it plus X_BUF. With PG_LMARG 1, widths 0.5 and 1.2 and X_BUF
            ' 0.05, the headers start at 1.05 and 1.55.
            Call Do_Print_Fit(PRINT_X, GRID_COL(I) - X_BUF, WHERE_STR, False, False, 0)
            '
        End If
        '
        For I = FIRST_COL To LAST_FLD
            ' Hidden columns (width 0) are skipped without moving LASTX.
            If GRID_COL(I) = 0 Then GoTo LOOP_BTM
            PRINT_Y = GRID_X
            LASTX = LASTX + COL_WID
            COL_WID = GRID_COL(I)
            PRINT_X = LASTX + X_BUF
            WHERE_STR = GRD.Columns(I).HeaderText
            '
            Call Do_Print_Fit(PRINT_X, GRID_COL(I) - X_BUF, WHERE_STR, False, False, 0)
            '
LOOP_BTM:
        Next I
        '
        OLD_FONT = PRINT_FONT
        PRINT_FONT = New System.Drawing.Font(OLD_FONT, System.Drawing.FontStyle.Regular)
        OLD_FONT.Dispose()
        '
    End Sub
    '
    Public Sub Print_Grid_Lines(ByRef ADJ_Y As Single, ByRef START_GRID_Y As Single, ByRef NUMLINES As Short, ByRef NUMCOLS As Short, ByRef FIRST_COL As Short, ByRef END_COL As Short, ByRef FIRST_DBL As Short, ByRef FIRST_LINE As Single, ByRef COL() As Single, ByVal REC_NO_OK As Short)
        '
        Dim HCHK As Single
        Dim HISAVE As Single
        Dim HOSAVE As Single
        Dim I As Single
        Dim H As Short
        Dim LINETOP As Short
        '
        HOSAVE = PG_LMARG
        '
        PRINT_Y = PRINT_Y - PRINT_LSPACE
        ' The first rule runs across the full width one line above the current cursor.
        PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, HOSAVE, PRINT_Y, HOSAVE + PG_WID, PRINT_Y)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '
        If Not FIRST_DBL Then
            ' For a single-height header, a rule is drawn below it at one line spacing.
            PRINT_Y = PRINT_LSPACE + START_GRID_Y
            PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, HOSAVE, PRINT_Y, HOSAVE + PG_WID, PRINT_Y)
        End If
        '
        For LINETOP = 2 To NUMLINES + 1
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            ' Row rules sit at START_GRID_Y + 2..NUMLINES+1 line spacings. With NUMLINES 3 the
            ' last is at +4, and that final PRINT_Y is the bottom of every vertical rule.
            PRINT_Y = LINETOP * PRINT_LSPACE + START_GRID_Y
            PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, HOSAVE, PRINT_Y, HOSAVE + PG_WID, PRINT_Y)
        Next LINETOP
        '
        HISAVE = PG_LMARG
        HCHK = PG_LMARG + PG_WID
        '
        If COL(0) Then
            '
            HISAVE = HISAVE + COL(0)
            If HISAVE <= HCHK Then
                PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, HISAVE, START_GRID_Y, HISAVE, PRINT_Y)
            End If
            '
        End If
        '
        For H = FIRST_COL To END_COL
            If COL(H) <> 0 Then
                ' Column rules sit at the running right edge of each visible column, starting from
                ' the left margin.
                HISAVE = HISAVE + COL(H)
                If HISAVE <= HCHK Then
                    PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, HISAVE, START_GRID_Y, HISAVE, PRINT_Y)
                Else
                    ' A column crossing the right page edge is trimmed. COL is ByRef, so the
                    ' caller's width shrinks too. With the edge at 8.0 and a running edge of 8.4,
                    ' COL(H) loses 0.4 and no later rules are drawn.
                    I = HISAVE - HCHK
                    If I > 0 Then
                        HISAVE = HISAVE - I
                        COL(H) = COL(H) - I
                    Else
                        HISAVE = HISAVE - COL(H)
                        COL(H) = 0
                    End If
                    Exit For
                End If
            End If
        Next H
        '
        '  Draw Outline
        PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, PG_LMARG, START_GRID_Y, PG_LMARG, PRINT_Y)
        '
        ' LINE AT RIGHT SIDE
        HISAVE = PG_LMARG + PG_WID
        PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, HISAVE, START_GRID_Y, HISAVE, PRINT_Y)
        '
        '     Move LNS Grid For Header
        START_GRID_Y = START_GRID_Y + ADJ_Y
        '
        '  Adjust For Header Row
        If FIRST_DBL Then
            ' Data begins one line lower when the header row is double height.
            FIRST_LINE = START_GRID_Y + PRINT_LSPACE
        Else
            FIRST_LINE = START_GRID_Y
        End If
        '
    End Sub
    '
    Public Function Grid_Columns(ByRef REPORT As String, ByRef GRD As DataGridView, ByRef NUMCOLS As Short, ByRef NUMLINES As Short, ByRef REC_COUNT As Short, ByRef PRINTRATIO As Single, ByRef X_BUF As Single, ByRef FIRST_DBL As Short, ByRef CHECK_WIDTH As Short, ByRef GRD_COL() As Single, ByVal REC_NO_OK As Short) As Single
        '
        Dim I, J As Short
        Dim PRINTWID As Single
        Dim PRINT_UNITS, PPRINT As String
        Dim CONVFACT As Single
        '
        '  GET COL() WIDTHS (FIND FIRST COL)
        '    IF REC_NO THEN STORE IN GRD_COL(0) AND SET TO GRD_COL(1)...
        '     TO START GROUP FROM COL 1 (NOT 0)...
        '
        For I = 0 To NUMCOLS
            '
            J = 1
            If GRD.Columns(I).Visible = 0 Then J = 0
            '
            If J Then
                ' Screen width is scaled to page units, plus padding. A 100-pixel column with
                ' ratio 0.01 and X_BUF 0.05 gives 1.064.
                GRD_COL(I) = GRD.Columns(I).Width * PRINTRATIO + X_BUF + 0.014
            Else
                GRD_COL(I) = 0
            End If
            '
            PRINTWID = PRINTWID + GRD_COL(I)
        Next I
        '
        If PRINTWID > PG_WID And CHECK_WIDTH Then
            '
            PRINT_UNITS = ROPT(8)
            '
            If UCase(PRINT_UNITS) = "MM" Then
                ' Page units are multiplied by 25.4 when ROPT(8) is MM, so widths are held in
                ' inches.
                CONVFACT = 25.4#
                PPRINT = "0"
            Else
                CONVFACT = 1#
                PPRINT = "0.00"
            End If
            '
            I = MsgBox("The " & REPORT & " Property Table Is Wider (" & Format(PRINTWID * CONVFACT, PPRINT) & " " & PRINT_UNITS & ") Than Available Page Width (" & Format(PG_WID * CONVFACT, PPRINT) & " " & PRINT_UNITS & ") - Continue Printing?", vbExclamation + vbYesNo, MSG_WRN)
            '
            If I <> vbYes Then
                ' A return of -1 tells the caller the user declined to print an over-wide table.
                PRINTWID = -1
            End If
            '
        End If
        '
        System.Windows.Forms.Application.DoEvents()
        '
        If GRD.Rows(0).Height > GRD.Rows(1).Height Then
            ' A taller first row marks a double-height header, which uses one of the NUMLINES
            ' rows. GRD must have at least two rows here.
            FIRST_DBL = True
            REC_COUNT = NUMLINES - 1
        Else
            FIRST_DBL = False
            REC_COUNT = NUMLINES
        End If
        '
        Grid_Columns = PRINTWID
        '
    End Function
    '
    Public Sub Print_Page_Title(ByRef TITLE As String, ByRef LINES As Short)
        '
        Dim I As Short
        Dim OLD_FONT As System.Drawing.Font
        '
        PRINT_DOC.DocumentName = TITLE
        '
        PRINT_Y = PG_TMARG
        '
        OLD_FONT = PRINT_FONT
        PRINT_FONT = New System.Drawing.Font(OLD_FONT, FontStyle.Bold)
        OLD_FONT.Dispose()
        ' The title is bold and fitted to the whole page width. The font goes back to regular
        ' afterward, and then LINES blank lines are skipped.
        Call Do_Print_Fit(PG_LMARG, PG_WID, TITLE, False, False, 0)
        OLD_FONT = PRINT_FONT
        PRINT_FONT = New System.Drawing.Font(OLD_FONT, System.Drawing.FontStyle.Regular)
        OLD_FONT.Dispose()
        For I = 1 To LINES
            PRINT_Y = PRINT_Y + PRINT_LSPACE
        Next I
        '
    End Sub
    '
    Public Function Get_Print_Ratio(ByRef FRM As System.Windows.Forms.Form, ByVal FONT_SIZE As Single) As Single
        '
        Get_Print_Ratio = Print_Text_Size(PRINT_EVENT.Graphics, "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz", PRINT_FONT).Width / Get_Text_Width("ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz", FONT_SIZE)
        '
    End Function
    '
    Public Sub Print_Grid_Footer(ByRef SCRATCH As String)
        '
        Dim LASTX As Single
        '
        PRINT_Y = PG_LEN + PG_TMARG - PG_INCY
        LASTX = PG_LMARG
        Print_Text(PRINT_EVENT.Graphics, PRGM_VER, PRINT_FONT, PRINT_BRUSH, LASTX, PRINT_Y)
        PRINT_Y = PG_LEN + PG_TMARG - PG_INCY
        ' The right-hand text ends 0.1 short of the right margin. With PG_LMARG 0.5, PG_WID 7.5
        ' and text 1.2 wide, it starts at 6.7.
        LASTX = PG_LMARG + PG_WID - 0.1 - Print_Text_Size(PRINT_EVENT.Graphics, SCRATCH, PRINT_FONT).Width
        Print_Text(PRINT_EVENT.Graphics, SCRATCH, PRINT_FONT, PRINT_BRUSH, LASTX, PRINT_Y)
        '
    End Sub
    '
End Module
