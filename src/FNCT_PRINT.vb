Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module FNCT_PRINT


    ''' <summary>
    ''' Every drawing method in this module uses this event's Graphics, so it must hold the current
    ''' page's event arguments before any Do_ or Print_ layout method runs.
    ''' </summary>
    Public WithEvents PRINT_DOC As System.Drawing.Printing.PrintDocument
    Public PRINT_EVENT As System.Drawing.Printing.PrintPageEventArgs
    ''' <summary>
    ''' Height of one printed line in inches, set by Calc_Line_Height; every advance of PRINT_Y is a
    ''' multiple of it.
    ''' </summary>
    Public PRINT_LSPACE As Single
    ''' <summary>
    ''' Replaced with bold and regular copies around headings, so after a heading it is a new
    ''' regular Font built from the previous one.
    ''' </summary>
    Public PRINT_FONT As Font
    ''' <summary>
    ''' Current vertical drawing position in inches from the page origin; layout methods read it,
    ''' draw at it and move it down by PRINT_LSPACE.
    ''' </summary>
    Public PRINT_Y As Single
    Public PRINT_BRUSH As Brush
    Public PRINT_PEN As Pen
    ''' <summary>
    ''' Pen widths in inches, since Calc_Line_Height sets the page unit to inches; the thicker one
    ''' is used only for the page border.
    ''' </summary>
    Public Const PRINT_PEN_1 As Single = 0.005
    Public Const PRINT_PEN_3 As Single = 0.015
    ''' <summary>
    ''' Passed as the SAMELINE argument of Do_Print_Fit, where zero means advance to the next line
    ''' after drawing.
    ''' </summary>
    Public Const FIT_WID As Short = 0
    ''' <summary>
    ''' Passed as the FIT_STYLE argument of Do_Print_Fit, where it clamps the text width to the span
    ''' between the left and right positions.
    ''' </summary>
    Public Const FIT_X As Short = 1
    ''' <summary>
    ''' Printer options as strings, indexes 0 to 15: 0 font name, 1 font size, 2 to 5 top, bottom,
    ''' left and right margins, 6 border flag, 8 margin units, 9 landscape flag, 11 colour, 12
    ''' duplex; 7 and 10 are read by Set_Printer_Values.
    ''' </summary>
    Public ROPT(15) As String
    Public PG_BMARG As Single
    Public PG_LMARG As Single
    ''' <summary>
    ''' PG_LEN and PG_WID are the printable height and width between the margins, in inches, set by
    ''' Do_Print_Vars with orientation taken into account.
    ''' </summary>
    Public PG_LEN As Single
    Public PG_WID As Single
    Public PG_RMARG As Single
    Public PG_TMARG As Single
    ''' <summary>
    ''' Lowest PRINT_Y at which a row may start; at or past it the layout methods start a new page.
    ''' </summary>
    Public CKLEN As Single
    ''' <summary>
    ''' Right limit for text, 0.1 inch inside the right margin.
    ''' </summary>
    Public CK_RIGHT As Single
    ''' <summary>
    ''' DLINE is the indent for data rows, TLINE for headings, MLINE the page middle; THIRD_ and
    ''' FOUR_ are column boundaries, all absolute X positions from Do_Print_Vars.
    ''' </summary>
    Public DLINE As Single
    Public FOUR_1 As Single
    Public FOUR_2 As Single
    Public FOUR_3 As Single
    Public MLINE As Single
    Public THIRD_1 As Single
    Public THIRD_2 As Single
    Public TLINE As Single
    Public LINEFEED As String
    Public CK_CHAR_STR As String
    Public CK_CHAR_VAL As Single
    Public P_CANCEL As Short
    Public SKIP_DATE As Short
    ''' <summary>
    ''' ACTION 0 loads ROPT from printer.ini, looking in INI_PATH first and then APP_PATH, or fills
    ''' defaults when neither exists; ACTION 1 saves all sixteen entries to INI_PATH.
    ''' </summary>
    Public Sub Print_IO(ByRef ACTION As Short)

        Dim RO As Short
        Dim PATH As String
        Dim FNO As Short

        Select Case ACTION
            Case 0
                If Dir(INI_PATH & "printer.ini", FileAttribute.Normal) <> "" Then
                    PATH = INI_PATH & "printer.ini"
                ElseIf Dir(APP_PATH & "printer.ini", FileAttribute.Normal) <> "" Then
                    PATH = APP_PATH & "printer.ini"
                Else
                    PATH = ""
                End If
                If PATH <> "" Then
                    ' Read errors are ignored, so a short or unreadable file leaves the remaining
                    ' ROPT entries as they were.
                    On Error Resume Next
                    FNO = FreeFile()
                    FileOpen(FNO, PATH, OpenMode.Input)
                    ' Input reads delimited fields, so each line written by ACTION 1 comes back as
                    ' one entry in the same index order.
                    Input(FNO, ROPT(0))
                    RO = 1
                    Do While EOF(FNO) = False
                        Input(FNO, ROPT(RO))
                        RO = RO + 1
                    Loop
                    FileClose(FNO)
                    On Error GoTo 0
                Else
                    ' The defaults leave index 7 and indexes 11 to 15 untouched, so those keep
                    ' whatever value they already held.
                    ROPT(0) = "Arial"
                    ROPT(1) = "10"
                    ROPT(2) = "1"
                    ROPT(3) = "1"
                    ROPT(4) = "1"
                    ROPT(5) = "1"
                    ROPT(6) = "1"
                    ROPT(8) = "Inches"
                    ROPT(9) = "0"
                    ROPT(10) = "0"
                End If
            Case 1
                ' Write errors are ignored; an unwritable INI_PATH leaves the options unsaved
                ' without any message.
                On Error Resume Next
                FNO = FreeFile()
                FileOpen(FNO, INI_PATH & "printer.ini", OpenMode.Output)
                PrintLine(FNO, ROPT(0))
                ' Always writes every slot, including empty ones, so a later load reads the same
                ' number of entries back into the same indexes.
                For RO = 1 To 15
                    PrintLine(FNO, ROPT(RO))
                Next
                FileClose(FNO)
                On Error GoTo 0
        End Select


    End Sub
    Private Sub Set_Print_Font_Style(ByVal STYLE As FontStyle)
        Dim OLD_FONT As Font
        OLD_FONT = PRINT_FONT
        PRINT_FONT = New Font(OLD_FONT, STYLE)
        OLD_FONT.Dispose()
    End Sub
    Public Function Get_Reg_Eq_Ref_(ByRef EQ As Short) As String
        Get_Reg_Eq_Ref_ = ""


    End Function
    Public Function Get_Vlv_Eq_Ref_(ByRef EQ As Short) As String
        Get_Vlv_Eq_Ref_ = ""


    End Function
    ''' <summary>
    ''' Returns the label cut before its first colon or, if it has one, before the first "..."; the
    ''' second cut is taken from the original label, so when both occur the "..." position decides,
    ''' e.g. "Flow...: x" gives "Flow".
    ''' </summary>
    Public Function Get_Print_Lbl(ByRef LBL As String) As String

        Dim X As Short

        Get_Print_Lbl = LBL
        X = InStr(1, LBL, ":")
        ' InStr returns 0 when the colon is missing, which is False here, so the label is kept
        ' whole.
        If X Then
            Get_Print_Lbl = Left_Str(LBL, X - 1)
        End If
        X = InStr(1, LBL, "...")
        If X Then Get_Print_Lbl = Left_Str(LBL, X - 1)

    End Function
    ''' <summary>
    ''' Starts a new physical page inside the same PrintPage call by passing the printer device
    ''' context to EndPage and StartPage, so a report of any length is laid out in one event.
    ''' </summary>
    Public Sub Do_Print_New_Page()

        Dim m_hDC As IntPtr

        m_hDC = PRINT_EVENT.Graphics.GetHdc()
        EndPage(m_hDC)
        StartPage(m_hDC)
        ' The device context taken by GetHdc must be released before the Graphics object is drawn
        ' on again.
        PRINT_EVENT.Graphics.ReleaseHdc()

    End Sub
    ''' <summary>
    ''' Builds a new PrintDocument and applies the printer name, print controller, colour, duplex
    ''' and orientation from ROPT; it must run before Do_Print_Vars and Print_Calc, since Print_Calc
    ''' disposes the document.
    ''' </summary>
    Public Sub Set_Printer_Values()

        Dim CNTR As Short
        Dim L_CRL As Short
        Dim PNAME As String
        Dim Q_CRL As Short
        Dim Q_SIDE As Short

        Call Set_App_Wait(True)
        PRINT_DOC = New System.Drawing.Printing.PrintDocument()

        'PRINTER NAME
        PNAME = UCase(PRNT_NAME)

        'COLOR MODE
        L_CRL = CVal(ROPT(11))

        'DUPLEX OPTIONS
        Q_CRL = CVal(ROPT(12))

        'PORTRAIT/LANDSCAPE
        If CVal(ROPT(10)) = 0 Then
            ' Q_SIDE takes 1 when ROPT(10) is zero, otherwise the value in ROPT(7).
            Q_SIDE = 1
        Else
            Q_SIDE = CVal(ROPT(7))
        End If
        CNTR = CVal(ROPT(9))

        'SET PRINT NAME
        If PNAME <> UCase(MakeStr(PRINT_DOC.PrinterSettings.PrinterName)) Then
            PRINT_DOC.PrinterSettings.PrinterName = PRNT_NAME
        End If

        ' From here on an option the printer rejects is skipped and the remaining settings are
        ' still applied.
        On Error Resume Next
        ' StandardPrintController prints without the page progress dialog that Windows Forms shows
        ' by default.
        PRINT_DOC.PrintController = New System.Drawing.Printing.StandardPrintController()

        'SET COLOR MODE
        PRINT_DOC.DefaultPageSettings.Color = (L_CRL <> 0)
        PRINT_DOC.DefaultPageSettings.Color = True

        ' The stored number is converted directly to the Duplex setting.
        PRINT_DOC.PrinterSettings.Duplex = CVal(ROPT(12))

        'NUMBER OF COPIES
        PRINT_DOC.PrinterSettings.Copies = CVal(ROPT(7))

        'SET ORIENTATION
        PRINT_DOC.DefaultPageSettings.Landscape = (CNTR <> 0)
        On Error GoTo 0
        Call Set_App_Wait(False)
    End Sub
    ''' <summary>
    ''' Converts the margins, font and paper size into inch positions shared by all layout methods;
    ''' returns -1 when done, or 0 if an error jumps to L1, and Print_Calc prints only on a nonzero
    ''' result.
    ''' </summary>
    Public Function Do_Print_Vars() As Short
        Dim DUS1 As Single
        Dim RETURNED As Short
        Call Set_App_Wait(True)

        'TOP
        PG_TMARG = CVal(ROPT(2))

        'BOTTOM
        PG_BMARG = CVal(ROPT(3))

        'LEFT
        PG_LMARG = CVal(ROPT(4))

        'RIGHT
        PG_RMARG = CVal(ROPT(5))

        'CONVERT TO PRINTER FACTOR
        DUS1 = Calc_Fact("DUS", ROPT(8), 0)
        PG_BMARG = PG_BMARG * DUS1
        PG_LMARG = PG_LMARG * DUS1
        PG_RMARG = PG_RMARG * DUS1
        PG_TMARG = PG_TMARG * DUS1

        'FONT
        PRINT_FONT = New Font(ROPT(0), CVal(ROPT(1)))

        'BRUSH
        On Error GoTo L1
        PRINT_BRUSH = Brushes.Black
        PRINT_PEN = New Pen(Brushes.Black)
        PRINT_PEN.Width = PRINT_PEN_1
        ' PaperSize is in hundredths of an inch; in landscape the paper's width becomes the page
        ' length. E.g. portrait letter 850 x 1100 with margins of 1 gives PG_LEN = 11 - 2 = 9 and
        ' PG_WID = 8.5 - 2 = 6.5.
        If PRINT_DOC.DefaultPageSettings.Landscape Then
            PG_LEN = PRINT_DOC.DefaultPageSettings.PaperSize.Width / 100 - PG_BMARG - PG_TMARG
            PG_WID = PRINT_DOC.DefaultPageSettings.PaperSize.Height / 100 - PG_RMARG - PG_LMARG
        Else
            PG_LEN = PRINT_DOC.DefaultPageSettings.PaperSize.Height / 100 - PG_BMARG - PG_TMARG
            PG_WID = PRINT_DOC.DefaultPageSettings.PaperSize.Width / 100 - PG_RMARG - PG_LMARG
        End If
        ' Drawing coordinates start at the printable area's corner, so the hard margins, in
        ' hundredths of an inch, are taken off the top and left margins; e.g. a left margin of 1
        ' with HardMarginX 25 becomes 0.75.
        PG_TMARG = PG_TMARG - PRINT_DOC.DefaultPageSettings.HardMarginY / 100
        PG_LMARG = PG_LMARG - PRINT_DOC.DefaultPageSettings.HardMarginX / 100

        ' Fixed column positions for the row layouts; with PG_LMARG 0.75 and PG_WID 6.5, MLINE =
        ' 4.0, THIRD_1 is about 2.92, THIRD_2 is about 5.08 and CK_RIGHT = 7.15.
        MLINE = PG_LMARG + PG_WID / 2
        TLINE = PG_LMARG + 0.1
        DLINE = PG_LMARG + 0.2
        THIRD_1 = PG_LMARG + PG_WID / 3
        THIRD_2 = PG_LMARG + PG_WID * 2 / 3
        FOUR_1 = PG_LMARG + PG_WID / 4
        ' FOUR_2 is the same position as MLINE.
        FOUR_2 = PG_LMARG + PG_WID * 1 / 2
        FOUR_3 = PG_LMARG + PG_WID * 3 / 4
        CK_RIGHT = PG_WID + PG_LMARG - 0.1
        ' Reached only when nothing above raised an error; the error path skips it and returns the
        ' initial 0.
        RETURNED = -1
LOK:
        On Error GoTo 0
        Do_Print_Vars = RETURNED
        Exit Function
L1:
        Resume LOK


    End Function
    ''' <summary>
    ''' Prints the report title at the top margin in bold, sets it as the document name, and draws
    ''' the page border when ROPT(6) is 1; Do_New_Page calls it for every continuation page.
    ''' </summary>
    Public Sub Do_Print_Title(ByRef CALC_TITLE As String, ByRef USER_TITLE As String, ByRef PG_CNT As Short)

        Dim TITLE_LINE As String

        If USER_TITLE <> "" Then
            ' E.g. "Flow" with user title "Main" prints "Flow: Main"; an empty user title prints
            ' the calculation title alone.
            TITLE_LINE = CALC_TITLE & ": " & USER_TITLE
        Else
            TITLE_LINE = CALC_TITLE
        End If
        PRINT_DOC.DocumentName = TITLE_LINE

        'START PRINT POINT IN X RANGE
        PRINT_Y = PG_TMARG
        Set_Print_Font_Style(FontStyle.Bold)
        Do_Print_Fit(PG_LMARG, CK_RIGHT, TITLE_LINE, FIT_WID, PG_CNT, FIT_X)
        Set_Print_Font_Style(FontStyle.Regular)

        If CVal(ROPT(6)) = 1 Then
            PRINT_PEN.Width = PRINT_PEN_3
            ' The border starts at PRINT_Y, which is already one line below the title, and is
            ' PG_LEN high and PG_WID wide.
            PRINT_EVENT.Graphics.DrawRectangle(PRINT_PEN, PG_LMARG, PRINT_Y, PG_WID, PG_LEN)
            PRINT_PEN.Width = PRINT_PEN_1
        End If


    End Sub
    ''' <summary>
    ''' Draws one string at (LT, PRINT_Y) inside a rectangle of the measured text height, then moves
    ''' PRINT_Y down one line unless SAMELINE is nonzero; multi-column rows pass nonzero for every
    ''' cell but the last.
    ''' </summary>
    Public Sub Do_Print_Fit _
        (ByRef LT As Single,
         ByRef RT As Single,
         ByRef STR_VAL As String,
         ByRef SAMELINE As Short,
         ByRef PG_CNT As Short,
         ByVal FIT_STYLE As Short)

        Dim DRAW_TXT As SizeF
        Dim DRAW_RECT As RectangleF

        'GET THE TEXT'S CRL SIZE
        DRAW_TXT = New SizeF
        DRAW_RECT = New RectangleF
        ' Measured in the current page unit, which is inches once Calc_Line_Height has run.
        DRAW_TXT = Print_Text_Size(PRINT_EVENT.Graphics, STR_VAL, PRINT_FONT)

        ' FORCE INTO RANGE
        If FIT_STYLE = FIT_X Then
            'WIDTH OF STRING WITHIN RANGE OF LT - RT
            If DRAW_TXT.Width > RT - LT Then
                DRAW_TXT.Width = RT - LT
            End If
        Else
            'WIDTH OF STRING WITHIN RANGE OTHER MARGIN
            If DRAW_TXT.Width > RT Then
                DRAW_TXT.Width = RT
            End If
        End If

        'SET SOME RECTANGLE VALUES
        DRAW_RECT.X = LT
        DRAW_RECT.Y = PRINT_Y
        DRAW_RECT.Height = DRAW_TXT.Height
        DRAW_RECT.Width = DRAW_TXT.Width

        'DRAW THE STRING
        Print_Text(PRINT_EVENT.Graphics, STR_VAL, PRINT_FONT, PRINT_BRUSH, DRAW_RECT)

        'ADJUST PRINT SPOT AFTER DRAW
        If SAMELINE <> 0 Then
            Exit Sub
        End If
        ' PG_CNT is not used here; page breaks are decided only by the calling row methods.
        PRINT_Y = PRINT_Y + PRINT_LSPACE


    End Sub
    ''' <summary>
    ''' Prints the project, preparer and reviewer rows; a nonzero DO_TMARG first moves PRINT_Y to
    ''' two lines below the top margin, just under the title.
    ''' </summary>
    Public Sub Do_Print_Project(ByRef DO_TMARG As Short,
                                ByRef PROJECT As String,
                                ByRef PREPARED As String,
                                ByRef REVIEWED As String,
                                ByRef PG_CNT As Short)

        If DO_TMARG <> 0 Then
            PRINT_Y = PG_TMARG + PRINT_LSPACE * 2
        End If
        Do_One_Line("Project ID", PROJECT, PG_CNT)
        Do_One_Line("Prepared By", PREPARED, PG_CNT)
        Do_One_Line("Reviewed By", REVIEWED, PG_CNT)


    End Sub
    ''' <summary>
    ''' Prints one "label: value" row across the page from DLINE, starting a new page first if
    ''' PRINT_Y has reached CKLEN; a positive DRAW_LINE also rules a line from 0.1 inch after the
    ''' text to CK_RIGHT.
    ''' </summary>
    Public Sub Do_One_Line _
        (ByRef LBL_1 As String,
         ByRef VAL_1 As String,
         ByRef PG_CNT As Short,
         Optional ByRef DRAW_LINE As Short = 0)

        Dim DUS As String
        Dim L_1 As Single
        Dim L_2 As Single
        Dim L_Y As Single

        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If

        'PRINT THE TITLE LINE
        L_Y = PRINT_Y
        ' A label that already ends in a colon gets only a space, so "Size:" and "Size" both print
        ' as "Size: value".
        If Right(LBL_1, 1) = ":" Then
            DUS = " "
        Else
            DUS = ": "
        End If
        Do_Print_Fit(DLINE, CK_RIGHT, LBL_1 & DUS & VAL_1, FIT_WID, PG_CNT, FIT_X)
        If DRAW_LINE > 0 Then
            ' Measures the full, unclipped text, so the rule starts after the whole string.
            L_1 = DLINE + Print_Text_Size(PRINT_EVENT.Graphics, LBL_1 & DUS & VAL_1, PRINT_FONT).Width + 0.1
            L_2 = CK_RIGHT
            ' PRINT_Y has already been advanced by Do_Print_Fit, so the rule lies along the top of
            ' the next line, under the text.
            L_Y = PRINT_Y
            PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, L_1, L_Y, L_2, L_Y)
        End If


    End Sub
    ''' <summary>
    ''' Finishes the current page with its footer, breaks to a new device page, prints the
    ''' continuation title and increments PG_CNT; the footer is drawn before the increment, so it
    ''' shows the number of the page being finished.
    ''' </summary>
    Public Sub Do_New_Page(ByRef PG_CNT As Short)

        Call Do_Print_Prgm(PG_CNT)
        Call Do_Print_New_Page()

        Call Do_Print_Title("Report", "Continued...", PG_CNT)
        PG_CNT = PG_CNT + 1
        ' Leaves one blank line under the title before the next row.
        PRINT_Y = PG_TMARG + PRINT_LSPACE * 2


    End Sub
    ''' <summary>
    ''' Draws the footer on the line just below PG_LEN: PRGM_VER on the left from TLINE, and the
    ''' page number and date right-aligned to 0.1 inch inside the right margin; it moves PRINT_Y to
    ''' that line.
    ''' </summary>
    Public Sub Do_Print_Prgm(ByRef PG_CNT As Short)

        Dim DUS As String
        Dim DUS1 As Single

        PRINT_Y = PG_TMARG + PG_LEN
        ' SAMELINE is 1, so PRINT_Y stays on the footer line for the date text.
        Do_Print_Fit(TLINE, CK_RIGHT, PRGM_VER, 1, PG_CNT, FIT_X)
        'PRINT PAGE NO AND DATE
        DUS = ""
        ' A negative count marks a final page: -1 gives "Page No 1 (Only), " and e.g. -3 gives
        ' "Page No 3 (Last), "; zero prints only the date; a positive count prints "Page No n,  ".
        Select Case PG_CNT
            Case Is < 0
                If PG_CNT = -1 Then
                    DUS = " (Only), "
                Else
                    DUS = " (Last), "
                End If
                DUS = "Page No " & Format(-PG_CNT, "") & DUS
            Case 0
            Case Else
                DUS = "Page No " & Format(PG_CNT, "") & ",  "
        End Select
        DUS = DUS & "Date: " & Today()
        ' Right alignment: the text width is subtracted from the right text limit, so the string
        ' ends at PG_LMARG + PG_WID - 0.1.
        DUS1 = PG_LMARG + PG_WID - 0.1 - Print_Text_Size(PRINT_EVENT.Graphics, DUS, PRINT_FONT).Width
        Print_Text(PRINT_EVENT.Graphics, DUS, PRINT_FONT, PRINT_BRUSH, DUS1, PRINT_Y)


    End Sub
    ''' <summary>
    ''' Prints a bold section heading, either TITLE or a default text, and rules a full-width line
    ''' under it; a nonzero DO_TMARG starts it two lines below the top margin, otherwise it follows
    ''' one blank line.
    ''' </summary>
    Public Sub Do_Print_Calc_Title _
        (ByRef DO_TMARG As Short,
         ByRef PG_CNT As Short,
         Optional ByRef TITLE As String = "")

        If DO_TMARG <> 0 Then
            PRINT_Y = PG_TMARG + PRINT_LSPACE * 2
        Else
            PRINT_Y = PRINT_Y + PRINT_LSPACE
        End If
        Set_Print_Font_Style(FontStyle.Bold)
        If TITLE <> "" Then
            Do_Print_Fit(TLINE, CK_RIGHT, TITLE, FIT_WID, PG_CNT, FIT_X)
        Else
            Do_Print_Fit(TLINE, CK_RIGHT, "Calculation Data/Results...", FIT_WID, PG_CNT, FIT_X)
        End If
        Set_Print_Font_Style(FontStyle.Regular)
        ' No page-length check is made here, so callers needing one must make it first.
        PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, PG_LMARG, PRINT_Y, PG_LMARG + PG_WID, PRINT_Y)


    End Sub
    ''' <summary>
    ''' Prints the data file name in lower case after one blank line; a blank or all-space name
    ''' prints nothing and leaves PRINT_Y unchanged.
    ''' </summary>
    Public Sub Do_Print_Filename(ByRef DATAFILE As String, ByRef PG_CNT As Short)

        If Trim(DATAFILE) <> "" Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Fit(DLINE, CK_RIGHT, "Filename: " & LCase(DATAFILE), FIT_WID, PG_CNT, FIT_X)
        End If


    End Sub
    ''' <summary>
    ''' Adds a blank line, breaks the page if that reaches CKLEN, then prints the bold "Notes..."
    ''' heading with a full-width rule under it.
    ''' </summary>
    Public Sub Do_Print_Notes_Title(ByRef PG_CNT As Short)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If
        Set_Print_Font_Style(FontStyle.Bold)
        Call Do_Print_Fit(TLINE, CK_RIGHT, "Notes...", FIT_WID, PG_CNT, FIT_X)
        Set_Print_Font_Style(FontStyle.Regular)
        PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, PG_LMARG, PRINT_Y, PG_LMARG + PG_WID, PRINT_Y)


    End Sub
    ''' <summary>
    ''' Prints multi-line text word-wrapped between DLINE + OFFSET and 0.1 inch inside the right
    ''' margin, one source line at a time, breaking pages as PRINT_Y reaches CKLEN; a nonzero
    ''' is_c_string treats the text as plain linefeed-separated lines.
    ''' </summary>
    Public Sub Do_Print_Notes(ByRef USER_NOTES As String, ByRef OFFSET As Single, ByRef PG_CNT As Short, Optional is_c_string As Short = 0)

        Dim HGT As Short
        Dim LOC As Short
        Dim OUTLEN As Single
        Dim LEN1 As Short
        Dim UR As Single
        Dim STLEN As Single
        Dim OUTSTR As String
        Dim STR2 As String
        Dim NT_LR As Short
        Dim SP_OK As Short

        ' GET INDENT LEFT
        UR = DLINE + OFFSET
        'SET OUTSIDE LEN RIGHT
        OUTLEN = PG_WID - UR + PG_LMARG - 0.1

        ' Any drawing or string error inside the loop is skipped and printing carries on with the
        ' next statement.
        On Error Resume Next
        If PRINT_Y > CKLEN Then
            Call Do_Print_Prgm(PG_CNT)
            Call Do_New_Page(PG_CNT)
        End If

        'LOCATION TO START THE LINE READ
        LOC = 1

        ' The loop also ends when the text runs out; the page-break checks inside reset PRINT_Y so
        ' long notes continue on following pages.
        While PRINT_Y < CKLEN
            NT_LR = 0
            NT_LR = InStr(LOC, USER_NOTES, vbLf, Microsoft.VisualBasic.CompareMethod.Binary)
            If NT_LR = 0 Then
                'LINEFEED WASN'T FOUND
                If LOC <= Len(USER_NOTES) Then
                    ' Last line without a trailing linefeed; an empty remainder ends the loop
                    ' instead.
                    OUTSTR = Mid(USER_NOTES, LOC)
                Else
                    Exit While
                End If
            Else
                'GET THE DATA LINE
                If (is_c_string <> 0) Then
                    OUTSTR = Mid(USER_NOTES, LOC, NT_LR - LOC)
                Else
                    ' Without is_c_string the character just before the linefeed is also dropped,
                    ' which for CR+LF text is the carriage return.
                    OUTSTR = Mid(USER_NOTES, LOC, NT_LR - LOC - 1)
                End If
            End If
            ' Inner loop prints one source line as many wrapped lines, removing the printed part
            ' from OUTSTR each pass.
            While True
                ' MEASURE THE LINES' LENGTH TO SEE IF IT IS WITHIN THE RIGHT LIMIT
                STLEN = Print_Text_Size(PRINT_EVENT.Graphics, OUTSTR, PRINT_FONT).Width

                'WITHIN THE RIGHT MARGIN?
                If STLEN < OUTLEN Then
                    ' YEP
                    Print_Text(PRINT_EVENT.Graphics, OUTSTR, PRINT_FONT, PRINT_BRUSH, UR, PRINT_Y)
                    PRINT_Y = PRINT_Y + PRINT_LSPACE
                    Exit While
                End If
                SP_OK = 0

                'OVER SO GET THE LONGEST STRING LEFT OF RIGHT MARGIN AS POSSIBLE
                For HGT = Len(OUTSTR) To 1 Step -1
                    STLEN = Print_Text_Size(PRINT_EVENT.Graphics, VB.Left(OUTSTR, HGT), PRINT_FONT).Width
                    If STLEN < OUTLEN Then
                        'BREAK ONLY AT A SPACE
                        Select Case Mid(OUTSTR, HGT, 1)
                            Case "", " "
                                'PRINT THE LINE
                                Print_Text(PRINT_EVENT.Graphics, VB.Left(OUTSTR, HGT), PRINT_FONT, PRINT_BRUSH, UR, PRINT_Y)
                                PRINT_Y = PRINT_Y + PRINT_LSPACE
                                SP_OK = 1
                                Exit For
                        End Select
                    End If
                Next
                ' A word wider than the whole line has no usable space, so it is cut at the
                ' longest prefix that fits.
                If SP_OK = 0 Then
                    ' NO SPACE FOUND, JUST SPLIT THE STRING
                    For HGT = Len(OUTSTR) To 1 Step -1
                        STLEN = Print_Text_Size(PRINT_EVENT.Graphics, VB.Left(OUTSTR, HGT), PRINT_FONT).Width

                        'SUCCESSFUL
                        If STLEN < OUTLEN Then
                            'PRINT THE LINE
                            Print_Text(PRINT_EVENT.Graphics, VB.Left(OUTSTR, HGT), PRINT_FONT, PRINT_BRUSH, UR, PRINT_Y)
                            PRINT_Y = PRINT_Y + PRINT_LSPACE
                            Exit For
                        End If
                    Next
                End If
                ' If not even one character fits, HGT is 0 after the loop; setting it to 1 drops
                ' the first character unprinted so the loop still moves forward.
                If HGT = 0 Then
                    HGT = 1
                End If

                'SET NEW STRING TO NOT INCLUDE LINES ALREADY DONE
                If HGT < Len(OUTSTR) Then
                    OUTSTR = Mid(OUTSTR, HGT + 1)
                    If PRINT_Y >= CKLEN Then
                        Call Do_New_Page(PG_CNT)
                    End If
                Else
                    'REACHED THE END OF THE NOTE LINE DATA RECORD
                    Exit While
                End If
            End While
            If NT_LR = 0 Then
                ' REACHED THE END OF THE NOTE DATA DOC
                Exit While
            End If
            ' Next search starts just past this linefeed.
            LOC = NT_LR + 1

            'CHECK ON PAGE LENGTH REMAINING
            If PRINT_Y >= CKLEN Then
                Call Do_Print_Prgm(PG_CNT)
                Call Do_New_Page(PG_CNT)
            End If
        End While

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Shows a message for a print return code: -1 print error, -2 cancelled by the user; 0, -3 and
    ''' any other value show nothing.
    ''' </summary>
    Public Sub Do_Print_Msg(ByRef RTRN As Short)

        Select Case RTRN
            Case 0
                Exit Sub
            Case -1
                MsgBox("Print Error.", MsgBoxStyle.Critical, "LantaNia Error...")
            Case -2
                MsgBox("Printing Canceled By User.", MsgBoxStyle.Critical, "LantaNia Error...")
            Case -3
                Exit Sub
        End Select


    End Sub
    ''' <summary>
    ''' Prints up to three cells on one row at DLINE, THIRD_1 and THIRD_2; each cell is "label:
    ''' value", the label alone if the value is empty, or the value alone if the label is empty.
    ''' </summary>
    Public Sub Do_Three_Line(ByRef LBL_1 As String,
                             ByRef VAL_1 As String,
                             ByRef LBL_2 As String,
                             ByRef VAL_2 As String,
                             ByRef LBL_3 As String,
                             ByRef VAL_3 As String,
                             ByRef PG_CNT As Short)

        Dim DUS As String

        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If

        'PRINT THE TITLE LINE
        If LBL_1 <> "" Then
            If VAL_1 <> "" Then
                DUS = LBL_1 & ": " & VAL_1
            Else
                DUS = LBL_1
            End If
        Else
            DUS = VAL_1
        End If
        ' SAMELINE 1 keeps PRINT_Y on this row for the next cells; only the last cell, passed
        ' FIT_WID, advances it.
        Do_Print_Fit(DLINE, THIRD_1, DUS, 1, PG_CNT, FIT_X)
        If LBL_2 <> "" Then
            If VAL_2 <> "" Then
                DUS = LBL_2 & ": " & VAL_2
            Else
                DUS = LBL_2
            End If
        Else
            DUS = VAL_2
        End If
        Do_Print_Fit(THIRD_1, THIRD_2, DUS, 1, PG_CNT, FIT_X)

        If LBL_3 <> "" Then
            If VAL_3 <> "" Then
                DUS = LBL_3 & ": " & VAL_3
            Else
                DUS = LBL_3
            End If
        Else
            DUS = VAL_3
        End If
        Do_Print_Fit(THIRD_2, CK_RIGHT, DUS, FIT_WID, PG_CNT, FIT_X)

    End Sub
    ''' <summary>
    ''' Adds LINE_COUNT blank lines, breaks the page if needed, then prints a bold heading with a
    ''' full-width rule under it.
    ''' </summary>
    Public Sub Do_Print_Section_Title(ByRef TITLE As String, ByRef PG_CNT As Short, Optional ByRef LINE_COUNT As Short = 0)

        Dim I As Short

        For I = 1 To LINE_COUNT
            PRINT_Y = PRINT_Y + PRINT_LSPACE
        Next
        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If
        Set_Print_Font_Style(FontStyle.Bold)
        Do_Print_Fit(TLINE, CK_RIGHT, TITLE, FIT_WID, PG_CNT, FIT_X)
        Set_Print_Font_Style(FontStyle.Regular)
        PRINT_EVENT.Graphics.DrawLine(PRINT_PEN, PG_LMARG, PRINT_Y, PG_LMARG + PG_WID, PRINT_Y)


    End Sub
    ''' <summary>
    ''' Handles BeginPrint by processing pending window messages so the interface can repaint before
    ''' the pages are drawn.
    ''' </summary>
    Public Sub Begin_Print() Handles PRINT_DOC.BeginPrint

        Call System.Windows.Forms.Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Prints a pipe size row and its diameter, optionally with wall roughness, in UNITS; ID_OK
    ''' chooses the diameter shown: 1 the inside diameter, 3 OD minus WALL, values other than 1 to 3
    ''' the outside diameter.
    ''' </summary>
    Public Sub Do_Print_Pipe(ByRef SIZE As String,
                             ByRef LBL_1 As String,
                             ByRef LBL_2 As String,
                             ByRef UNITS As String,
                             ByRef ID_OK As Short,
                             ByRef R_OK As Short,
                             ByRef LBL_NF As String,
                             ByRef PG_CNT As Short)

        Dim ID_P As Single
        Dim DUS As String
        Dim ID As Single
        Dim WALL As Single
        Dim OD As Single
        Dim K As Single
        Dim ROUGH As Single
        Dim KLBL As String
        Dim EFF As Single

        'ID_OK = 1   - Inside Diameter
        '	   2	- Internal Roundness
        DUS = "DUS"
        ' Conversion factor for UNITS; values found for the pipe are divided by it before
        ' formatting.
        K = Calc_Fact(DUS, UNITS, 0)

        ' LBL_2 is ByRef, so the default label written here is also stored in the caller's
        ' variable.
        If LBL_2 = "" Then
            Select Case ID_OK
                Case 1
                    LBL_2 = "Inside Diameter"
                Case 2
                    LBL_2 = "Inside Diameter"
                Case 3
                    LBL_2 = "Inside Diameter"
                Case Else
                    LBL_2 = "Outside Diameter"
            End Select
        End If

        ' IF USER ENTERS SIZE( E.G., 2 IN 40 SCH), LBL_1 IS THE TITLE
        '      SIZE( E.G.: 2 IN 40 SCH), LBL_2 IS THE TITLE
        '      UNITS IS THE PROPERTIES UNITS
        If Find_D(SIZE, OD, WALL, ID, ROUGH, EFF, 0) Then
            'YES, PIPE DATA WAS FOUND
            Select Case ID_OK

                Case 1
                    'INSIDE DIAMETER
                    ID_P = ID
                Case 2
                    'INTERNAL ROUNDNESS
                    ID_P = CVal(SIZE)
                Case 3
                    ID_P = OD - WALL
                Case Else
                    'OUTSIDE DIAMETER
                    ID_P = OD
            End Select
            Do_One_Line(LBL_1, SIZE, PG_CNT)
            ' With R_OK the diameter and roughness share one row in two halves; otherwise the
            ' diameter gets a row of its own.
            If R_OK Then
                KLBL = Format(ID_P / K, DEC(1).FORMAT_STR) & " " & UNITS
                DUS = "Inside Wall Roughness"
                Do_Two_Line(LBL_2, KLBL, DUS, Format(ROUGH / K, DEC(11).FORMAT_STR) & " " & UNITS, PG_CNT)
            Else
                Do_One_Line(LBL_2, Format(ID_P / K, DEC(1).FORMAT_STR) & " " & UNITS, PG_CNT)
            End If
        Else
            'NO, PIPE DATA WAS NOT FOUND, JUST LIST DIAMETER
            ID_P = CVal(SIZE)
            If LBL_NF <> "" Then
                Do_One_Line(LBL_NF, Format(ID_P, DEC(1).FORMAT_STR) & " " & UNITS, PG_CNT)
            Else
                Do_One_Line(LBL_1, Format(ID_P, DEC(1).FORMAT_STR) & " " & UNITS, PG_CNT)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Prints two cells on one row, DLINE to MLINE and MLINE to CK_RIGHT, checking the page length
    ''' first; the colon rule of Do_One_Line applies to each label.
    ''' </summary>
    Public Sub Do_Two_Line _
        (ByRef LBL_1 As String,
         ByRef VAL_1 As String,
         ByRef LBL_2 As String,
         ByRef VAL_2 As String,
         ByRef PG_CNT As Short)

        Dim DUS As String
        Dim DUS1 As String

        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If

        'PRINT THE TITLE LINE
        If LBL_1 <> "" Then
            If VAL_1 <> "" Then
                If Right(LBL_1, 1) = ":" Then
                    DUS1 = " "
                Else
                    DUS1 = ": "
                End If
                DUS = LBL_1 & DUS1 & VAL_1
            Else
                DUS = LBL_1
            End If
        Else
            DUS = VAL_1
        End If
        Do_Print_Fit(DLINE, MLINE, DUS, 1, PG_CNT, FIT_X)
        If LBL_2 <> "" Then
            If VAL_2 <> "" Then
                If Right(LBL_2, 1) = ":" Then
                    DUS1 = " "
                Else
                    DUS1 = ": "
                End If
                DUS = LBL_2 & DUS1 & VAL_2
            Else
                DUS = LBL_2
            End If
        Else
            DUS = VAL_2
        End If
        Do_Print_Fit(MLINE, CK_RIGHT, DUS, FIT_WID, PG_CNT, FIT_X)


    End Sub
    ''' <summary>
    ''' Prints the entries of a list box as numbered notes under MSG1, or MSG2 when the list is
    ''' empty; entries starting with "P" or "p" are looked up as pipes and get their inside
    ''' diameter, and wall roughness when R_OK is set.
    ''' </summary>
    Public Sub Do_Print_Comp_List _
        (ByRef LST As ListBox,
         ByRef MSG1 As String,
         ByRef MSG2 As String,
         ByRef DEC As Short,
         ByRef DUS As String,
         ByRef R_OK As Short,
         ByRef PG_CNT As Short)

        Dim X As Short
        Dim L As Short
        Dim ENTRY As String
        Dim ID As String
        Dim ID_P As Single
        Dim ROUGH As Single
        Dim ID_US As String
        Dim DLBL As String

        ID_US = DUS
        If LST.Items.Count > 0 Then
            Call Do_Print_Notes(MSG1, 0, PG_CNT)
            For X = 0 To LST.Items.Count - 1
                ' The first character of each entry decides the format; anything but "P" is
                ' printed as is, indented 0.1 inch.
                Select Case UCase(VB.Left(Get_List_ItemStr_Idx(LST, X), 1))
                    Case "P"
                        ENTRY = Get_List_ItemStr_Idx(LST, X)
                        ' The pipe ID is the text before "  L: " from its fourth character on;
                        ' e.g. "P: 2 in 40 SCH  L: 100 ft" yields "2 in 40 SCH".
                        L = InStr(1, ENTRY, "  L: ")
                        ID = VB.Left(ENTRY, L - 1)
                        ID = Mid(ID, 4)
                        ' ID_US is passed ByRef, so Find_ID can fill the unit used when DUS is
                        ' empty.
                        If Find_ID(ID, ID_P, ROUGH, ID_US) Then
                            ' A nonempty DUS formats with FDec(DEC) and labels with DUS; otherwise
                            ' fixed three and six decimal places are used with ID_US.
                            If DUS <> "" Then
                                If R_OK Then
                                    Call Do_Print_Notes(Format(X + 1, "") & ") " &
                                                        Get_List_ItemStr_Idx(LST, X) &
                                                        "  -  Inside Diameter = " &
                                                        Format(ID_P, FDec(DEC)) & ", Wall Roughness = " &
                                                        Format(ROUGH, FDec(DEC)) & " " & DUS, 0.1, PG_CNT)
                                Else
                                    Call Do_Print_Notes(Format(X + 1, "") & ") " &
                                                        Get_List_ItemStr_Idx(LST, X) &
                                                        "  -  Inside Diameter = " &
                                                        Format(ID_P, FDec(DEC)) & " " & DUS, 0.1, PG_CNT)
                                End If
                            Else
                                If R_OK Then
                                    Call Do_Print_Notes(Format(X + 1, "") & ") " &
                                                        Get_List_ItemStr_Idx(LST, X) &
                                                        "  -  Inside Diameter = " &
                                                        Format(ID_P, "0.000") & ", Wall Roughness = " &
                                                        Format(ROUGH, "0.000000") & " " & ID_US, 0.1, PG_CNT)
                                Else
                                    Call Do_Print_Notes(Format(X + 1, "") & ") " &
                                                        Get_List_ItemStr_Idx(LST, X) &
                                                        "  -  Inside Diameter = " &
                                                        Format(ID_P, "0.000") & " " & ID_US, 0.1, PG_CNT)
                                End If
                            End If
                        Else
                            Call Do_Print_Notes(Format(X + 1, "") & ") " &
                                                Get_List_ItemStr_Idx(LST, X), 0.1, PG_CNT)
                        End If
                    Case Else
                        Call Do_Print_Notes(Format(X + 1, "") & ") " &
                                            Get_List_ItemStr_Idx(LST, X), 0.1, PG_CNT)
                End Select
            Next
        Else
            Call Do_Print_Notes(MSG2, 0, PG_CNT)
        End If


    End Sub
    ''' <summary>
    ''' Prints four cells on one row with widths in the ratio W1 to W4 of the page width; the first
    ''' cell starts at DLINE, so it is 0.2 inch narrower than its share.
    ''' </summary>
    Public Sub Do_Print_Four_Line _
        (ByRef LBL_1 As String,
         ByRef VAL_1 As String,
         ByRef LBL_2 As String,
         ByRef VAL_2 As String,
         ByRef LBL_3 As String,
         ByRef VAL_3 As String,
         ByRef LBL_4 As String,
         ByRef VAL_4 As String,
         ByRef PG_CNT As Short, Optional ByRef W1 As Single = 1, Optional ByRef W2 As Single = 1,
         Optional ByRef W3 As Single = 1, Optional ByRef W4 As Single = 1)


        Dim DUS As String
        Dim DP_1 As Single
        Dim DP_2 As Single
        Dim DP_3 As Single
        Dim WT As Single

        ' W1, ETC IS THE RELATIVE WIDTH BETWEEN THE VARIOUS FIELDS
        ' CALC != EQUAL FIELDS

        WT = W1 + W2 + W3 + W4
        ' Boundaries are running sums of the weights; with all weights 1, PG_LMARG 0.75 and PG_WID
        ' 6.5 they fall at 2.375, 4.0 and 5.625.
        DP_1 = PG_LMARG + PG_WID * W1 / WT
        DP_2 = PG_LMARG + PG_WID * (W1 + W2) / WT
        DP_3 = PG_LMARG + PG_WID * (W1 + W2 + W3) / WT

        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If

        'PRINT THE TITLE LINE
        If LBL_1 <> "" Then
            If VAL_1 <> "" Then
                DUS = LBL_1 & ": " & VAL_1
            Else
                DUS = LBL_1
            End If
        Else
            DUS = VAL_1
        End If
        Call Do_Print_Fit(DLINE, DP_1, DUS, 1, PG_CNT, FIT_X)
        If LBL_2 <> "" Then
            If VAL_2 <> "" Then
                DUS = LBL_2 & ": " & VAL_2
            Else
                DUS = LBL_2
            End If
        Else
            DUS = VAL_2
        End If
        Call Do_Print_Fit(DP_1, DP_2, DUS, 1, PG_CNT, FIT_X)
        If LBL_3 <> "" Then
            If VAL_3 <> "" Then
                DUS = LBL_3 & ": " & VAL_3
            Else
                DUS = LBL_3
            End If
        Else
            DUS = VAL_3
        End If
        Call Do_Print_Fit(DP_2, DP_3, DUS, 1, PG_CNT, FIT_X)
        If LBL_4 <> "" Then
            If VAL_4 <> "" Then
                DUS = LBL_4 & ": " & VAL_4
            Else
                DUS = LBL_4
            End If
        Else
            DUS = VAL_4
        End If
        Call Do_Print_Fit(DP_3, CK_RIGHT, DUS, FIT_WID, PG_CNT, FIT_X)

    End Sub
    ''' <summary>
    ''' Runs one print job with the form's Print_Handler drawing the pages, after Do_Print_Vars has
    ''' set up the layout; the document is disposed in every case, so Set_Printer_Values must build
    ''' a new one before the next job.
    ''' </summary>
    Public Sub Print_Calc(GC_FORM As Object)

        If Do_Print_Vars Then
            ' The handler is attached only for this Print call and removed afterwards, so repeated
            ' prints never stack handlers.
            AddHandler PRINT_DOC.PrintPage, AddressOf GC_FORM.Print_Handler

            Try
                PRINT_DOC.Print()

            Catch e As Exception
                ' Any exception while printing is reported as one message; the handler is still
                ' removed afterwards.
                MsgBox("An Error Occurred - Check Printer Settings.", MsgBoxStyle.Critical, "LantaNia Error...")
            End Try
            RemoveHandler PRINT_DOC.PrintPage, AddressOf GC_FORM.Print_Handler
        End If
        PRINT_DOC.Dispose()

    End Sub
    ''' <summary>
    ''' Sets inch units on the page and derives the line spacing and the page-break limit; the print
    ''' handler must call it before laying out rows, because PRINT_LSPACE and CKLEN depend on it.
    ''' </summary>
    Public Sub Calc_Line_Height(PRINT_EVENT As System.Drawing.Printing.PrintPageEventArgs)
        ' The parameter shadows the module's PRINT_EVENT, which this method does not assign.
        PRINT_EVENT.Graphics.PageUnit = GraphicsUnit.Inch

        PRINT_LSPACE = Print_Text_Size(PRINT_EVENT.Graphics, "ABC", PRINT_FONT).Height
        ' Two lines are kept free above the bottom margin for the footer; e.g. PG_TMARG 0.75,
        ' PG_LEN 9 and a 0.17 line give CKLEN = 9.75 - 0.34 = 9.41.
        CKLEN = PG_TMARG + PG_LEN - PRINT_LSPACE * 2

    End Sub
    ''' <summary>
    ''' Text on the inch page set by Calc_Line_Height. Mono's System.Drawing (libgdiplus) places and
    ''' clips printed text in PostScript points and sizes and measures it at 96 dots per inch, whatever
    ''' the page unit; there the text goes on a point page with the font scaled by 72/96 and is measured
    ''' in points, which gives the inch layout a Windows printer gives. Elsewhere these are the plain
    ''' Graphics calls.
    ''' </summary>
    Private ReadOnly TEXT_IN_POINTS As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
    Private Function Text_Font(ByVal FNT As Font) As Font
        Return New Font(FNT.FontFamily, FNT.SizeInPoints * 72 / 96, FNT.Style)
    End Function
    Public Function Print_Text_Size(ByVal G As Graphics, ByVal STR_VAL As String, ByVal FNT As Font) As SizeF
        If Not TEXT_IN_POINTS Or G.PageUnit <> GraphicsUnit.Inch Then Return G.MeasureString(STR_VAL, FNT)
        Dim SZ As SizeF = G.MeasureString(STR_VAL, Text_Font(FNT))
        Return New SizeF(SZ.Width / 72, SZ.Height / 72)
    End Function
    Public Sub Print_Text(ByVal G As Graphics, ByVal STR_VAL As String, ByVal FNT As Font, ByVal BRUSH As Brush, ByVal RECT As RectangleF)
        If Not TEXT_IN_POINTS Or G.PageUnit <> GraphicsUnit.Inch Then
            G.DrawString(STR_VAL, FNT, BRUSH, RECT)
        Else
            G.PageUnit = GraphicsUnit.Point
            G.DrawString(STR_VAL, Text_Font(FNT), BRUSH, New RectangleF(RECT.X * 72, RECT.Y * 72, RECT.Width * 72, RECT.Height * 72))
            G.PageUnit = GraphicsUnit.Inch
        End If
    End Sub
    Public Sub Print_Text(ByVal G As Graphics, ByVal STR_VAL As String, ByVal FNT As Font, ByVal BRUSH As Brush, ByVal X As Single, ByVal Y As Single)
        If Not TEXT_IN_POINTS Or G.PageUnit <> GraphicsUnit.Inch Then
            G.DrawString(STR_VAL, FNT, BRUSH, X, Y)
        Else
            G.PageUnit = GraphicsUnit.Point
            G.DrawString(STR_VAL, Text_Font(FNT), BRUSH, X * 72, Y * 72)
            G.PageUnit = GraphicsUnit.Inch
        End If
    End Sub
    ''' <summary>
    ''' Five-cell version of Do_Print_Four_Line: boundaries are running sums of W1 to W5 over their
    ''' total, with the first cell starting at DLINE.
    ''' </summary>
    Public Sub Do_Print_Five_Line _
        (ByRef LBL_1 As String,
         ByRef VAL_1 As String,
         ByRef LBL_2 As String,
         ByRef VAL_2 As String,
         ByRef LBL_3 As String,
         ByRef VAL_3 As String,
         ByRef LBL_4 As String,
         ByRef VAL_4 As String,
         ByRef LBL_5 As String,
         ByRef VAL_5 As String,
         ByRef PG_CNT As Short, Optional ByRef W1 As Single = 1, Optional ByRef W2 As Single = 1,
         Optional ByRef W3 As Single = 1, Optional ByRef W4 As Single = 1, Optional ByRef W5 As Single = 1)


        Dim DUS As String
        Dim DP_1 As Single
        Dim DP_2 As Single
        Dim DP_3 As Single
        Dim DP_4 As Single
        Dim WT As Single

        DUS = ""
        ' W1, ETC IS THE RELATIVE WIDTH BETWEEN THE VARIOUS FIELDS
        ' CALC != EQUAL FIELDS
        WT = W1 + W2 + W3 + W4 + W5
        DP_1 = PG_LMARG + PG_WID * W1 / WT
        DP_2 = PG_LMARG + PG_WID * (W1 + W2) / WT
        DP_3 = PG_LMARG + PG_WID * (W1 + W2 + W3) / WT
        DP_4 = PG_LMARG + PG_WID * (W1 + W2 + W3 + W4) / WT

        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If

        'PRINT THE TITLE LINE
        If LBL_1 <> "" Then
            If VAL_1 <> "" Then
                DUS = LBL_1 & ": " & VAL_1
            Else
                DUS = LBL_1
            End If
        Else
            DUS = VAL_1
        End If
        Call Do_Print_Fit(DLINE, DP_1, DUS, 1, PG_CNT, FIT_X)
        If LBL_2 <> "" Then
            If VAL_2 <> "" Then
                DUS = LBL_2 & ": " & VAL_2
            Else
                DUS = LBL_2
            End If
        Else
            DUS = VAL_2
        End If
        Call Do_Print_Fit(DP_1, DP_2, DUS, 1, PG_CNT, FIT_X)
        If LBL_3 <> "" Then
            If VAL_3 <> "" Then
                DUS = LBL_3 & ": " & VAL_3
            Else
                DUS = LBL_3
            End If
        Else
            DUS = VAL_3
        End If
        Call Do_Print_Fit(DP_2, DP_3, DUS, 1, PG_CNT, FIT_X)
        If LBL_4 <> "" Then
            If VAL_4 <> "" Then
                DUS = LBL_4 & ": " & VAL_4
            Else
                DUS = LBL_4
            End If
        Else
            DUS = VAL_4
        End If
        Call Do_Print_Fit(DP_3, DP_4, DUS, 1, PG_CNT, FIT_X)
        If LBL_5 <> "" Then
            If VAL_5 <> "" Then
                DUS = LBL_5 & ": " & VAL_5
            Else
                DUS = LBL_5
            End If
        Else
            DUS = VAL_5
        End If
        Call Do_Print_Fit(DP_4, CK_RIGHT, DUS, FIT_WID, PG_CNT, FIT_X)


    End Sub
    ''' <summary>
    ''' Six-cell version of the weighted row layout, with boundaries at the running sums of W1 to W6
    ''' over their total.
    ''' </summary>
    Public Sub Do_Print_Six_Line _
        (ByRef LBL_1 As String,
         ByRef VAL_1 As String,
         ByRef LBL_2 As String,
         ByRef VAL_2 As String,
         ByRef LBL_3 As String,
         ByRef VAL_3 As String,
         ByRef LBL_4 As String,
         ByRef VAL_4 As String,
         ByRef LBL_5 As String,
         ByRef VAL_5 As String,
         ByRef LBL_6 As String,
         ByRef VAL_6 As String,
         ByRef PG_CNT As Short, Optional ByRef W1 As Single = 1, Optional ByRef W2 As Single = 1,
         Optional ByRef W3 As Single = 1, Optional ByRef W4 As Single = 1, Optional ByRef W5 As Single = 1,
         Optional ByRef W6 As Single = 1)


        Dim DUS As String
        Dim DP_1 As Single
        Dim DP_2 As Single
        Dim DP_3 As Single
        Dim DP_4 As Single
        Dim DP_5 As Single
        Dim WT As Single

        DUS = ""
        ' W1, ETC IS THE RELATIVE WIDTH BETWEEN THE VARIOUS FIELDS
        ' CALC != EQUAL FIELDS
        WT = W1 + W2 + W3 + W4 + W5 + W6
        DP_1 = PG_LMARG + PG_WID * W1 / WT
        DP_2 = PG_LMARG + PG_WID * (W1 + W2) / WT
        DP_3 = PG_LMARG + PG_WID * (W1 + W2 + W3) / WT
        DP_4 = PG_LMARG + PG_WID * (W1 + W2 + W3 + W4) / WT
        DP_5 = PG_LMARG + PG_WID * (W1 + W2 + W3 + W4 + W5) / WT

        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If

        'PRINT THE TITLE LINE
        If LBL_1 <> "" Then
            If VAL_1 <> "" Then
                DUS = LBL_1 & ": " & VAL_1
            Else
                DUS = LBL_1
            End If
        Else
            DUS = VAL_1
        End If
        Call Do_Print_Fit(DLINE, DP_1, DUS, 1, PG_CNT, FIT_X)
        If LBL_2 <> "" Then
            If VAL_2 <> "" Then
                DUS = LBL_2 & ": " & VAL_2
            Else
                DUS = LBL_2
            End If
        Else
            DUS = VAL_2
        End If
        Call Do_Print_Fit(DP_1, DP_2, DUS, 1, PG_CNT, FIT_X)
        If LBL_3 <> "" Then
            If VAL_3 <> "" Then
                DUS = LBL_3 & ": " & VAL_3
            Else
                DUS = LBL_3
            End If
        Else
            DUS = VAL_3
        End If
        Call Do_Print_Fit(DP_2, DP_3, DUS, 1, PG_CNT, FIT_X)
        If LBL_4 <> "" Then
            If VAL_4 <> "" Then
                DUS = LBL_4 & ": " & VAL_4
            Else
                DUS = LBL_4
            End If
        Else
            DUS = VAL_4
        End If
        Call Do_Print_Fit(DP_3, DP_4, DUS, 1, PG_CNT, FIT_X)
        If LBL_5 <> "" Then
            If VAL_5 <> "" Then
                DUS = LBL_5 & ": " & VAL_5
            Else
                DUS = LBL_5
            End If
        Else
            DUS = VAL_5
        End If
        Call Do_Print_Fit(DP_4, DP_5, DUS, 1, PG_CNT, FIT_X)
        If LBL_6 <> "" Then
            If VAL_6 <> "" Then
                DUS = LBL_6 & ": " & VAL_6
            Else
                DUS = LBL_6
            End If
        Else
            DUS = VAL_6
        End If
        Call Do_Print_Fit(DP_5, CK_RIGHT, DUS, FIT_WID, PG_CNT, FIT_X)

    End Sub
    ''' <summary>
    ''' Prints the base conditions and gas properties section; values come from BP when it has a
    ''' base pressure, otherwise from the open base conditions dialog or Get_Base_Vars_For_Printing,
    ''' and BP_OK chooses the rows.
    ''' </summary>
    Public Sub Print_Base_Props _
        (ByRef BP As BASE_PROP,
         ByRef BP_OK As BASE_PROP_OK,
         ByRef PATM As Single,
         ByRef ZF As Single,
         ByRef PG_CNT As Short, Optional new_gp As Short = 0)

        Dim PB_LBL As String
        Dim TB_LBL As String
        Dim SG_LBL As String
        Dim CPCV_LBL As String
        Dim PO As String
        Dim VIS_LBL As String
        Dim PATM_LBL As String
        Dim PATM_METHOD As String
        Dim ZF_LBL As String
        Dim Z_METHOD As String
        Dim C_F As String
        Dim HV_LBL As String
        Dim SHWE As Short
        Dim WR_STR As String
        Dim PB_FORMAT_STR As String
        Dim TB_FORMAT_STR As String
        Dim V_FORMAT_STR As String
        Dim SG_FORMAT_STR As String
        Dim HV_FORMAT_STR As String
        Dim ZF_FORMAT_STR As String
        Dim PA_FORMAT_STR As String


        C_F = ""
        CPCV_LBL = ""
        HV_LBL = ""
        PATM_METHOD = ""
        PB_LBL = ""
        PO = ""
        SG_LBL = ""
        Z_METHOD = ""
        TB_LBL = ""
        PATM_LBL = ""
        VIS_LBL = ""
        ZF_LBL = ""
        PB_FORMAT_STR = DEC(10).FORMAT_STR
        TB_FORMAT_STR = DEC(13).FORMAT_STR
        V_FORMAT_STR = DEC(15).FORMAT_STR
        SG_FORMAT_STR = DEC(8).FORMAT_STR
        ZF_FORMAT_STR = DEC(18).FORMAT_STR
        PA_FORMAT_STR = DEC(12).FORMAT_STR

        ' CHECK FOR P & T BASE OK
        SHWE = True
        If BP.PB Then
            SHWE = False
            WR_STR = 1
            ' With a nonzero new_gp the stored values are printed as they are; otherwise they are
            ' converted from internal units to the units named in BP with Calc_Fact and Calc_T.
            If new_gp <> 0 Then
                PB_LBL = Format(BP.PB, PB_FORMAT_STR) & " " & BP.PBUS
                TB_LBL = Format(BP.TB, TB_FORMAT_STR) & " " & BP.TBUS
                VIS_LBL = Format(BP.v, V_FORMAT_STR) & " " & BP.VUS
                HV_LBL = Format(BP.HV, SG_FORMAT_STR) & " " & BP.HVUS
            Else
                PB_LBL = Format(BP.PB / Calc_Fact("PUS", BP.PBUS, 0), PB_FORMAT_STR) & " " & BP.PBUS
                TB_LBL = Format(Calc_T("R", BP.TBUS, BP.TB), TB_FORMAT_STR) & " " & BP.TBUS
                VIS_LBL = Format(BP.v / Calc_Fact("VUS", BP.VUS, 0), V_FORMAT_STR) & " " & BP.VUS
                HV_LBL = Format(BP.HV / Calc_Fact("HVUS", BP.HVUS, 0), SG_FORMAT_STR) & " " & BP.HVUS
            End If
            SG_LBL = Format(BP.SG, SG_FORMAT_STR)
            If BP.SG_REAL Then
                SG_LBL = SG_LBL & "   ** Real Gas Value"
            End If
            CPCV_LBL = Format(BP.CPCV, SG_FORMAT_STR)
            PO = BP.PRP
            ' A nonpositive PATM prints "Not Calculated" as the method and leaves the pressure
            ' label empty.
            If PATM > 0 Then
                PATM_LBL = Format(PATM / Calc_Fact("PUS", BP.PBUS, 0), PB_FORMAT_STR) & " " & BP.PBUS
                PATM_METHOD = Get_Patm_Method(BP.PATM_METHOD)
            Else
                PATM_METHOD = "Not Calculated"
            End If
            ZF_LBL = Format(ZF, ZF_FORMAT_STR)
            Z_METHOD = Get_Z_Method(BP.Z_METHOD)

        End If

        ' Without a base pressure in BP, the open dialog's text fields are used first, and only
        ' then the stored base variables.
        If SHWE Then
            'CHECK IF DLG IS OPEN
            If APPFORM(FORM_SETBASE).OPEN Then
                ' GET IT

                PB_LBL = SetBaseCond.DAT_P.Text & " " & SetBaseCond.LST_FILE.Text
                TB_LBL = SetBaseCond.DAT_T.Text & " " & SetBaseCond.LST_PATM.Text
                SG_LBL = SetBaseCond.DAT_SG.Text
                If SetBaseCond.CK_APPLY.CheckState Then
                    SG_LBL = SG_LBL & "   ** Real Gas Value"
                End If
                VIS_LBL = SetBaseCond.DAT_VIS.Text & " " & SetBaseCond.UNIT_LST_VUS.Text
                HV_LBL = SetBaseCond.DAT_HV.Text & " " & SetBaseCond.UNIT_LST_HVUS.Text
                CPCV_LBL = SetBaseCond.DAT_SHR.Text
                Z_METHOD = Get_Z_Method(BP.Z_METHOD)
                SHWE = False

            ElseIf Get_Base_Vars_For_Printing(PB_LBL, TB_LBL, VIS_LBL, HV_LBL, SG_LBL, CPCV_LBL, PO, PATM_METHOD, Z_METHOD) Then
                SHWE = False
            End If
        End If

        ' CHECK IF FIELDS EXIST TO PRINT
        ' START TO PRINT THE INFO
        If SHWE = 0 Then
            Call Do_Print_Section_Title("Base Conditions/Gas Properties...", PG_CNT, 1)


            'BASE PRESSURE AND TEMPERATURE
            If (1 = BP_OK.PB) Or (1 = BP_OK.TB) Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                If BP_OK.PB Then
                    Call Do_One_Line("Base Pressure", PB_LBL, PG_CNT)
                End If
                If BP_OK.TB Then
                    Call Do_One_Line("Base Temperature", TB_LBL, PG_CNT)
                End If
            End If

            ' ASSIGNED GAS PROPERTIES FILE (PO)
            If 1 = BP_OK.PRP Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                If PO = "" Then PO = "None"
                Call Do_One_Line("Assigned Gas Properties File", PO, PG_CNT)
            End If

            'SPECIFIC GRAVITY AND VISCOSITY
            If (1 = BP_OK.V) Or (1 = BP_OK.SG) Or (1 = BP_OK.CPCV) Or (1 = BP_OK.HV) Then
                If BP_OK.SG Then
                    Call Do_One_Line("Specific Gravity", SG_LBL, PG_CNT)
                End If
                If BP_OK.V Then
                    Call Do_One_Line("Viscosity", VIS_LBL, PG_CNT)
                End If
                If BP_OK.CPCV Then
                    Call Do_One_Line("Ratio Of Specific Heats", CPCV_LBL, PG_CNT)
                End If
                If BP_OK.HV Then
                    Call Do_One_Line("Heating Value", HV_LBL, PG_CNT)
                End If
            End If

            'PRESSURE BASE
            If (1 = BP_OK.PATM) Or (1 = BP_OK.PATM_METHOD) Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                If BP_OK.PATM Then
                    ' The atmospheric pressure value is left out when the method name contains
                    ' "ENTERED" or PATM is not positive.
                    If InStr(1, UCase(PATM_METHOD), "ENTERED", Microsoft.VisualBasic.CompareMethod.Binary) = 0 Then
                        If PATM > 0 Then
                            Call Do_One_Line("Atmospheric Pressure", PATM_LBL, PG_CNT)
                        End If
                    End If
                End If
                If BP_OK.PATM_METHOD Then
                    Call Do_One_Line("Atmospheric Pressure Method", PATM_METHOD, PG_CNT)
                End If
            End If

            If (1 = BP_OK.ZF) Or (1 = BP_OK.Z_METHOD) Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                If BP_OK.ZF Then
                    Call Do_One_Line("Compressibility Factor", ZF_LBL, PG_CNT)
                End If
                If BP_OK.Z_METHOD Then
                    Call Do_One_Line("Compressibility Factor Method", Z_METHOD, PG_CNT)
                End If
            End If
            ' A Z_METHOD flag of -1 adds a note that compressibility was not considered.
            If BP_OK.Z_METHOD = -1 Then
                Call Do_Print_Notes("Compressibility Not Considered.", 0, PG_CNT)
            End If
        Else
            Call Do_Print_Section_Title("Base Conditions/Gas Properties...", PG_CNT, 1)

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("*** Error Reading Data ***", 0, PG_CNT)
        End If


    End Sub
    ''' <summary>
    ''' Prints COL_CNT cells on one row from 1-based LBL_STR, VAL_STR and W arrays; CK holds COL_CNT
    ''' + 1 boundaries, from DLINE at 0 to CK_RIGHT at COL_CNT.
    ''' </summary>
    Public Sub Do_Print_X_Line _
        (ByRef COL_CNT As Short,
         ByRef LBL_STR() As String,
         ByRef VAL_STR() As String,
         ByRef PG_CNT As Short,
         ByRef W() As Single)


        Dim DUS As String
        Dim WT As Single
        Dim PT As Single
        Dim CK() As Single
        Dim CNT As Short
        Dim I As Single

        ' W(COL_CNT) IS THE RELATIVE WIDTH BETWEEN THE VARIOUS FIELDS
        ' CALC != EQUAL FIELDS

        DUS = ""
        ReDim CK(COL_CNT)
        WT = 0
        For CNT = 1 To COL_CNT
            WT = WT + W(CNT)
        Next
        I = 0
        CK(0) = DLINE
        ' With COL_CNT 3 and weights 1, 2, 1 the total is 4 and the inner boundaries fall at
        ' PG_WID/4 and 3*PG_WID/4 from PG_LMARG.
        For CNT = 1 To COL_CNT - 1
            I = I + W(CNT)
            CK(CNT) = PG_LMARG + PG_WID * I / WT
        Next
        CK(COL_CNT) = CK_RIGHT

        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If

        'PRINT THE TITLE LINE
        For CNT = 1 To COL_CNT
            If LBL_STR(CNT) <> "" Then
                If VAL_STR(CNT) <> "" Then
                    DUS = LBL_STR(CNT) & ": " & VAL_STR(CNT)
                Else
                    DUS = LBL_STR(CNT)
                End If
            Else
                DUS = VAL_STR(CNT)
            End If
            ' COL_CNT - CNT is zero only for the last cell, so only that cell advances PRINT_Y.
            Call Do_Print_Fit(CK(CNT - 1), CK(CNT), DUS, COL_CNT - CNT, PG_CNT, FIT_X)
        Next

    End Sub
    ''' <summary>
    ''' Prints two cells on one row, the first spanning two thirds of the width from DLINE to
    ''' THIRD_2 and the second the last third.
    ''' </summary>
    Public Sub Do_Three_Line_13 _
        (ByRef LBL_1 As String,
         ByRef VAL_1 As String,
         ByRef LBL_2 As String,
         ByRef VAL_2 As String,
         ByRef PG_CNT As Short)

        Dim DUS As String

        DUS = ""
        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If

        'PRINT THE TITLE LINE
        If LBL_1 <> "" Then
            If VAL_1 <> "" Then
                DUS = LBL_1 & ": " & VAL_1
            Else
                DUS = LBL_1
            End If
        Else
            DUS = VAL_1
        End If
        Call Do_Print_Fit(DLINE, THIRD_2, DUS, 1, PG_CNT, FIT_X)
        If LBL_2 <> "" Then
            If VAL_2 <> "" Then
                DUS = LBL_2 & ": " & VAL_2
            Else
                DUS = LBL_2
            End If
        Else
            DUS = VAL_2
        End If
        Call Do_Print_Fit(THIRD_2, CK_RIGHT, DUS, FIT_WID, PG_CNT, FIT_X)

    End Sub
    ''' <summary>
    ''' Pipe row layout with size and diameter sharing one row, and wall roughness on its own row in
    ''' the right half when R_OK is set; an unrecognised size prints "Not Entered" for the
    ''' roughness.
    ''' </summary>
    Public Sub Do_Print_Pipe_rev1(ByRef SIZE As String, ByRef LBL_1 As String, ByRef LBL_2 As String, ByRef UNITS As String, ByRef ID_OK As Short, ByRef R_OK As Short, ByRef LBL_NF As String, ByRef PG_CNT As Short)


        Dim ID_P As Single
        Dim DUS As String
        Dim ID As Single
        Dim WALL As Single
        Dim OD As Single
        Dim K As Single
        Dim ROUGH As Single
        Dim KLBL As String
        Dim EFF As Single

        'ID_OK = 1   - Inside Diameter
        '	   2	- Internal Roundness
        DUS = "DUS"
        K = Calc_Fact(DUS, UNITS, 0)

        If LBL_2 = "" Then
            Select Case ID_OK
                Case 1
                    LBL_2 = "Inside Diameter"
                Case 2
                    LBL_2 = "Inside Diameter"
                Case 3
                    LBL_2 = "Inside Diameter"
                Case Else
                    LBL_2 = "Outside Diameter"
            End Select
        End If

        ' IF USER ENTERS SIZE( E.G., 2 IN 40 SCH), LBL_1 IS THE TITLE
        '      SIZE( E.G.: 2 IN 40 SCH), LBL_2 IS THE TITLE
        '      UNITS IS THE PROPERTIES UNITS
        If Find_D(SIZE, OD, WALL, ID, ROUGH, EFF, 0) Then
            'YES, PIPE DATA WAS FOUND
            Select Case ID_OK

                Case 1
                    'INSIDE DIAMETER
                    ID_P = ID
                Case 2
                    'INTERNAL ROUNDNESS
                    ID_P = CVal(SIZE)
                Case 3
                    ID_P = OD - WALL
                Case Else
                    'OUTSIDE DIAMETER
                    ID_P = OD
            End Select

            ' SIZE and the converted diameter share one row; K turns the values found into UNITS
            ' as in Do_Print_Pipe.
            Call Do_Two_Line(LBL_1, SIZE, LBL_2, Format(ID_P / K, DEC(1).FORMAT_STR) & " " & UNITS, PG_CNT)

            If R_OK Then
                KLBL = ""
                DUS = ""
                DUS = "Inside Wall Roughness"
                KLBL = Format(ROUGH / K, DEC(11).FORMAT_STR) & " " & UNITS
                Call Do_Two_Line("", "", DUS, KLBL, PG_CNT)
            End If

        Else
            'NO, PIPE DATA WAS NOT FOUND, JUST LIST DIAMETER AND ROUGHNESS
            ID_P = CVal(SIZE)
            If LBL_NF <> "" Then
                Call Do_One_Line(LBL_NF, Format(ID_P, DEC(1).FORMAT_STR) & " " & UNITS, PG_CNT)
            Else
                Call Do_One_Line(LBL_1, Format(ID_P, DEC(1).FORMAT_STR) & " " & UNITS, PG_CNT)
            End If
            If R_OK Then
                KLBL = ""
                DUS = "Inside Wall Roughness"
                KLBL = "Not Entered " & UNITS
                Call Do_Two_Line("", "", DUS, KLBL, PG_CNT)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Prints an atmospheric pressure row: METHOD 0 prints nothing, 11 uses a fixed indented label,
    ''' any other value uses LBL.
    ''' </summary>
    Public Sub Do_Print_Patm(ByRef METHOD As Short, ByRef LBL As String, ByRef DAT As String, ByRef UNITS As String, ByRef PG_CNT As Short)

        Dim DUS As String

        Select Case METHOD
            Case 0
                Exit Sub
            Case 11
                DUS = "  Atmospheric Pressure"
            Case Else
                DUS = LBL
        End Select
        Call Do_One_Line(DUS, DAT & " " & UNITS, PG_CNT)


    End Sub
    ''' <summary>
    ''' Splits TXT at each LINEFEED and prints every piece through Do_Print_Notes, then prints
    ''' whatever follows the last one.
    ''' </summary>
    Public Sub Print_Data_List(ByRef TXT As String, ByRef PG_CNT As Short)

        Dim LF As Short
        Dim LISTLEN As Short
        Dim W As String
        Dim TL As String

        TL = ""
        W = TXT
        LISTLEN = Len(W)

        'LOOK FOR THE NEXT LINEFEED
        While True
            LF = InStr(1, W, LINEFEED, Microsoft.VisualBasic.CompareMethod.Binary)
            If LF = 0 Then
                Exit While
            End If
            ' The two-space indent is put in front of the LF - 1 characters kept, so the piece ends
            ' at the linefeed.
            TL = "  " & Left(W, LF - 1)

            Call Do_Print_Notes(TL, 0, PG_CNT)
            ' Stops when the linefeed lies in the last two characters of the original text, after
            ' dropping the printed piece from W for the final print.
            If LF > LISTLEN - 2 Then
                W = Mid(W, LF + 2)
                Exit While
            End If
            ' Skips two characters after each linefeed position before searching again.
            W = Mid(W, LF + 2)
        End While
        Call Do_Print_Notes(W, 0, PG_CNT)

    End Sub
    Public Sub PrintSetup(ByVal FORM_HWND As Long, ByVal PRINTER_NAME As String)


    End Sub
    ''' <summary>
    ''' Shows the print dialog preset with the given printer and copies; only OK writes the chosen
    ''' printer and copy count back through the ByRef arguments.
    ''' </summary>
    Public Sub Print_Setup(ByRef PRINTER_NAME As String, ByRef num_copies As Short)


        Dim returned As Short
        Dim ptrt As PrintDialog

        ptrt = New PrintDialog
        ptrt.PrinterSettings.PrinterName = PRINTER_NAME
        ptrt.PrinterSettings.Copies = num_copies
        returned = ptrt.ShowDialog
        If returned = DialogResult.OK Then
            PRINTER_NAME = ptrt.PrinterSettings.PrinterName
            num_copies = ptrt.PrinterSettings.Copies
        End If


    End Sub
    ''' <summary>
    ''' Breaks the page when ck_spot has reached CKLEN and reports it through newpage; the Single
    ''' page count is converted to Short for Do_New_Page and the incremented value is copied back.
    ''' </summary>
    Public Sub Print_Ck_Space(ByRef ck_spot As Single, ByRef PG_CNT As Single, ByRef newpage As Short)

        'CHECK ON PAGE LENGTH REMAINING
        If ck_spot >= CKLEN Then
            Call Do_New_Page(PG_CNT)
            newpage = 1
        Else
            newpage = 0
        End If


    End Sub
    ''' <summary>
    ''' Prints three cells on one row using four weights; the first cell spans the first two
    ''' weighted columns, DLINE to DP_2, so DP_1 is computed but not used.
    ''' </summary>
    Public Sub Do_Print_Four_Line_1_34 _
        (ByRef LBL_1 As String,
         ByRef VAL_1 As String,
         ByRef LBL_3 As String,
         ByRef VAL_3 As String,
         ByRef LBL_4 As String,
         ByRef VAL_4 As String,
         ByRef PG_CNT As Short, Optional ByRef W1 As Single = 1, Optional ByRef W2 As Single = 1,
         Optional ByRef W3 As Single = 1, Optional ByRef W4 As Single = 1)

        Dim DUS As String
        Dim DP_1 As Single
        Dim DP_2 As Single
        Dim DP_3 As Single
        Dim WT As Single

        ' W1, ETC IS THE RELATIVE WIDTH BETWEEN THE VARIOUS FIELDS
        ' CALC != EQUAL FIELDS

        WT = W1 + W2 + W3 + W4
        DP_1 = PG_LMARG + PG_WID * W1 / WT
        DP_2 = PG_LMARG + PG_WID * (W1 + W2) / WT
        DP_3 = PG_LMARG + PG_WID * (W1 + W2 + W3) / WT

        ' CHECK PAGE LENGTH BEFORE STARTING PRINT AND APPLY VERTICAL ADD
        'CHECK ON PAGE LENGTH REMAINING
        If PRINT_Y >= CKLEN Then
            Call Do_New_Page(PG_CNT)
        End If

        'PRINT THE TITLE LINE
        If LBL_1 <> "" Then
            If VAL_1 <> "" Then
                DUS = LBL_1 & ": " & VAL_1
            Else
                DUS = LBL_1
            End If
        Else
            DUS = VAL_1
        End If
        Call Do_Print_Fit(DLINE, DP_2, DUS, 1, PG_CNT, FIT_X)
        If LBL_3 <> "" Then
            If VAL_3 <> "" Then
                DUS = LBL_3 & ": " & VAL_3
            Else
                DUS = LBL_3
            End If
        Else
            DUS = VAL_3
        End If
        Call Do_Print_Fit(DP_2, DP_3, DUS, 1, PG_CNT, FIT_X)
        If LBL_4 <> "" Then
            If VAL_4 <> "" Then
                DUS = LBL_4 & ": " & VAL_4
            Else
                DUS = LBL_4
            End If
        Else
            DUS = VAL_4
        End If
        Call Do_Print_Fit(DP_3, CK_RIGHT, DUS, FIT_WID, PG_CNT, FIT_X)


    End Sub
    ''' <summary>
    ''' Same page check as Print_Ck_Space, returning True when a new page was started.
    ''' </summary>
    Public Function Print_Ck_Page_Len(ByRef ck_spot As Single, ByRef PG_CNT As Single) As Boolean

        'CHECK ON PAGE LENGTH REMAINING
        If ck_spot >= CKLEN Then
            Call Do_New_Page(PG_CNT)
            Return True
        Else
            Return False
        End If


    End Function
End Module
