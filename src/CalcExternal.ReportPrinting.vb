Option Strict Off
Option Explicit On
Imports System.Math

Partial Friend Class CalcExternal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the whole report onto one page from the shared print state. PRINT_LOC is passed to
    ''' every helper, and blank lines are made by advancing PRINT_Y by PRINT_LSPACE. An error
    ''' prompts the user to retry the failing statement or cancel to the cleanup block.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim I As Short

        Dim PLABEL As String
        Dim PCONTENT As String
        Dim PUNITS As String

        Dim ERR_MSG As Short
        Dim PRINT_METHOD As String
        Dim PRINT_LOC As Short
        Dim PRINT_TITLE As String

        PRINT_METHOD = ""
        PRINT_TITLE = ""

        ' Reset on every page so a cancel from an earlier run does not carry over; the error
        ' handler sets it to -1.
        APP_CANCEL = 0
        ERR_MSG = 0

        ' The same location value goes to every print helper and is passed negated to
        ' Do_Print_Prgm at the end.
        PRINT_LOC = 1

        SKIP_DATE = 0

        ' Kept in the shared PRINT_EVENT so the end of the routine can set HasMorePages on it.
        ' This runs before On Error, so an error here is not caught by PRINT_ERR1.
        PRINT_EVENT = e
        ' From here on, any runtime error jumps to PRINT_ERR1, which offers a retry or a cancel.
        On Error GoTo PRINT_ERR1

        Calc_Line_Height(PRINT_EVENT)

        Call Do_Print_Title("External Loading Calculation", LOCAL_TITLE, PRINT_LOC)

        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_LOC)

        Call Do_Print_Filename(FILENAME, PRINT_LOC)

        Call Do_Print_Calc_Title(0, PRINT_LOC, "")

        'ADDED BLANK LINE ---------------------------------
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '-------------------------------------------------------

        Call Do_One_Line("Calculation Method", LST_METHOD.Text, PRINT_LOC, 0)

        'ADDED BLANK LINE ---------------------------------
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '-------------------------------------------------------

        Call Do_Print_Notes("Pipe Data...", 0.0, PRINT_LOC, 0)
        ' Takes the diameter label from whichever OD label is enabled. The result goes to
        ' Do_Print_Pipe in two argument positions.
        If CALC_LBL_OD.Enabled = True Then PRINT_TITLE = "  " & Get_Print_Lbl(CALC_LBL_OD.Text) Else PRINT_TITLE = "  " & Get_Print_Lbl(LBL_OD.Text)
        Call Do_Print_Pipe(DAT_LST_OD.Text, "  Pipe Size/Type Code", PRINT_TITLE, UNIT_LST_DUS.Text, 0, 0, PRINT_TITLE, PRINT_LOC)
        Call Do_One_Line("  Pipe Wall Thickness", DAT_THICK.Text & " " & UNIT_LST_DUS.Text, PRINT_LOC, 0)
        ' Method 0 prints neither the spec and grade lines nor the compressive stress and modulus
        ' lines. Methods 1 and 5 print spec and grade, and every other method prints compressive
        ' stress and modulus.
        Select Case CALC_METHOD
            Case 0
            Case 1, 5
                Call Do_One_Line("  Pipe Specification", LST_SPEC.Text, PRINT_LOC, 0)
            Case Else
                Call Do_One_Line("  Allowable Compressive Stress", DAT_CYS.Text & " " & UNITS_CYS.Text, PRINT_LOC, 0)
        End Select
        Select Case CALC_METHOD
            Case 0
            Case 1, 5
                Call Do_One_Line("  Pipe Grade", LST_GRADE.Text, PRINT_LOC, 0)
            Case Else
                Call Do_One_Line("  Apparent Pipe Modulus Of Elasticity", DAT_MOE.Text & " " & UNITS_MOE.Text, PRINT_LOC, 0)
        End Select

        ' DAT_P is labelled maximum pressure for methods 1 and 5 and minimum pressure for all
        ' others.
        Select Case CALC_METHOD
            Case 1, 5
                Call Do_One_Line("  Maximum Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, PRINT_LOC, 0)
            Case Else
                Call Do_One_Line("  Minimum Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, PRINT_LOC, 0)
        End Select

        ' DAT_SMYS prints as SMYS for methods 1 and 5 and as yield strength otherwise, always with
        ' the UNIT_LST_SMYS unit.
        Select Case CALC_METHOD
            Case 1, 5
                Call Do_One_Line("  Specified Minimum Yield Strength", DAT_SMYS.Text & " " & UNIT_LST_SMYS.Text, PRINT_LOC, 0)
            Case Else
                Call Do_One_Line("  Pipe Yield Strength", DAT_SMYS.Text & " " & UNIT_LST_SMYS.Text, PRINT_LOC, 0)
        End Select

        'ADDED BLANK LINE ---------------------------------
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '-------------------------------------------------------

        Call Do_Print_Notes("Trench/Bore Data...", 0.0, PRINT_LOC, 0)
        ' Only methods 1 and 5 report the excavation type, taken from OPT_BORE. This is one of
        ' several places that assign PRINT_METHOD.
        Select Case CALC_METHOD
            Case 1, 5
                If OPT_BORE.Checked = True Then PRINT_METHOD = "Bored" Else PRINT_METHOD = "Trenched"
                Call Do_One_Line("  Excavation Type", PRINT_METHOD, PRINT_LOC, 0)
        End Select
        Select Case CALC_METHOD
            Case 1, 5
                Call Do_One_Line("  Trench/Bore Width", DAT_WIDTH.Text & " " & UNIT_LST_WIDTH.Text, PRINT_LOC, 0)
            Case Else
                Call Do_One_Line("  Trench Width", DAT_WIDTH.Text & " " & UNIT_LST_WIDTH.Text, PRINT_LOC, 0)
        End Select
        Call Do_One_Line("  Depth Below Grade", DAT_DEPTH.Text & " " & UNIT_LST_DEPTH.Text, PRINT_LOC, 0)
        ' Methods 1 and 5 leave out the water table depth; every other method prints it.
        Select Case CALC_METHOD
            Case 1, 5
            Case Else
                Call Do_One_Line("  Water Table Depth", DAT_WATER.Text & " " & UNIT_LST_WATER.Text, PRINT_LOC, 0)
        End Select

        Select Case CALC_METHOD
            Case 0
                Call Do_One_Line("  Support Factor", LST_FACT.Text, PRINT_LOC, 0)
            Case 1, 5
                Call Do_One_Line("  Class Location", LST_FACT.Text, PRINT_LOC, 0)
        End Select

        Select Case CALC_METHOD
            Case 1, 5
                Call Do_One_Line("  Backfill Type", LST_FILL.Text, PRINT_LOC, 0)
            Case Else
                Call Do_One_Line("  Backfill Density", DAT_FILL1.Text & " " & UNIT_LST_FILL1.Text, PRINT_LOC, 0)
        End Select

        Select Case CALC_METHOD
            Case 0
                ' The label comes from LBL_FILL2 at print time, so it follows whatever the form
                ' currently shows.
                Call Do_One_Line("  " & Get_Print_Lbl(LBL_FILL2.Text), DAT_FILL2.Text & " " & UNIT_LST_FILL2.Text, PRINT_LOC, 0)
            Case 1, 5
            Case Else
                Call Do_One_Line("  Backfill Soil Modulus", DAT_FILL2.Text & " " & UNIT_LST_FILL2.Text, PRINT_LOC, 0)
        End Select

        Select Case CALC_METHOD
            Case 1, 5
            Case Else
                ' The native soil modulus is printed with UNIT_LST_FILL2, the same unit text as
                ' the backfill modulus.
                Call Do_One_Line("  Native Soil Modulus", DAT_NSM.Text & " " & UNIT_LST_FILL2.Text, PRINT_LOC, 0)
        End Select
        'ADDED BLANK LINE ---------------------------------
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        '-------------------------------------------------------
        Call Do_Print_Notes("Crossing Data...", 0.0, PRINT_LOC, 0)
        ' Only methods 1, 2 and 5 print a crossing type. Method 2 chooses its wording from
        ' OPT_ROAD and overwrites PRINT_METHOD.
        Select Case CALC_METHOD
            Case 1
                Call Do_One_Line("  Crossing Type", "Railway", PRINT_LOC, 0)
            Case 2
                If OPT_ROAD.Checked = True Then PRINT_METHOD = "No Vehicle Passing" Else PRINT_METHOD = "2 Vehicle Passing"
                Call Do_One_Line("  Crossing Type", PRINT_METHOD, PRINT_LOC, 0)
            Case 5
                Call Do_One_Line("  Crossing Type", "Roadway", PRINT_LOC, 0)
        End Select

        Select Case CALC_METHOD
            Case 1
                Call Do_One_Line("  Distance To Nearest Girth Weld", DAT_DIST.Text & " " & UNITS_DIST.Text, PRINT_LOC, 0)
            Case 2
                Call Do_One_Line("  Vehicle Passing Separation", DAT_DIST.Text & " " & UNITS_DIST.Text, PRINT_LOC, 0)
            Case 6
                Call Do_One_Line("  Offset To Center Of Load Application", DAT_DIST.Text & " " & UNITS_DIST.Text, PRINT_LOC, 0)
        End Select
        ' Every method except 4 and 6 prints the impact factor. Method 6 prints the contact width
        ' in its place.
        Select Case CALC_METHOD
            Case 4
            Case 6
                Call Do_One_Line("  Width Of Contact Area", DAT_PPI_WD.Text & " " & UNITS_PPI_WD.Text, PRINT_LOC, 0)
            Case Else
                Call Do_One_Line("  Impact Factor", LST_IMPACT.Text, PRINT_LOC, 0)
        End Select

        Select Case CALC_METHOD
            Case 3
                Call Do_One_Line("  Contact Area", DAT_AREA.Text & " " & UNIT_LST_AREA.Text, PRINT_LOC, 0)
            Case 4
                Call Do_One_Line("  Rail Tie Length", DAT_AREA.Text & " " & UNIT_LST_AREA.Text, PRINT_LOC, 0)
            Case 6
                Call Do_One_Line("  Length Of Contact Area", DAT_AREA.Text & " " & UNITS_PPI_LEN.Text, PRINT_LOC, 0)
        End Select

        ' Each method labels DAT_LOAD differently. A method outside 0 to 6 prints no load line.
        Select Case CALC_METHOD
            Case 0
                Call Do_One_Line("  Maximum Load Per Wheel Set", DAT_LOAD.Text & " " & UNIT_LST_LOAD.Text, PRINT_LOC, 0)
            Case 1
                Call Do_One_Line("  Maximum Vehicle Loading Pressure", DAT_LOAD.Text & " " & UNIT_LST_LOAD.Text, PRINT_LOC, 0)
            Case 2
                Call Do_One_Line("  Maximum Load Per Wheel Set", DAT_LOAD.Text & " " & UNIT_LST_LOAD.Text, PRINT_LOC, 0)
            Case 3
                Call Do_One_Line("  Maximum Load Per Track Or Wheel Set", DAT_LOAD.Text & " " & UNIT_LST_LOAD.Text, PRINT_LOC, 0)
            Case 4
                Call Do_One_Line("  Maximum Load Per Axle", DAT_LOAD.Text & " " & UNIT_LST_LOAD.Text, PRINT_LOC, 0)
            Case 5
                Call Do_One_Line("  Maximum Load Per Wheel Set", DAT_LOAD.Text & " " & UNIT_LST_LOAD.Text, PRINT_LOC, 0)
            Case 6
                Call Do_One_Line("  Maximum Static Load", DAT_LOAD.Text & " " & UNIT_LST_LOAD.Text, PRINT_LOC, 0)
        End Select

        'ADDED BLANK LINE ---------------------------------
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '-------------------------------------------------------

        Call Do_Print_Notes("Calculated Values...", 0.0, PRINT_LOC, 0)
        ' DAT_COMBINE is a stress for methods 1 and 5 and a pressure otherwise; its unit comes
        ' from the UNITS_COMBINE label.
        Select Case CALC_METHOD
            Case 1, 5
                Call Do_One_Line("  Combined Stress", DAT_COMBINE.Text & " " & UNITS_COMBINE.Text, PRINT_LOC, 0)
            Case Else
                Call Do_One_Line("  Combined Pressure", DAT_COMBINE.Text & " " & UNITS_COMBINE.Text, PRINT_LOC, 0)
        End Select
        Select Case CALC_METHOD
            Case 1, 5
                Call Do_One_Line("  Ratio Of Combined Stress To SMYS (Percent SMYS)", DAT_PSMYS.Text, PRINT_LOC, 0)
            Case Else
                Call Do_One_Line("  Safety Factor", DAT_PSMYS.Text, PRINT_LOC, 0)
        End Select

        'ADDED BLANK LINE ---------------------------------
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '-------------------------------------------------------

        Call Do_Print_Notes("Other Values...", 0.0, PRINT_LOC, 0)
        ' Both the headers and the cells are indented so the label and value columns line up with
        ' the lines above. Each cell passes through MakeStr before it is printed.
        With GRD
            PLABEL = "  " & .Columns(0).HeaderText
            PCONTENT = "     " & .Columns(1).HeaderText
            PUNITS = .Columns(2).HeaderText
            Call Do_Three_Line(PLABEL, "", PCONTENT, "", PUNITS, "", PRINT_LOC)
            ' Runs from 0 to RowCount - 1, so an empty grid prints only the header row.
            For I = 0 To .RowCount - 1
                PLABEL = "  " & MakeStr(.Rows(I).Cells(0).Value)
                PCONTENT = "     " & MakeStr(.Rows(I).Cells(1).Value)
                PUNITS = MakeStr(.Rows(I).Cells(2).Value)
                Call Do_Three_Line(PLABEL, "", PCONTENT, "", PUNITS, "", PRINT_LOC)
            Next I
        End With

        Call Do_Print_Notes_Title(PRINT_LOC)

        'ADDED BLANK LINE ---------------------------------
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '-------------------------------------------------------

        If CALC_DONE <> 0 Then
            ' The "was calculated" notes apply only to methods 1 and 5. For example, with
            ' CALC_METHOD 5 and CALC_ITEM 13, the inner select picks case 5 and prints the
            ' wheel-set load note. A CALC_ITEM of 3, 4, 5 or any unlisted value prints nothing.
            Select Case CALC_METHOD
                Case 1, 5
                    Select Case CALC_ITEM
                        Case 0
                            Call Do_Print_Notes("The Outside Diameter value was calculated.", 0.0, PRINT_LOC, 0)
                        Case 1
                            Call Do_Print_Notes("The Wall Thickness value was calculated.", 0.0, PRINT_LOC, 0)
                        Case 2
                            Call Do_Print_Notes("The Maximum Pressure value was calculated.", 0.0, PRINT_LOC, 0)
                        Case 6
                            Call Do_Print_Notes("The Trench/Bore Width value was calculated.", 0.0, PRINT_LOC, 0)
                        Case 7
                            Call Do_Print_Notes("The Top of Pipe Depth Below Grade value was calculated.", 0.0, PRINT_LOC, 0)
                        Case 13
                            Select Case CALC_METHOD
                                Case 0
                                    Call Do_Print_Notes("The Maximum Load Per Wheel Set value was calculated.", 0.0, PRINT_LOC, 0)
                                Case 1
                                    Call Do_Print_Notes("The Maximum Vehicle Loading Pressure value was calculated.", 0.0, PRINT_LOC, 0)
                                Case 5
                                    Call Do_Print_Notes("The Maximum Load Per Wheel Set value was calculated.", 0.0, PRINT_LOC, 0)
                            End Select
                        Case 100
                            Call Do_Print_Notes("The Combined Stress value was calculated.", 0.0, PRINT_LOC, 0)
                        Case 3, 4, 5
                    End Select
                Case Else
            End Select

            'ADDED BLANK LINE ---------------------------------
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            '-------------------------------------------------------

            Call Do_Print_Notes("Comments:", 0.0, PRINT_LOC, 0)
            ' Validity comments print only for a completed calculation and are indented by 0.1, as
            ' the other note bodies are.
            Call Do_Print_Notes("These calculations are only valid for circular pipe and within the bounds and limits established by the selected calculation method.", 0.1, PRINT_LOC, 0)

            ' The material restriction follows the method grouping: 0, 1 and 5 are steel and 2, 3,
            ' 4 and 6 are polyethylene.
            Select Case CALC_METHOD
                Case 0, 1, 5
                    Call Do_Print_Notes("These calculations are only valid for carbon steel pipe material.", 0.1, PRINT_LOC, 0)
                Case 2, 3, 4, 6
                    Call Do_Print_Notes("These calculations are only valid for polyethylene plastic pipe material.", 0.1, PRINT_LOC, 0)
                Case Else
            End Select
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0.0, PRINT_LOC, 0)
        End If

        'ADDED BLANK LINE ---------------------------------
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '-------------------------------------------------------

        Call Do_Print_Notes("References:", 0.0, PRINT_LOC, 0)
        ' References print whether or not the calculation finished. Method 0 adds a wheel-loading
        ' citation first. Each listed branch overwrites PRINT_METHOD, which still holds text from
        ' the excavation or crossing lines before this point.
        Select Case CALC_METHOD
            Case 0
                Call Do_Print_Notes("Listed Wheel Loadings - American Gas Association, GEOP Series, Book D-1, 1990.", 0.1, PRINT_LOC, 0)
                PRINT_METHOD = "ANSI GPTC Z380.1, Guide for Gas Transmission and Distribution Pipe Systems, 1995-98."
            Case 1, 5
                PRINT_METHOD = "American Petroleum Institute, Steel Pipelines Crossing Railroads and Highways, API Recommended Practice 1102, Sixth Ed, 1993."
            Case 2, 3, 4, 6
                PRINT_METHOD = "Plastics Pipe Institute, Handbook of Polyethylene Pipe, Second Edition, 2008."
            Case Else
        End Select
        Call Do_Print_Notes("Calculation Method - " & PRINT_METHOD, 0.1, PRINT_LOC, 0)

        'ADDED BLANK LINE ---------------------------------
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '-------------------------------------------------------

        Call Do_Print_Notes("Calculation Notes:", 0.0, PRINT_LOC, 0)
        ' The notes use the same 0.1 indent as the other note bodies.
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_LOC, 0)

        Call Do_Print_Prgm(-PRINT_LOC)
' Both the normal path and a cancelled error land here, so the page is always closed out the same
' way.
PRINT_JMP1:
        ' The report is a single page, so after this the print job ends whether the page finished
        ' or was cancelled.
        PRINT_EVENT.HasMorePages = False

        ' SetPrint is closed on both the completed and the cancelled path.
        Call SetPrint.Close()

        ' Turns off the error trap so that a failure in the cleanup calls below does not jump back
        ' into PRINT_ERR1.
        On Error GoTo 0
        Call Set_App_Wait(0)

        ' Receives 0 after a normal print and -3 after the user cancelled in the error prompt.
        Call Do_Print_Msg(ERR_MSG)

        ' Stops here so that normal flow does not fall into the error handler below.
        Exit Sub

PRINT_ERR1:
        ' Cancel marks the run as cancelled (APP_CANCEL -1, ERR_MSG -3) and jumps to the shared
        ' cleanup. Any other answer falls through to Resume.
        If MsgBox("Unknown Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            ERR_MSG = -3
            Resume PRINT_JMP1
        End If
        ' Runs the failing statement again. Lines already printed are not redone, so the report
        ' continues from the point of failure at the current PRINT_Y.
        Resume
    End Sub

End Class
