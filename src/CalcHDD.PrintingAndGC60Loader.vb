Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms.DataVisualization.Charting

Partial Friend Class CalcHDD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole report on one printed page. A shared PRINT_Y cursor moves down the page by
    ''' PRINT_LSPACE as the helper routines print. Inputs always print. The results grid, the
    ''' stationing table and the bore chart print only when CALC_DONE is set. Any error brings up a
    ''' Retry/Cancel prompt.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Const PROCEDURE As String = "Print_Handler"


        Dim I As Short
        Dim LINE1 As String
        Dim LINE2 As String
        Dim LINE3 As String
        ' This flag goes to every print helper unchanged and is passed negated only to
        ' Do_Print_Prgm at the end.
        Dim DEFAULT_P_USE As Short
        Dim PN1 As Single
        Dim PN2 As Single


        Dim OBJ_WID As Single
        Dim OBJ_HGT As Single
        Dim NEW_WID As Single
        Dim NEW_HGT As Single

        ' Stays empty unless CALC_METHOD is 0, so for any other method the reference line ends
        ' right after its dash.
        Dim PR_METHOD As String = ""

        ' Stays 0 on a normal run and becomes -3 only when the user cancels after an error;
        ' Do_Print_Msg receives it during wrap-up.
        Dim RET_MSG As Short
        Dim IS_SKIP As Boolean

        ' A fresh stream is made on each call and closed after the chart is drawn, so no chart
        ' bitmap outlives one page event.
        Dim SAVE_STREAM As New IO.MemoryStream

        Dim GRF_IMAGE As Bitmap

        'Initialize
        APP_CANCEL = False
        RET_MSG = 0
        DEFAULT_P_USE = 1
        SKIP_DATE = 0
        ' Kept in a shared field so the helper routines draw on this same page's Graphics and
        ' measure against its bounds.
        PRINT_EVENT = e

        'Setup Error Trapping
        On Error GoTo ERR_PRN

        'Calc Line Height
        Calc_Line_Height(PRINT_EVENT)

        ' Line height has already been measured, and every helper below depends on it as it
        ' advances PRINT_Y.
        Do_Print_Title("Horizontal Directional Drilling Calculation", LOCAL_TITLE, DEFAULT_P_USE)

        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, DEFAULT_P_USE)
        Do_Print_Filename(FILENAME, DEFAULT_P_USE)

        'Print Title Line
        Do_Print_Calc_Title(0, DEFAULT_P_USE, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'Print Inputs...

        'Print Calc Method First
        Do_One_Line("Calculation Method", LST_METHOD.Text, DEFAULT_P_USE, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE


        Do_Print_Notes("Pipe Data...", 0, DEFAULT_P_USE, 0)
        LINE2 = "  " & Get_Print_Lbl(LBL_OD.Text)
        ' The parentheses around the units text pass a copy, so the helper can't write back into
        ' the list control's Text even if its parameter is ByRef.
        Do_Print_Pipe(DAT_LST_OD.Text, "  Pipe Size/Type Code", LINE2, (UNIT_LST_DUS.Text), 0, 0, LINE2, DEFAULT_P_USE)
        Do_One_Line("  Pipe Wall Thickness", DAT_THICK.Text & " " & UNIT_LST_DUS.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Pipe Material Density", DAT_PIPE_DENSITY.Text & " " & UNIT_LST_DENUS.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Apparent Modulus", DAT_MODULUS.Text & " " & UNIT_LST_SUS.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Poisson's Ratio", DAT_POISSON.Text, DEFAULT_P_USE, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Bore/Soil Data...", 0, DEFAULT_P_USE, 0)
        Do_One_Line("  Desired Pipe Depth", DAT_DEPTH.Text & " " & UNIT_LST_ZUS.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Stationing Interval", DAT_INTERVAL.Text & " " & UNIT_LST_LUS.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Remaining Entry Pipe Length", DAT_ENTRY_LENGTH.Text & " " & UNIT_LST_LUS.Text, DEFAULT_P_USE, 0)
        ' UNITS_OBST_L mirrors the length units, because UNIT_LST_LUS_SelectedIndexChanged copies
        ' UNIT_LST_LUS.Text into it.
        Do_One_Line("  Pipe Obstruction Length", DAT_OBST_LENGTH.Text & " " & UNITS_OBST_L.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Minimum Radius of Curvature", DAT_RADIUS.Text & " " & UNIT_LST_RADIUS.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Pipe Entry Angle", DAT_ENTRY_ANGLE.Text & " " & UNIT_LST_ANGLEUS.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Pipe Exit Angle", DAT_EXIT_ANGLE.Text & " " & UNITS_EXIT_ANGLE.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Slurry Density", DAT_SLURRY_DENSITY.Text & " " & UNIT_LST_DENUS2.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Coefficient Of Friction Between Pipe And Slurry", DAT_SLURRY_COEFF.Text, DEFAULT_P_USE, 0)
        Do_One_Line("  Coefficient Of Friction Between Pipe And Ground", DAT_SOIL_COEFF.Text, DEFAULT_P_USE, 0)

        'Print Outputs...


        'Get and Print Compute Values
        If CALC_DONE Then

            ' Without a completed calculation, the page goes from the inputs straight to the notes
            ' title, and the result fields are never read.
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Calculated Values...", 0, DEFAULT_P_USE, 0)
            Do_One_Line("  Maximum Pullback Force", DAT_MAXPULL.Text & " " & UNIT_LST_FORCEUS.Text, DEFAULT_P_USE, 0)
            Do_One_Line("  Maximum Allowable Pullback Force", DAT_PULLALLOW.Text & " " & UNIT_LST_FORCEUS.Text, DEFAULT_P_USE, 0)

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Other Values...", 0, DEFAULT_P_USE, 0)
            ' Only the first three columns of GRD are printed: a header row first, then one line
            ' per grid row, with MakeStr turning each cell value into text. An empty grid prints
            ' just the header.
            With GRD
                LINE1 = "  " & .Columns(0).HeaderText
                LINE2 = "  " & .Columns(1).HeaderText
                LINE3 = "  " & .Columns(2).HeaderText
                Do_Print_Four_Line_1_34(LINE1, "", LINE2, "", LINE3, "", DEFAULT_P_USE, 1, 1, 1, 1)
                For I = 0 To .RowCount - 1
                    LINE1 = "  " & MakeStr(.Rows(I).Cells(0).Value)
                    LINE2 = "  " & MakeStr(.Rows(I).Cells(1).Value)
                    LINE3 = "  " & MakeStr(.Rows(I).Cells(2).Value)
                    Do_Print_Four_Line_1_34("", LINE1, "", LINE2, "", LINE3, DEFAULT_P_USE, 1, 1, 1, 1)
                Next I
            End With
            PRINT_Y = PRINT_Y + PRINT_LSPACE
        End If

        'Get and Print Stationing Values
        If CALC_DONE Then

            ' Backs up one line and projects the bottom edge of the heading plus the following
            ' four lines. For example, with PRINT_Y 3.0 and PRINT_LSPACE 0.2, the cursor moves to
            ' 2.8 and PN2 becomes 3.8. That value is then handed to Print_Ck_Page_Len.
            PRINT_Y = PRINT_Y - PRINT_LSPACE
            PN2 = PRINT_Y
            For I = 0 To 4
                PN2 = PN2 + PRINT_LSPACE
            Next I
            IS_SKIP = Print_Ck_Page_Len(PN2, DEFAULT_P_USE)

            ' Restores the line taken back above, so the page check leaves the cursor where it was
            ' before the heading.
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Stationing Values...", 0, DEFAULT_P_USE, 0)
            ' The column titles carry the current length and depth units, so the printed numbers
            ' match what the grid shows.
            LINE1 = "  Station [" & UNIT_LST_LUS.Text & "]"
            LINE2 = "     Depth [" & UNIT_LST_ZUS.Text & "]"
            Do_Two_Line(LINE1, "", LINE2, "", DEFAULT_P_USE)
            With GRD_STA
                For I = 0 To .Rows.Count - 1
                    LINE1 = "  " & FNCT_APP.MakeStr(.Rows(I).Cells(0).Value)
                    LINE2 = "     " & MakeStr(.Rows(I).Cells(1).Value)
                    Do_Two_Line(LINE1, "", LINE2, "", DEFAULT_P_USE)
                Next I
            End With
            PRINT_Y = PRINT_Y + PRINT_LSPACE
        End If

        If CALC_DONE Then
            With GRF_BORE
                OBJ_WID = .Width
                OBJ_HGT = .Height
                ' Scales the chart to 99% of the page width and keeps its aspect ratio. For
                ' example, a 600 by 300 chart with PG_WID 7.5 prints 7.425 wide and 3.7125 high.
                NEW_WID = 0.99 * PG_WID
                NEW_HGT = NEW_WID * OBJ_HGT / OBJ_WID
            End With

            ' Checks that the heading line and the full chart height fit, before anything of the
            ' chart section is printed.
            PN2 = PRINT_Y + PRINT_LSPACE + NEW_HGT
            IS_SKIP = Print_Ck_Page_Len(PN2, DEFAULT_P_USE)
            Do_Print_Notes("Pipe Profile...", 0, DEFAULT_P_USE, 0)

            'Move Up
            PRINT_Y = PRINT_Y - PRINT_LSPACE

            'Position Chart
            With GRF_BORE

                'Set Temporary X/Y Position
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                ' The chart starts slightly inside the left margin.
                PN1 = PG_LMARG + 0.02     'Set Temporary X Position

                ' The on-screen chart is switched to white only while the bitmap is captured, so
                ' the print gets a white background. Its control colour is put back after drawing.
                .BackColor = Color.White
                .Legends(0).BackColor = Color.White

                'Create Image and Draw Image
                .SaveImage(SAVE_STREAM, System.Drawing.Imaging.ImageFormat.Bmp)
                SAVE_STREAM.Position = 0
                ' SaveImage wrote the chart into SAVE_STREAM as a bitmap, and that image is read
                ' back here so it can be drawn scaled onto the page.
                GRF_IMAGE = New Bitmap(SAVE_STREAM)

                'Draw Image
                PRINT_EVENT.Graphics.DrawImage(GRF_IMAGE, PN1, PRINT_Y, NEW_WID, NEW_HGT)

                'Close Image and Recover Memory
                SAVE_STREAM.Close()
                ' The stream and the bitmap are released right after drawing, so each page event
                ' starts with new ones.
                SAVE_STREAM.Dispose()

                GRF_IMAGE.Dispose()
                .BackColor = System.Drawing.SystemColors.Control
                .Legends(0).BackColor = System.Drawing.SystemColors.Control

            End With
            ' Moves the cursor below the chart so the notes that follow don't overlap the image.
            PRINT_Y = PRINT_Y + NEW_HGT 'Set New Y Print Position

        End If

        ' The notes title and the references print whether or not a calculation was done.
        Do_Print_Notes_Title(DEFAULT_P_USE)
        If CALC_DONE Then

            'Do Comments...
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Comments:", 0, DEFAULT_P_USE, 0)
            Do_Print_Notes("These calculations are only valid for circular pipe and within the bounds and limits established by the selected calculation method.", 0.1, DEFAULT_P_USE, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            ' Only method 0 adds the material-limit comment; any other method value prints nothing
            ' more here.
            If (CALC_METHOD <> 0) Then
            Else
                Do_Print_Notes("These calculations are only valid for polyethylene plastic pipe material.", 0.1, DEFAULT_P_USE, 0)
            End If

        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("References:", 0, DEFAULT_P_USE, 0)

        If (CALC_METHOD <> 0) Then
        Else
            PR_METHOD = "Plastics Pipe Institute, Handbook of Polyethylene Pipe, Second Edition, 2008."
        End If
        Do_Print_Notes("Calculation Method - " & PR_METHOD, 0.1, DEFAULT_P_USE, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, DEFAULT_P_USE, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, DEFAULT_P_USE, 0)

        ' This is the last content on the page before wrap-up.
        Do_Print_Prgm(-DEFAULT_P_USE)


FINISH_PRINT:
        ' Always reports that there are no more pages, so the print job is exactly one page long.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        'Do Not Trap Errors On Wrap Up...
        On Error GoTo 0

        'Clear Application Wait
        Set_App_Wait(0)

        'Clear Print Status Message
        Do_Print_Msg(RET_MSG)

        ' Keeps normal flow from falling into the error handler below.
        Exit Sub

ERR_PRN:

        ' Choosing Cancel marks the application as cancelled, sets RET_MSG to -3 and jumps to the
        ' normal wrap-up, so HasMorePages is still cleared and SetPrint still closes.
        If (MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel) Then
            APP_CANCEL = True
            RET_MSG = -3
            Resume FINISH_PRINT
        End If

        ' Retry runs the failed statement again, so a lasting printer fault keeps bringing back
        ' the prompt until the user cancels.
        Resume
    End Sub

    ''' <summary>
    ''' Form_Key_Press_Clear returns 13, the carriage-return key code, when Enter is pressed. Enter
    ''' then recalculates or clears through CK_Calc.
    ''' </summary>
    Private Sub TB_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
        If (FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13) Then
            CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to a blank state. CALC_OK is cleared first, so no recalculation runs while
    ''' the fields are emptied. It also clears the header fields used by the report, the results
    ''' area (through Clear_Form), the file name and the window caption.
    ''' </summary>
    Public Sub Clear_All()
        Const PROCEDURE As String = "Clear_All"


        CALC_OK = False
        ' Errors while clearing individual controls are ignored, so one failing control doesn't
        ' stop the others from being cleared.
        On Error Resume Next

        'Clear Labels/Buttons
        DAT_DEPTH.Text = ""
        DAT_ENTRY_ANGLE.Text = ""
        DAT_ENTRY_LENGTH.Text = ""
        DAT_EXIT_ANGLE.Text = ""
        DAT_INTERVAL.Text = ""
        DAT_MODULUS.Text = ""
        DAT_OBST_LENGTH.Text = ""
        DAT_OBST_LOW_ELV.Text = ""
        DAT_PIPE_DENSITY.Text = ""
        DAT_POISSON.Text = ""
        DAT_RADIUS.Text = ""
        DAT_SLURRY_DENSITY.Text = ""
        DAT_SOIL_COEFF.Text = ""
        DAT_SLURRY_COEFF.Text = ""
        DAT_THICK.Text = ""
        DAT_LST_OD.Text = ""
        On Error GoTo 0

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Call Clear_Form()

        FILENAME = ""
        Me.Text = "Horizontal Directional Drilling..."
    End Sub

    ''' <summary>
    ''' The single place that decides between recalculating and clearing. When CALC_OK is set it
    ''' calls the Calculate button's handler directly; otherwise it only clears the results.
    ''' </summary>
    Public Sub CK_Calc()
        Const PROCEDURE As String = "CK_Calc"


        If CALC_OK Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If
    End Sub

    ''' <summary>
    ''' Reads a saved calculation from a sequential text file, in a fixed field order that must
    ''' match the order the file was written in. Errors are ignored until the file is closed, so a
    ''' short or malformed file leaves the fields that follow with whatever was read. CALC_OK is
    ''' cleared first, so unit-list handlers fired during loading reach CK_Calc and only clear the
    ''' results.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String)
        Const PROCEDURE As String = "Get_GC60"

        Dim IFILE As Short
        Dim TX1 As String = ""
        Dim TEMP_VAL As Single
        Dim TMP_I As Short


        On Error Resume Next

        'Get Next Available File Handle...
        CALC_OK = False

        ' FreeFile supplies an unused file number for the legacy file I/O calls below.
        IFILE = FreeFile()

        'Open Input File
        FileOpen(IFILE, DATAFILE, OpenMode.Input, OpenAccess.Default, OpenShare.Default)

        'Get Version Number
        Input(IFILE, TX1)

        'Get Profile Array Size
        TX1 = LineInput(IFILE)
        ' The value from the previous LineInput is discarded. This line holds the pipe size/type
        ' code text.
        TX1 = LineInput(IFILE)
        DAT_LST_OD.Text = TX1

        'Get Inputs...
        Input(IFILE, TEMP_VAL)
        ' Each value is read as a Single and shown with up to ten decimals and no trailing zeros.
        ' For example, 12.5 shows as "12.5" and 3 as "3".
        DAT_DEPTH.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_ENTRY_ANGLE.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_ENTRY_LENGTH.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_EXIT_ANGLE.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_INTERVAL.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_MODULUS.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_OBST_LENGTH.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_PIPE_DENSITY.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_POISSON.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_RADIUS.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_SLURRY_COEFF.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_SLURRY_DENSITY.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_SOIL_COEFF.Text = Format(TEMP_VAL, "0.##########")
        Input(IFILE, TEMP_VAL)
        DAT_THICK.Text = Format(TEMP_VAL, "0.##########")

        'Get Calculation Method... - ver 6.0.2 - 7/16/2015
        Input(IFILE, TMP_I)
        ' If this changes the selection, LST_METHOD_SelectedIndexChanged updates CALC_METHOD and
        ' clears the results.
        Call Set_List_Itemdata(LST_METHOD, TMP_I)

        'Get Units... - ver 6.0.5 - 11/30/2015
        TX1 = LineInput(IFILE)
        ' The unit lists are restored by their text, in a fixed order. Selecting the length units
        ' fires UNIT_LST_LUS_SelectedIndexChanged, which updates the obstruction and entry length
        ' labels.
        Call Set_List(UNIT_LST_ANGLEUS, TX1)
        TX1 = LineInput(IFILE)
        Call Set_List(UNIT_LST_DENUS, TX1)
        TX1 = LineInput(IFILE)
        Call Set_List(UNIT_LST_DENUS2, TX1)
        TX1 = LineInput(IFILE)
        Call Set_List(UNIT_LST_DUS, TX1)
        TX1 = LineInput(IFILE)
        Call Set_List(UNIT_LST_FORCEUS, TX1)
        TX1 = LineInput(IFILE)
        Call Set_List(UNIT_LST_LUS, TX1)
        TX1 = LineInput(IFILE)
        Call Set_List(UNIT_LST_RADIUS, TX1)
        TX1 = LineInput(IFILE)
        Call Set_List(UNIT_LST_SUS, TX1)
        TX1 = LineInput(IFILE)
        Call Set_List(UNIT_LST_ZUS, TX1)

        'Get Local Globals...
        LOCAL_TITLE = LineInput(IFILE)
        LOCAL_PROJECT = LineInput(IFILE)
        LOCAL_PREPARED = LineInput(IFILE)
        LOCAL_REVIEWED = LineInput(IFILE)
        LOCAL_NOTES = CalcNotes.Notes_IO(IFILE)

        'Future Expansion
        TX1 = LineInput(IFILE)

        ' The file is closed before error trapping ends, so a failed read never leaves the handle
        ' open past this point.
        FileClose(IFILE)

        ' Trapping is switched off here, so errors in Set_Dat_Lst_OD or Clear_Form reach the
        ' caller instead of being skipped.
        On Error GoTo 0

        'Set Pipe Info... - ver 3.05.04B
        Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)

        'Clear Calc Form...
        Clear_Form()
    End Sub

    ''' <summary>
    ''' When the pipe units change, the thickness label follows them. If Find_D recognises the
    ''' current size code, the wall thickness is recomputed from I_WT, divided by the Calc_Fact
    ''' factor for the new units and formatted with DEC(1). Results are then cleared.
    ''' </summary>
    Private Sub UNIT_LST_DUS_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        Const PROCEDURE As String = "UNIT_LST_DUS_SelectedIndexChanged"

        Dim I_OD, I_WT As Single
        Dim TTX1 As String

        'Update Pipe Units
        UNITS_THICK.Text = UNIT_LST_DUS.Text

        'Update Wall Thickness...
        TTX1 = DAT_LST_OD.Text

        Dim I_ID As Single, I_ROUGH As Single, I_EFF As Single, I_SMYS As Single
        If (Find_D(TTX1, I_OD, I_WT, I_ID, I_ROUGH, I_EFF, I_SMYS) = True) Then

            DAT_THICK.Text = Format(I_WT / Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), DEC(1).FORMAT_STR)
        End If

        'Clear The Form...
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Enter in the units list recalculates or clears, as on the tab control.
    ''' </summary>
    Private Sub UNIT_LST_DUS_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        If (FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13) Then
            CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Entry and obstruction lengths share the main length units. CK_Calc then recalculates or
    ''' clears depending on CALC_OK.
    ''' </summary>
    Private Sub UNIT_LST_LUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged
        Const PROCEDURE As String = "UNIT_LST_LUS_SelectedIndexChanged"

        'Macro Index Changed...
        UNITS_OBST_L.Text = UNIT_LST_LUS.Text
        UNITS_ENTRY_L.Text = UNIT_LST_LUS.Text

        Call CK_Calc()
    End Sub

    ''' <summary>
    ''' A new method invalidates the current results. Clearing CALC_OK means later CK_Calc calls
    ''' only clear the results until it is set again.
    ''' </summary>
    Private Sub LST_METHOD_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Const PROCEDURE As String = "LST_METHOD_SelectedIndexChanged"

        'New Calc Method...
        CALC_OK = False
        ' CALC_METHOD is taken from the selected item's data, not its index, and Print_Handler
        ' picks its method-0 notes and reference from this value.
        CALC_METHOD = Get_List_Itemdata(LST_METHOD)

        Clear_Form()
    End Sub

    ''' <summary>
    ''' Shows the inputs, buttons and output controls and enables the first five tabs. TB must have
    ''' at least five tab pages, or Item(4) throws.
    ''' </summary>
    Public Sub Setup_PPI()
        Const PROCEDURE As String = "Setup_PPI"


        'Enable Visibility
        LBL_THICK.Visible = True
        LBL_MODULUS.Visible = True
        LBL_POISSON.Visible = True
        LBL_PDENSITY.Visible = True
        LBL_DEPTH.Visible = True
        LBL_INTERVAL.Visible = True
        DAT_LST_OD.Visible = True
        DAT_THICK.Visible = True
        DAT_MODULUS.Visible = True
        DAT_POISSON.Visible = True
        DAT_PIPE_DENSITY.Visible = True
        DAT_DEPTH.Visible = True
        DAT_INTERVAL.Visible = True
        UNIT_LST_DUS.Visible = True
        UNIT_LST_SUS.Visible = True
        UNIT_LST_DENUS.Visible = True
        UNIT_LST_ZUS.Visible = True
        UNITS_THICK.Visible = True
        UNIT_LST_LUS.Visible = True
        CMD_SEL_PIPE.Visible = True
        CMD_PIPE_INFO.Visible = True
        CMD_SEL_MOD.Visible = True
        CMD_SEL_PR.Visible = True
        LBL_MAXPULL.Visible = True
        DAT_MAXPULL.Visible = True
        UNIT_LST_FORCEUS.Visible = True

        'Enable Remaining Tabs...
        TB.TabPages.Item(0).Enabled = True
        TB.TabPages.Item(1).Enabled = True
        TB.TabPages.Item(2).Enabled = True
        TB.TabPages.Item(3).Enabled = True
        TB.TabPages.Item(4).Enabled = True

    End Sub

    ''' <summary>
    ''' Copies the stationing grid to the clipboard as tab-separated text, one line per row, with
    ''' the wait state shown while the text is built. The header always uses the first two column
    ''' titles.
    ''' </summary>
    Public Sub Save_To_Clipboard()
        Const PROCEDURE As String = "Save_To_Clipboard"


        Dim I As Short
        Dim J As Short
        Dim TSTR As String = ""
        Dim TMP_I As Short

        With GRD_STA

            TMP_I = -1
            Call Set_App_Wait(TMP_I)

            'Do Title
            TSTR = .Columns.Item(0).HeaderText
            TSTR &= vbTab & .Columns.Item(1).HeaderText & LINEFEED

            For I = 0 To .RowCount - 1

                ' The inner loop stops one column short. When it ends, J equals ColumnCount - 1,
                ' so the last visible column is added with a line feed instead of a tab. For
                ' example, with two visible columns, a row becomes "cell0<Tab>cell1<LF>".
                For J = 0 To .ColumnCount - 2
                    If (.Columns.Item(J).Visible = True) Then TSTR = TSTR & .Rows(I).Cells(J).Value & vbTab
                Next J

                If (.Columns.Item(J).Visible = True) Then
                    TSTR = TSTR & .Rows(I).Cells(J).Value & LINEFEED
                Else
                    TSTR = TSTR & LINEFEED
                End If

            Next I

        End With

        ' Emptying the clipboard before setting the text means it holds only the stationing text
        ' afterwards.
        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(TSTR)

        TMP_I = 0
        Call Set_App_Wait(TMP_I)

        'Confirm Save Clipboard
        MsgBox("The Bore Stationing Has Been Saved To The Clipboard.", MsgBoxStyle.Information, "LantaNia Message...")

    End Sub

    ''' <summary>
    ''' Empties both bore series, then hides the chart and shows the not-computed label until a
    ''' calculation fills it again.
    ''' </summary>
    Public Sub Clear_Chart()
        Const PROCEDURE As String = "Clear_Chart"


        'Clear Any Old Data
        GRF_BORE.Series(0).Points.Clear()
        GRF_BORE.Series(1).Points.Clear()

        'Hide The Graph Until Recieve Data...
        GRF_BORE.Visible = False
        LBL_GRF_NT_COMPUTED.Visible = True

    End Sub

End Class
