Partial Friend Class CalcTotalStress
    Inherits System.Windows.Forms.Form

#Region "Printing Code"

    ''' <summary>
    ''' Builds the one-page printed report from what the form currently shows rather than
    ''' recomputing anything: method, stresses, conditions, SMYS, calculated results, notes,
    ''' references and the user's notes, with PRINT_Y advanced between sections. RESULTS ends as 0
    ''' for a normal print, -2 if a cancel was requested and -3 if the user cancelled after an
    ''' error, and is passed to Do_Print_Msg.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim LCV             As Short
        Dim RESULTS         As Short
        Dim UNIT_ID         As Short
        Dim BASE_METHOD     As Short
        Dim REFERENCES      As String

        ' Stays empty for any method other than 0 or 1, so the reference line then prints with
        ' nothing after the dash.
        REFERENCES = ""

        ' Cleared before printing so that only a cancel raised during this page counts in the
        ' check after DoEvents.
        APP_CANCEL = 0

        SKIP_DATE = 0
        RESULTS = 0
        LCV = 1

        ' Stored in the shared PRINT_EVENT so the Do_Print_* helpers can draw on this page.
        PRINT_EVENT = e

        ' From here any runtime error jumps to PRINT_ERROR, which lets the user retry or cancel.
        On Error GoTo PRINT_ERROR
        Call Calc_Line_Height(PRINT_EVENT)

        Call Do_Print_Title("Total Pipe Stress Calculation", LOCAL_TITLE, LCV)

        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LCV)
        Call Do_Print_Filename(FILENAME, LCV)
        Call Do_Print_Calc_Title(0, LCV, "")

        ' The method's item data picks the comments and references printed later.
        UNIT_ID = Get_List_Itemdata(LST_METHOD)
        BASE_METHOD = UNIT_ID
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_One_Line("Calculation Method", LST_METHOD.Text, LCV, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Stress Values...", 0#, LCV, 0)

        ' Each stress row is printed only when its label is visible, so the report lists just the
        ' rows the selected method uses.
        If LBL_HOOP.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_HOOP.Text), DAT_HOOP.Text & " " & UNIT_LST_SUS.Text, LCV, 0)
        End If

        If CALC_LBL_PI.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_PI.Text), DAT_PI.Text & " " & UNITS_S_P.Text, LCV, 0)
        End If

        If LBL_BEND.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_BEND.Text), DAT_BEND.Text & " " & UNITS_S_B.Text, LCV, 0)
        End If

        If LBL_AXIAL.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_AXIAL.Text), DAT_AXIAL.Text & " " & UNITS_S_A.Text, LCV, 0)
        End If

        If LBL_THERM.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_THERM.Text), DAT_THERM.Text & " " & UNITS_S_T.Text, LCV, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Conditions...", 0#, LCV, 0)

        If LBL_TOP.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_TOP.Text), DAT_TOP.Text & " " & UNIT_LST_TUS.Text, LCV, 0)
        End If

        If LST_DUR.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_DUR.Text), LST_DUR.Text, LCV, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Pipe Strength...", 0#, LCV, 0)

        Call Do_One_Line("  Specified Minimum Yield Strength", DAT_SMYS.Text & " " & UNIT_LST_SMYSUS.Text, LCV, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", 0#, LCV, 0)

        If LBL_LONG.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_LONG.Text), DAT_LONG.Text & " " & UNITS_S_LT.Text, LCV, 0)
        End If

        ' The extra blank line after the longitudinal allowable separates the longitudinal pair
        ' from the combined pair.
        If LBL_LALLOW.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_LALLOW.Text), DAT_LALLOW.Text & " " & UNITS_S_LA.Text, LCV, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE
        End If

        If LBL_COMB.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_COMB.Text), DAT_COMB.Text & " " & UNITS_S_CT.Text, LCV, 0)
        End If

        If LBL_CALLOW.Visible = True Then
            Call Do_One_Line("  " & Get_Print_Lbl(LBL_CALLOW.Text), DAT_CALLOW.Text & " " & UNITS_S_CA.Text, LCV, 0)
        End If

        Call Do_Print_Notes_Title(LCV)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        '   *** Print Calculation Notes
        If CALC_DONE <> 0 Then

            ' CALC_ITEM is 1 only when the internal pressure field is marked as calculated, which
            ' CALC_LBL_PI_Click and Get_GC60 keep to 0 or 1.
            Select Case CALC_ITEM
                Case 1

                    Call Do_Print_Notes("The Longitudinal Stress value Due To Internal Pressure was calculated.", 0#, LCV, 0)

            End Select

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Comments:", 0#, LCV, 0)

            '   *** Print Calculation specific comments here.
            Select Case BASE_METHOD

                ' Methods 0 and 1 share the same validity comment; other methods print the heading
                ' with no comment under it.
                Case 0, 1

                    Call Do_Print_Notes("These calculations are only valid for circular steel pipe.", 0.1, LCV, 0)

            End Select

        Else

            Call Do_Print_Notes("*** Calculation Not Completed ***", 0#, LCV, 0)

        End If

        'Print References
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0#, LCV, 0)

        '   *** Print Calculation specific references here.
        Select Case BASE_METHOD

            ' Method 0 or 1 selects the code reference; the text is built here so one call below
            ' can print it.
            Case 0, 1

                REFERENCES = "American Society of Mechanical Engineers, ASME B31.8-2007."

        End Select

        Call Do_Print_Notes("Calculation Method - " & REFERENCES, 0.1, LCV, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Calculation Notes:", 0#, LCV, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, LCV, 0)

        ' LCV is negated here, as this is the last helper call on the page.
        Call Do_Print_Prgm(-LCV)

        System.Windows.Forms.Application.DoEvents()

        ' DoEvents lets a pending cancel set APP_CANCEL before the result is reported.
        If APP_CANCEL = True Then
            RESULTS = -2
        End If

PRINT_EXIT:

        ' Always reports no further pages, so the report never runs past one page.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0

        Call Set_App_Wait(0)

        Call Do_Print_Msg(RESULTS)

        Exit Sub

PRINT_ERROR:

        ' Cancel ends the print with RESULTS -3; any other answer falls through to Resume, which
        ' retries the statement that failed.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            RESULTS = -3
            Resume PRINT_EXIT
        End If

        ' Re-runs the failing statement, so an error that keeps happening brings the prompt back
        ' until the user cancels.
        Resume

    End Sub

#End Region

#Region "Clear/Check Calc"

    ''' <summary>
    ''' Resets every input, the report metadata and the file name, and clears CALC_OK so later edits
    ''' don't trigger a recalculation until a calculation succeeds again.
    ''' </summary>
    Public Sub Clear_All()

        CALC_OK = 0

        DAT_AXIAL.Text = ""
        DAT_BEND.Text = ""
        DAT_HOOP.Text = ""
        DAT_IFIN.Text = ""
        DAT_IFOUT.Text = ""
        DAT_INPLANE.Text = ""
        DAT_OUTPLANE.Text = ""
        DAT_PI.Text = ""
        DAT_SMYS.Text = ""
        DAT_THERM.Text = ""
        DAT_TOP.Text = ""
        DAT_TORSION.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        ' Clear_Form is called after the text boxes are emptied so that it works on the blank
        ' inputs.
        Call Clear_Form()

        FILENAME = ""

        Me.Text = "Total Pipe Stress..."

    End Sub

    ''' <summary>
    ''' Called after each Enter key press: once a calculation has succeeded, edits recalculate at
    ''' once; otherwise the form is only cleared.
    ''' </summary>
    Public Sub CK_Calc()

        If CALC_OK <> 0 Then
            ' Runs the calculate button's handler directly with a new empty EventArgs, as if the
            ' button had been clicked.
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub

#End Region

#Region "Global Calculations"

    ''' <summary>
    ''' Works out the longitudinal and combined stresses and their allowables, returning them
    ''' through the ByRef SL, STOT, SL_ALLOW and STOT_ALLOW; SP and ST are also written back to the
    ''' caller. STYLE nonzero leaves thermal stress out of SL and uses 0.75 SMYS, STYLE zero
    ''' includes it and uses 0.90 SMYS, both scaled by the temperature factor.
    ''' </summary>
    Function Calc_B318(ByRef STYLE As Short, ByRef SP As Double, ByRef ST As Double, ByRef SB As Double, ByRef SX As Double, ByRef SH As Double, ByRef T As Single, ByRef DUR As Short, ByRef SMYS As Double, ByRef SL As Double, ByRef STOT As Double, ByRef SL_ALLOW As Double, ByRef STOT_ALLOW As Double) As Short

        Dim FACTOR As Single
        Dim PERCENT As Single

        ' A negative SP means the pressure stress was not given, so it is taken from hoop stress:
        ' with SH = 20000, STYLE nonzero gives 10000 and STYLE zero gives 7000.
        If SP < 0 Then

            If STYLE <> 0 Then
                SP = 0.5 * SH
            Else
                SP = 0.35 * SH
            End If

            '----------------------------------------------
            '   ***     Temperature Derating Fcator
            '----------------------------------------------

        End If

        ' Derating steps by temperature: 250 or below keeps full strength, 320 falls in the 300 to
        ' 350 band and gives 0.933, and anything above 400 gives 0.867.
        Select Case T
            Case Is <= 250
                PERCENT = 1
            Case Is <= 300
                PERCENT = 0.967
            Case Is <= 350
                PERCENT = 0.933
            Case Is <= 400
                PERCENT = 0.9
            Case Else
                PERCENT = 0.867
        End Select

        '----------------------------------------------

        If STYLE <> 0 Then

            ''' *** Combined Longitudinal Stress
            SL = SP + SX + SB

            ''' *** Longitudinal Stress Allowable 
            SL_ALLOW = 0.75 * SMYS * PERCENT

        Else

            ''' *** Combined Longitudinal Stress
            SL = SP + ST + SX + SB

            ''' *** Longitudinal Stress Allowable 
            SL_ALLOW = 0.90 * SMYS * PERCENT

        End If

        ' ST is reused to hold |SH - SL|. With SL = 10000 and SH = 20000 the square-root term
        ' below is sqrt(1e8 - 2e8 + 4e8) = 17320.5, which beats ST = 10000, so STOT stays 17320.5.
        ST = Math.Abs(SH - SL)

        ''' *** TOTAL Combined Longitudinal Stress
        STOT = Math.Abs((SL ^ 2.0#) - (SL * SH) + (SH ^ 2.0#)) ^ 0.5

        If ST > STOT Then
            STOT = ST
        End If

        ' DUR 0 lowers the combined allowable to 0.9 SMYS; any other duration uses full SMYS.
        Select Case DUR
            Case 0
                FACTOR = 0.9
            Case Else
                FACTOR = 1
        End Select

        ' Example: SMYS 52000 at 320 gives STOT_ALLOW 43664.4 for DUR 0 and 48516 otherwise, while
        ' SL_ALLOW is 43664.4 for STYLE 0 and 36387 for STYLE nonzero.
        STOT_ALLOW = FACTOR * SMYS * PERCENT

    End Function

    ''' <summary>
    ''' Opens the hoop stress helper as a modal-like child and copies its hoop and longitudinal
    ''' pressure results into DAT_HOOP and DAT_PI, converted to the selected stress unit.
    ''' </summary>
    Public Sub Calc_Hoop(ByRef STYLE As Short)

        Dim UNIT_ID     As Long

        ' DESIGN_P goes to the helper as STYLE and comes back as the hoop result; LONG_P is zeroed
        ' so that a stale longitudinal value is never copied.
        DESIGN_P = STYLE
        HOOP_OPEN = 1

        LONG_P = 0

        '   *** Select Base Method (AOP/GOP)

        UNIT_ID = Get_List_Itemdata(LST_METHOD)

        ' The helper opens only for methods 0 to 3; with any other method nothing is shown and the
        ' fields keep their values.
        Select Case UNIT_ID

            Case 0, 1, 2, 3

                CalcHoopStress.CMD_CLOSE.Text = "&Apply..."
                CalcHoopStress.OPT_RES.Visible = True
                CalcHoopStress.OPT_UNRES.Visible = True
                CalcHoopStress.Show()
                Call CalcHoopStress.CALC_LBL_HOOP_Click(Nothing, New System.EventArgs())
                ' Keeps pumping messages until HOOP_OPEN is False, so the helper stays usable
                ' while this method waits for its result.
                Do Until HOOP_OPEN = False
                    System.Windows.Forms.Application.DoEvents()
                Loop

        End Select

        ' Only positive results are copied, so a zero or unchanged preset leaves DAT_HOOP as
        ' typed; the value is divided by the PUS factor of the current unit and formatted with
        ' DEC(33).
        If DESIGN_P > 0 Then
            DAT_HOOP.Text = Format(DESIGN_P / Calc_Fact("PUS", UNIT_LST_SUS.Text, 0), DEC(33).FORMAT_STR)
        End If

        If LONG_P > 0 Then
            DAT_PI.Text = Format(LONG_P / Calc_Fact("PUS", UNIT_LST_SUS.Text, 0), DEC(33).FORMAT_STR)
        End If

    End Sub

    ''' <summary>
    ''' Same wait-and-copy pattern as Calc_Hoop, but for the bending helper and DAT_BEND.
    ''' </summary>
    Public Sub Calc_Bending()

        Dim UNIT_ID     As Long

        ' The -1 preset means that if no result comes back, the positive check below skips the
        ' copy.
        DESIGN_P = -1
        BEND_OPEN = 1

        '   *** Select Base Method (AOP/GOP)

        UNIT_ID = Get_List_Itemdata(LST_METHOD)

        Select Case UNIT_ID

            Case 0, 1, 2, 3

                CalcBendStress.CMD_CLOSE.Text = "&Apply..."
                CalcBendStress.Show()
                Call CalcBendStress.CALC_LBL_BSTRESS_Click(Nothing, New System.EventArgs())
                ' Blocks on BEND_OPEN the same way, while still processing window messages.
                Do Until BEND_OPEN = False
                    System.Windows.Forms.Application.DoEvents()
                Loop

        End Select

        If DESIGN_P > 0 Then
            DAT_BEND.Text = Format(DESIGN_P / Calc_Fact("PUS", UNIT_LST_SUS.Text, 0), DEC(33).FORMAT_STR)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the thermal helper; unlike the other two, no click is sent to the helper
    ''' after Show.
    ''' </summary>
    Public Sub Calc_Thermal()

        Dim UNIT_ID     As Long

        DESIGN_P = -1
        THERMAL_OPEN = 1

        '   *** Select Base Method (AOP/GOP)

        UNIT_ID = Get_List_Itemdata(LST_METHOD)

        Select Case UNIT_ID

            Case 0, 1, 2, 3

                CalcThermal.CMD_CLOSE.Text = "&Apply..."
                CalcThermal.Show()
                ' Waits on THERMAL_OPEN, keeping the UI responsive.
                Do Until THERMAL_OPEN = False
                    System.Windows.Forms.Application.DoEvents()
                Loop

        End Select

        ' Copied into DAT_THERM only when the helper set a positive value in place of the -1
        ' preset.
        If DESIGN_P > 0 Then
            DAT_THERM.Text = Format(DESIGN_P / Calc_Fact("PUS", UNIT_LST_SUS.Text, 0), DEC(33).FORMAT_STR)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Loads a saved calculation file in a fixed order: a header item and line, twelve numbers in
    ''' the order the DAT_ fields are assigned, four unit names, duration, method, calculated-item
    ''' flag, four report metadata lines, then notes.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String)

        Dim DATA_ID     As Short
        Dim BASE_METHOD As Short
        Dim UNUSED_OLD  As String = ""
        Dim INPUT_VALUE As Single
        Dim DUR         As Short
        Dim MUS         As String = ""

        ' Any read error stops the load, closes the file and is reported.
        On Error GoTo LOAD_ERR

        CALC_OK = 0

        DATA_ID = FreeFile()
        FileOpen(DATA_ID, DATAFILE, OpenMode.Input)

        ' The header item and the rest of its line are read only to move past them; neither is
        ' used.
        Input(DATA_ID, UNUSED_OLD)
        UNUSED_OLD = LineInput(DATA_ID)

        '   *** New Variables

        Input(DATA_ID, INPUT_VALUE)
        ' Each value is read as Single and shown with up to ten decimals, so trailing zeros are
        ' dropped.
        DAT_THERM.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_PI.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_BEND.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_AXIAL.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_SMYS.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_IFIN.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_OUTPLANE.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_INPLANE.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_TORSION.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_HOOP.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_TOP.Text = Format(INPUT_VALUE, "0.##########")

        Input(DATA_ID, INPUT_VALUE)
        DAT_IFOUT.Text = Format(INPUT_VALUE, "0.##########")

        '   *** Load Current Unit Types

        Input(DATA_ID, UNUSED_OLD) : Call Set_List(UNIT_LST_SMYSUS, UNUSED_OLD)

        ' The length unit is held until the file is closed and applied at the end.
        Input(DATA_ID, MUS)

        ' The stress unit is applied right away, which updates all eight stress unit labels
        ' through its change handler.
        Input(DATA_ID, UNUSED_OLD) : Call Set_List(UNIT_LST_SUS, UNUSED_OLD)
        Input(DATA_ID, UNUSED_OLD) : Call Set_List(UNIT_LST_TUS, UNUSED_OLD)

        ' DUR is held and applied to LST_DUR only after the file is closed.
        Input(DATA_ID, DUR)
        Input(DATA_ID, BASE_METHOD) : Call Set_List_Itemdata(LST_METHOD, BASE_METHOD)

        ' Any stored value of 1 or more is normalised to 1, and anything else to 0, so the printed
        ' note and label toggle only ever see 0 or 1.
        Input(DATA_ID, CALC_ITEM)

        Select Case CALC_ITEM

            Case Is >= 1

                Call Set_Font_Underline(CALC_LBL_PI, 1)
                Call Set_Calc_Tip_(CALC_LBL_PI, 1, TT)
                Call Set_Calc(DAT_PI, 1, 0, TT)
                CALC_ITEM = 1

            Case Else

                Call Set_Font_Underline(CALC_LBL_PI, 0)
                Call Set_Calc_Tip_(CALC_LBL_PI, 0, TT)
                Call Set_Calc(DAT_PI, 0, 0, TT)
                CALC_ITEM = 0

        End Select

        ' The four metadata lines are read whole, so they may contain commas.
        LOCAL_TITLE = LineInput(DATA_ID)
        LOCAL_PROJECT = LineInput(DATA_ID)
        LOCAL_PREPARED = LineInput(DATA_ID)
        LOCAL_REVIEWED = LineInput(DATA_ID)

        ' Notes_IO reads the notes from the still-open file, so it must come after the metadata
        ' lines.
        LOCAL_NOTES = CalcNotes.Notes_IO(DATA_ID)

        FileClose(DATA_ID)
        On Error GoTo 0

        ' These list updates run after normal error handling is restored, so a failure here is no
        ' longer silently skipped.
        Call Set_List_Itemdata(LST_DUR, DUR)

        Call Set_List(UNIT_LST_MUS, MUS)

        ' The form is cleared last, leaving the loaded inputs in place for a fresh calculation.
        Call Clear_Form()
        Exit Sub
LOAD_ERR:
        FileClose(DATA_ID)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

#Region "Event Procs"

    ''' <summary>
    ''' Switches internal pressure stress between entered and calculated, keeping the underline,
    ''' tooltip, field state and CALC_ITEM in step.
    ''' </summary>
    Private Sub CALC_LBL_PI_Click(sender As Object, e As EventArgs) Handles CALC_LBL_PI.Click

        If CALC_ITEM <> 0 Then
            Call Set_Font_Underline(CALC_LBL_PI, 0)
            Call Set_Calc_Tip_(CALC_LBL_PI, 0, TT)
            Call Set_Calc(DAT_PI, 0, 0, TT)
            CALC_ITEM = 0
        Else
            Call Set_Font_Underline(CALC_LBL_PI, 1)
            Call Set_Calc_Tip_(CALC_LBL_PI, 1, TT)
            Call Set_Calc(DAT_PI, 1, 0, TT)
            CALC_ITEM = 1
        End If

        ' Focus is moved off DAT_PI when that field is focused, because its state has just
        ' changed.
        If DAT_PI.Focused = True Then
            DAT_BEND.Focus()
        End If

        Call Clear_Form()

    End Sub

    ''' <summary>
    ''' One stress unit choice drives every stress unit label, so the printed units always match.
    ''' </summary>
    Private Sub UNIT_LST_SUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_SUS.SelectedIndexChanged

        UNITS_S_P.Text = UNIT_LST_SUS.Text
        UNITS_S_T.Text = UNIT_LST_SUS.Text
        UNITS_S_B.Text = UNIT_LST_SUS.Text
        UNITS_S_A.Text = UNIT_LST_SUS.Text
        UNITS_S_LT.Text = UNIT_LST_SUS.Text
        UNITS_S_CT.Text = UNIT_LST_SUS.Text
        UNITS_S_LA.Text = UNIT_LST_SUS.Text
        UNITS_S_CA.Text = UNIT_LST_SUS.Text
        Call Clear_Form()

    End Sub

    ''' <summary>
    ''' The length unit list updates its two unit labels and clears the form.
    ''' </summary>
    Private Sub UNIT_LST_MUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_MUS.SelectedIndexChanged

        UNITS_M1.Text = UNIT_LST_MUS.Text
        UNITS_M2.Text = UNIT_LST_MUS.Text
        Call Clear_Form()

    End Sub

#End Region

#Region "DAT_NUM - Enter / KeyPress"

    ''' <summary>
    ''' Each Enter handler passes its field to Form_Got_Focus.
    ''' </summary>
    Private Sub DAT_AXIAL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_AXIAL.Enter
        Call Form_Got_Focus(DAT_AXIAL)
    End Sub

    ''' <summary>
    ''' Pressing Enter in any input calls CK_Calc, which recalculates only after an earlier
    ''' calculation has succeeded.
    ''' </summary>
    Private Sub DAT_AXIAL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_AXIAL.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_BEND_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_BEND.Enter
        Call Form_Got_Focus(DAT_BEND)
    End Sub

    Private Sub DAT_BEND_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_BEND.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_HOOP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_HOOP.Enter
        Call Form_Got_Focus(DAT_HOOP)
    End Sub

    Private Sub DAT_HOOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HOOP.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_IFIN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_IFIN.Enter
        Call Form_Got_Focus(DAT_IFIN)
    End Sub

    Private Sub DAT_IFIN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_IFIN.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_IFOUT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_IFOUT.Enter
        Call Form_Got_Focus(DAT_IFOUT)
    End Sub

    Private Sub DAT_IFOUT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_IFOUT.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_INPLANE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_INPLANE.Enter
        Call Form_Got_Focus(DAT_INPLANE)
    End Sub

    Private Sub DAT_INPLANE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_INPLANE.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    ''' <summary>
    ''' The duration list has a key handler but no Enter handler, unlike the text fields.
    ''' </summary>
    Private Sub LST_DUR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_DUR.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_OUTPLANE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_OUTPLANE.Enter
        Call Form_Got_Focus(DAT_OUTPLANE)
    End Sub

    Private Sub DAT_OUTPLANE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_OUTPLANE.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_PI_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_PI.Enter
        Call Form_Got_Focus(DAT_PI)
    End Sub

    Private Sub DAT_PI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PI.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_SMYS_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_SMYS.Enter
        Call Form_Got_Focus(DAT_SMYS)
    End Sub

    Private Sub DAT_SMYS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SMYS.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_THERM_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_THERM.Enter
        Call Form_Got_Focus(DAT_THERM)
    End Sub

    Private Sub DAT_THERM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THERM.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_TOP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_TOP.Enter
        Call Form_Got_Focus(DAT_TOP)
    End Sub

    ''' <summary>
    ''' The operating temperature field feeds the derating factor, so Enter here also goes through
    ''' CK_Calc.
    ''' </summary>
    Private Sub DAT_TOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TOP.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            CK_Calc()
        End If

    End Sub

#End Region

End Class
