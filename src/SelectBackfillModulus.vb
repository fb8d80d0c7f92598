Option Strict Off
Option Explicit On

''' <summary>
''' Modal picker that fills a fixed 13 by 6 grid with modulus values converted into the user's
''' pressure units, preselects the cell matching the current modulus, and writes the chosen cell
''' back through FNCT_PPI.SET_PPI_MODULUS on Apply, with APP_CANCEL telling whether a value was
''' applied.
''' </summary>
Friend Class SelectBackfillModulus
    Inherits System.Windows.Forms.Form
    '****************************************************************
    '*  SelectBackfillModulus - Form                                *
    '****************************************************************

    Dim EDIT_ROW As Short
    ''' <summary>
    ''' EDIT_ROW and EDIT_COL hold the chosen cell; 0 means nothing chosen yet, and Apply accepts
    ''' only row 1 or more with column 2 or more, since row 0 holds headings and columns 0 and 1
    ''' hold labels.
    ''' </summary>
    Dim EDIT_COL As Short

    ''' <summary>
    ''' LUS, L_FACT and L_FRMT are the unit label, divisor and format string for the depth column,
    ''' all set once in Load.
    ''' </summary>
    Dim LUS As String
    Dim L_FACT As Single
    Dim L_FRMT As String
    ''' <summary>
    ''' PUS, P_FACT and P_FRMT do the same for the four modulus columns, and Match_Value must format
    ''' with the same P_FRMT so its text comparison can succeed.
    ''' </summary>
    Dim PUS As String
    Dim P_FACT As Single
    Dim P_FRMT As String

    ''' <summary>
    ''' The same key goes to Place_Form on load and Save_Form on close, so the window reopens where
    ''' it was last closed.
    ''' </summary>
    Const FORMNO As Short = 57

    ''' <summary>
    ''' Builds the whole table, then preselects the current modulus; the grid must be filled before
    ''' Match_Value runs because matching compares cell text.
    ''' </summary>
    Private Sub SelectBackfillModulus_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim COL As Integer
        Dim ROW As Integer

        FNCT_FORMS.Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)

        'GET UNITS AND FORMATS AND FACTOR

        LUS = FNCT_PPI.SET_PPI_LUS
        ' Every displayed depth and modulus is a base value divided by its factor, so a factor of
        ' 1 leaves the base numbers unchanged, e.g. row 1 column 2 shows 500 in P_FRMT.
        L_FACT = FNCT_CALCFACT.Calc_Fact("LUS", LUS, 0)
        L_FRMT = FNCT_DEC.DEC(9).FORMAT_STR

        PUS = FNCT_PPI.SET_PPI_PUS
        P_FACT = FNCT_CALCFACT.Calc_Fact("PUS", PUS, 0)
        P_FRMT = FNCT_DEC.DEC(33).FORMAT_STR

        'SETUP GRID
        With GRD
            ' Row 0 acts as a second header line holding the unit and compaction labels; rows 1-4,
            ' 5-8 and 9-12 are three soil groups, each with four depth bands.
            .RowCount = 13
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False

            ' Freezing row 0 keeps the labels in view while scrolling, and transparent selection
            ' colours stop a click on it from showing a selection highlight.
            .Rows(0).Frozen = True
            .Rows(0).DefaultCellStyle.BackColor = FNCT_COLOR.HEADER_CELL
            .Rows(0).DefaultCellStyle.SelectionBackColor = Color.Transparent
            .Rows(0).DefaultCellStyle.SelectionForeColor = Color.Transparent

            ' Sorting is turned off because the row order carries meaning: each soil group must
            ' stay with its four depth bands.
            .ColumnCount = 6
            For COL = 0 To .Columns.Count - 1
                GRD.Columns(COL).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            .Columns(0).HeaderText = "Type of Soil"
            For ROW = 1 To 4
                .Rows(ROW).Cells(0).Value = "Fine-grained soil with less than 25% sand content (CL, ML, CL-ML)"
            Next
            For ROW = 5 To 8
                .Rows(ROW).Cells(0).Value = "Coarse-grained soil with fines (SM, SC)"
            Next
            For ROW = 9 To 12
                .Rows(ROW).Cells(0).Value = "Coarse-grained soil with little or no fines (SP, SW, GP, GW)"
            Next

            .Columns(1).HeaderText = "Depth of Cover"
            ' Only the unit goes here; the column header already reads Depth of Cover.
            .Rows(0).Cells(1).Value = " " & LUS
            ' The four depth bands repeat identically for each soil group, e.g. with L_FACT 1 they
            ' read 0-5, 5-10, 10-15 and 15-20 before formatting.
            .Rows(1).Cells(1).Value = Format(0 / L_FACT, L_FRMT) & " - " & Format(5 / L_FACT, L_FRMT)
            .Rows(2).Cells(1).Value = Format(5 / L_FACT, L_FRMT) & " - " & Format(10 / L_FACT, L_FRMT)
            .Rows(3).Cells(1).Value = Format(10 / L_FACT, L_FRMT) & " - " & Format(15 / L_FACT, L_FRMT)
            .Rows(4).Cells(1).Value = Format(15 / L_FACT, L_FRMT) & " - " & Format(20 / L_FACT, L_FRMT)
            .Rows(5).Cells(1).Value = Format(0 / L_FACT, L_FRMT) & " - " & Format(5 / L_FACT, L_FRMT)
            .Rows(6).Cells(1).Value = Format(5 / L_FACT, L_FRMT) & " - " & Format(10 / L_FACT, L_FRMT)
            .Rows(7).Cells(1).Value = Format(10 / L_FACT, L_FRMT) & " - " & Format(15 / L_FACT, L_FRMT)
            .Rows(8).Cells(1).Value = Format(15 / L_FACT, L_FRMT) & " - " & Format(20 / L_FACT, L_FRMT)
            .Rows(9).Cells(1).Value = Format(0 / L_FACT, L_FRMT) & " - " & Format(5 / L_FACT, L_FRMT)
            .Rows(10).Cells(1).Value = Format(5 / L_FACT, L_FRMT) & " - " & Format(10 / L_FACT, L_FRMT)
            .Rows(11).Cells(1).Value = Format(10 / L_FACT, L_FRMT) & " - " & Format(15 / L_FACT, L_FRMT)
            .Rows(12).Cells(1).Value = Format(15 / L_FACT, L_FRMT) & " - " & Format(20 / L_FACT, L_FRMT)

            ' Columns 2-5 share the same unit header, and row 0 tells them apart by compaction
            ' level.
            .Columns(2).HeaderText = "Modulus, " & PUS
            .Rows(0).Cells(2).Value = "85% Compaction"
            .Rows(1).Cells(2).Value = Format(500 / P_FACT, P_FRMT)
            .Rows(2).Cells(2).Value = Format(600 / P_FACT, P_FRMT)
            .Rows(3).Cells(2).Value = Format(700 / P_FACT, P_FRMT)
            .Rows(4).Cells(2).Value = Format(800 / P_FACT, P_FRMT)
            .Rows(5).Cells(2).Value = Format(600 / P_FACT, P_FRMT)
            .Rows(6).Cells(2).Value = Format(900 / P_FACT, P_FRMT)
            .Rows(7).Cells(2).Value = Format(1000 / P_FACT, P_FRMT)
            .Rows(8).Cells(2).Value = Format(1100 / P_FACT, P_FRMT)
            .Rows(9).Cells(2).Value = Format(700 / P_FACT, P_FRMT)
            .Rows(10).Cells(2).Value = Format(1000 / P_FACT, P_FRMT)
            .Rows(11).Cells(2).Value = Format(1050 / P_FACT, P_FRMT)
            .Rows(12).Cells(2).Value = Format(1100 / P_FACT, P_FRMT)

            .Columns(3).HeaderText = "Modulus, " & PUS
            .Rows(0).Cells(3).Value = "90% Compaction"
            .Rows(1).Cells(3).Value = Format(700 / P_FACT, P_FRMT)
            .Rows(2).Cells(3).Value = Format(1000 / P_FACT, P_FRMT)
            .Rows(3).Cells(3).Value = Format(1200 / P_FACT, P_FRMT)
            .Rows(4).Cells(3).Value = Format(1300 / P_FACT, P_FRMT)
            .Rows(5).Cells(3).Value = Format(1000 / P_FACT, P_FRMT)
            .Rows(6).Cells(3).Value = Format(1400 / P_FACT, P_FRMT)
            .Rows(7).Cells(3).Value = Format(1500 / P_FACT, P_FRMT)
            .Rows(8).Cells(3).Value = Format(1600 / P_FACT, P_FRMT)
            .Rows(9).Cells(3).Value = Format(1000 / P_FACT, P_FRMT)
            .Rows(10).Cells(3).Value = Format(1500 / P_FACT, P_FRMT)
            .Rows(11).Cells(3).Value = Format(1600 / P_FACT, P_FRMT)
            .Rows(12).Cells(3).Value = Format(1700 / P_FACT, P_FRMT)

            .Columns(4).HeaderText = "Modulus, " & PUS
            .Rows(0).Cells(4).Value = "95% Compaction"
            .Rows(1).Cells(4).Value = Format(1000 / P_FACT, P_FRMT)
            .Rows(2).Cells(4).Value = Format(1400 / P_FACT, P_FRMT)
            .Rows(3).Cells(4).Value = Format(1600 / P_FACT, P_FRMT)
            .Rows(4).Cells(4).Value = Format(1800 / P_FACT, P_FRMT)
            .Rows(5).Cells(4).Value = Format(1200 / P_FACT, P_FRMT)
            .Rows(6).Cells(4).Value = Format(1800 / P_FACT, P_FRMT)
            .Rows(7).Cells(4).Value = Format(2100 / P_FACT, P_FRMT)
            .Rows(8).Cells(4).Value = Format(2400 / P_FACT, P_FRMT)
            .Rows(9).Cells(4).Value = Format(1600 / P_FACT, P_FRMT)
            .Rows(10).Cells(4).Value = Format(2200 / P_FACT, P_FRMT)
            .Rows(11).Cells(4).Value = Format(2400 / P_FACT, P_FRMT)
            .Rows(12).Cells(4).Value = Format(2500 / P_FACT, P_FRMT)

            .Columns(5).HeaderText = "Modulus, " & PUS
            .Rows(0).Cells(5).Value = "100% Compaction"
            .Rows(1).Cells(5).Value = Format(1500 / P_FACT, P_FRMT)
            .Rows(2).Cells(5).Value = Format(2000 / P_FACT, P_FRMT)
            .Rows(3).Cells(5).Value = Format(2300 / P_FACT, P_FRMT)
            .Rows(4).Cells(5).Value = Format(2600 / P_FACT, P_FRMT)
            .Rows(5).Cells(5).Value = Format(1900 / P_FACT, P_FRMT)
            .Rows(6).Cells(5).Value = Format(2700 / P_FACT, P_FRMT)
            .Rows(7).Cells(5).Value = Format(3200 / P_FACT, P_FRMT)
            .Rows(8).Cells(5).Value = Format(3700 / P_FACT, P_FRMT)
            .Rows(9).Cells(5).Value = Format(2500 / P_FACT, P_FRMT)
            .Rows(10).Cells(5).Value = Format(3300 / P_FACT, P_FRMT)
            .Rows(11).Cells(5).Value = Format(3600 / P_FACT, P_FRMT)
            .Rows(12).Cells(5).Value = Format(3800 / P_FACT, P_FRMT)

            ' The label columns get transparent selection colours too, so only modulus cells look
            ' selectable; clicks there are also ignored by GRD_CellClick.
            For ROW = 0 To .RowCount - 1
                For COL = 0 To 1
                    .Rows(ROW).Cells(COL).Style.SelectionBackColor = Color.Transparent
                    .Rows(ROW).Cells(COL).Style.SelectionForeColor = Color.Transparent
                Next
            Next
        End With

        ' The stored modulus is passed in raw and formatted inside Match_Value, so a cell matches
        ' only when its rounded display text equals the formatted current value.
        Match_Value(FNCT_PPI.SET_PPI_MODULUS, PUS, P_FRMT)

        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)

    End Sub

    ''' <summary>
    ''' Runs whether the form closes through Apply or Cancel, so the location is saved either way.
    ''' </summary>
    Private Sub SelectBackfillModulus_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'SAVE FORM LOCATION
        FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)

    End Sub

    Private Sub GRD_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim COL As Short
        Dim ROW As Short

        COL = GRD.CurrentCell.ColumnIndex
        ROW = GRD.CurrentRow.Index

        Dim GRDCELL As DataGridViewCell
        GRDCELL = GRD.CurrentCell

        If EDIT_ROW <> 0 And EDIT_COL <> 0 Then
            With GRD
                .Rows(EDIT_ROW).Cells(EDIT_COL).Style.BackColor = FNCT_COLOR.Set_VB_Color(&H80000005)
            End With
        End If

    End Sub

    ''' <summary>
    ''' Scans only data cells (rows 1 and up, columns 2 and up) for text equal to the formatted
    ''' CK_VAL.
    ''' </summary>
    Public Sub Match_Value(ByVal CK_VAL As Single, ByRef CK_US As String, ByRef CK_FRMT As String)

        Dim ROW As Short
        Dim COL As Short

        Dim VALUE As String
        Dim ROW_MATCH As Short
        Dim COL_MATCH As Short

        VALUE = Format(CK_VAL, CK_FRMT)
        With GRD
            ' Zero means no match, because the scan never reaches row 0 or column 0.
            ROW_MATCH = 0
            COL_MATCH = 0
            For ROW = 1 To .RowCount - 1
                For COL = 2 To .ColumnCount - 1
                    If .Rows(ROW).Cells(COL).Value = VALUE Then
                        ROW_MATCH = ROW
                        COL_MATCH = COL
                        Exit For
                    End If
                Next
                If ROW_MATCH > 0 Then Exit For
            Next
            If ROW_MATCH > 0 And COL_MATCH > 0 Then
                ' Routes through the click handler so highlighting and EDIT_ROW/EDIT_COL are set
                ' exactly as if the user had clicked the cell.
                Me.GRD_CellClick(GRD, New DataGridViewCellEventArgs(COL_MATCH, ROW_MATCH))
            Else
                ' With no match, the grid's default selection of its first cell is cleared so
                ' nothing looks chosen.
                .ClearSelection()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Setting APP_CANCEL to True before closing marks the dialog as dismissed without applying a
    ''' value.
    ''' </summary>
    Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
        APP_CANCEL = True
        Me.Close()
    End Sub

    Private Sub CMD_APPLY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_APPLY.Click

        ' Header or label cells never count as a selection; the form stays open after the warning
        ' and APP_CANCEL is left unchanged.
        If EDIT_ROW > 0 And EDIT_COL > 1 Then
            '-------------------------------------
            FNCT_PPI.SET_PPI_MODULUS = GRD.Rows(EDIT_ROW).Cells(EDIT_COL).Value
            '-------------------------------------
        Else
            MsgBox("No Value Selected.", vbExclamation, "LantaNia Warning...")
            Exit Sub
        End If

        APP_CANCEL = False
        Me.Close()

    End Sub

    Private Sub CMD_HELP_Click(sender As Object, e As EventArgs) Handles CMD_HELP.Click
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub

    ''' <summary>
    ''' Clearing the old highlight before updating EDIT_ROW/EDIT_COL matters, because Unhilit_Grid
    ''' needs the previous coordinates.
    ''' </summary>
    Private Sub GRD_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GRD.CellClick

        Dim ROW As Short
        Dim COL As Short

        ROW = e.RowIndex
        COL = e.ColumnIndex

        If EDIT_ROW > 0 And EDIT_COL > 0 Then
            Unhilit_Grid(EDIT_ROW, EDIT_COL)
        End If

        ' Clicks on row 0 or columns 0-1 keep the earlier row or column, e.g. with (3,4) chosen, a
        ' click on row 7 column 1 yields (7,4).
        If ROW > 0 Then EDIT_ROW = ROW
        If COL > 1 Then EDIT_COL = COL

        If EDIT_ROW > 0 And EDIT_COL > 1 Then
            Hilit_Grid(EDIT_ROW, EDIT_COL)
        End If

        ' Moves the grid's own current cell to the chosen cell, so the focus rectangle follows the
        ' highlighted cell rather than a clicked label.
        GRD.CurrentCell = GRD.Rows(EDIT_ROW).Cells(EDIT_COL)

    End Sub

    ''' <summary>
    ''' Double-clicking a data cell chooses it and applies at once; double-clicks on headings or
    ''' labels do nothing.
    ''' </summary>
    Private Sub GRD_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GRD.CellDoubleClick
        Dim ROW As Short
        Dim COL As Short

        ROW = e.RowIndex
        COL = e.ColumnIndex

        If ROW > 0 And COL > 1 Then
            EDIT_ROW = ROW
            EDIT_COL = COL
            CMD_APPLY_Click(sender, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Tab moves focus out of the grid, and arrow keys are swallowed so the current cell cannot
    ''' drift away from the highlighted choice.
    ''' </summary>
    Private Sub GRD_KeyDown(sender As Object, e As KeyEventArgs) Handles GRD.KeyDown
        Dim KEYASC As Short
        KEYASC = e.KeyCode
        With Me
            Select Case KEYASC
                'ALLOW In FORM MOVEMENT
                Case Keys.Tab
                    .SelectNextControl(sender, True, True, False, True)
                    e.Handled = True
                Case Keys.Enter
                    ' Enter is consumed here; applying the value is left to GRD_KeyPress.
                    e.Handled = True
                Case 37 To 40
                    'DISABLE ARROW KEYS
                    e.Handled = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Form_Key_Press_Clear returns the key code that is tested here; on Enter, the current cell
    ''' becomes the choice and Apply does the range check, warning if it is a heading or label.
    ''' </summary>
    Private Sub GRD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GRD.KeyPress
        Dim KEYASC As Short
        KEYASC = FNCT_FORMS.Form_Key_Press_Clear(Me, e, False)
        Select Case KEYASC
            'CHECK IF ENTER PRESSED
            Case Keys.Enter
                EDIT_ROW = GRD.CurrentCell.RowIndex
                EDIT_COL = GRD.CurrentCell.ColumnIndex
                CMD_APPLY_Click(sender, New System.EventArgs())
                Exit Sub
        End Select
    End Sub

    Private Sub GRD_CurrentCellChanged(sender As Object, e As EventArgs)

        Dim GRD_ROW, GRD_COL As Short
        With GRD
            GRD_ROW = .CurrentCell.RowIndex
            GRD_COL = .CurrentCell.ColumnIndex

            If GRD_ROW < 0 Or GRD_COL < 0 Then
                Exit Sub
            End If

            If GRD_ROW > 1 And GRD_COL > 1 Then
                Unhilit_Grid(EDIT_ROW, EDIT_COL)
                Hilit_Grid(GRD_ROW, GRD_COL)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Restores the whole row and column of a former choice to the plain window colour, then puts
    ''' back the heading colour on row 0 of that column, which Hilit_Grid also painted.
    ''' </summary>
    Sub Unhilit_Grid(ByVal GRD_ROW As Short, ByVal GRD_COL As Short)
        Dim COL, ROW As Integer
        With GRD
            For COL = 0 To .ColumnCount - 1
                .Rows(GRD_ROW).Cells(COL).Style.BackColor = FNCT_COLOR.Set_VB_Color(&H80000005)
            Next
            .Rows(0).Cells(GRD_COL).Style.BackColor = FNCT_COLOR.HEADER_CELL
            For ROW = 1 To .RowCount - 1
                .Rows(ROW).Cells(GRD_COL).Style.BackColor = FNCT_COLOR.Set_VB_Color(&H80000005)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Highlights every cell in the chosen row and column, heading cell included, giving a
    ''' crosshair through the chosen value; e.g. choosing (6,3) colours all of row 6 and all of
    ''' column 3.
    ''' </summary>
    Sub Hilit_Grid(ByVal GRD_ROW As Short, ByVal GRD_COL As Short)
        Dim GRDCELL As DataGridViewCell
        Dim ROW As Integer
        With GRD
            For Each GRDCELL In .Rows(GRD_ROW).Cells
                GRDCELL.Style.BackColor = FNCT_COLOR.ROW_HILIT_SYS
            Next
            For ROW = 0 To .RowCount - 1
                .Rows(ROW).Cells(GRD_COL).Style.BackColor = FNCT_COLOR.ROW_HILIT_SYS
            Next
        End With
    End Sub

End Class
