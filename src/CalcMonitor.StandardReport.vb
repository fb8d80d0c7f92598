Option Explicit On

Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting

Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole standard report in a single PrintPage event, writing one block after
    ''' another down the page. No call asks for a second page; HasMorePages is always set to False
    ''' at the end. The PDF_DBG_ERR handler lets the user retry the failed statement or cancel.
    ''' Cancelling jumps to the common exit at PDF_DBG_ENDFILE, so the page is closed and a status
    ''' message is shown on every path.
    ''' </summary>
    Private Sub Print_Calc_Standard(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        ' Status passed to Do_Print_Msg at the end. It is 0 when the report runs to the end, -2
        ' when APP_CANCEL is -1 after DoEvents, and -3 when the user picks Cancel in the error
        ' box.
        Dim PDF_ERR As Short
        ' Scratch text reused for every label chosen from the configuration and mode, and later
        ' for regulator references and descriptions. Each Select below overwrites it before it is
        ' printed.
        Dim PRINT_STRING As String = ""

        ' Reset first so that the check after DoEvents near the end only reacts to a cancel
        ' recorded during this print run, not to one left over from an earlier run.
        APP_CANCEL = 0
        PDF_ERR = 0

        ' Flags filled in just before Print_Base_Props to choose which base gas properties appear
        ' in the Design Data section.
        Dim BASE_ERR As BASE_PROP_OK
        ' Always 1 here, so the schematic block below always runs. The If only matters if this
        ' value is changed.
        Dim PRINT_SCHEMATIC As Short = 1
        Dim I As Short
        Dim J As Short
        ' Starts at 1 and is handed to every print helper in this routine. At the end it is passed
        ' negated to Do_Print_Prgm.
        Dim PAGE_NO As Short = 1

        'CLEAR THE DATES FROM THE HEADERS AND FOOTERS
        SKIP_DATE = 0

        '-------------------------------------------------
        'CALL THE LOCAL PRINT HANDLER
        '-------------------------------------------------
        PRINT_EVENT = e

        'TURN ON THE ERROR HANDLER
        On Error GoTo PDF_DBG_ERR

        'RESTART PRINT OPERATION
        Calc_Line_Height(PRINT_EVENT)

        ' The title, project block and file name are printed first, in this order, so they head
        ' the report before the schematic and the data sections.
        Do_Print_Title("Regulator & Monitor System Calculation - Standard Report", LOCAL_TITLE, PAGE_NO)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)
        Do_Print_Filename(FILENAME, PAGE_NO)

        '-----------------------------------------------------------
        'PRINT THE SCHEMATIC
        '-----------------------------------------------------------
        If (PRINT_SCHEMATIC <> 0) Then
            ' Printed right after the header and before General Data, so the schematic sits above
            ' all tabulated values.
            Call Me.Print_Schematic(0, PAGE_NO)
        End If

        'PRINT GENERAL DATA
        '========================================================================================
        Do_Print_Section_Title("General Data...", PAGE_NO, 1)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' Each With block passes the control's current Text straight to Do_One_Line. The report
        ' therefore shows exactly what the form shows, including blank fields.
        With DAT_STA_ID
            Do_One_Line("Station Identification", .Text, PAGE_NO, False)
        End With

        With DAT_STA_DESC
            Do_One_Line("Station Description", .Text, PAGE_NO, False)
        End With

        With DAT_DIST_ID
            Do_One_Line("District Identification", .Text, PAGE_NO, False)
        End With

        With DAT_LEGAL
            Do_One_Line("Legal Description", .Text, PAGE_NO, False)
        End With

        With DAT_LOC
            Do_One_Line("Location", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' The review dates and reviewer are printed as typed on the form; no date formatting or
        ' checking is done here.
        With DAT_DATE
            Do_One_Line("Review Date", .Text, PAGE_NO, False)
        End With

        With DAT_BY
            Do_One_Line("Reviewed By", .Text, PAGE_NO, False)
        End With

        With DAT_PREVIOUS
            Do_One_Line("Previous Review Date", .Text, PAGE_NO, False)
        End With

        With DAT_NEXT
            Do_One_Line("Next Review Date", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'Display Configuration
        Do_Print_Notes("Operating Configuration: " & LST_CONFIG.Text, 0, PAGE_NO)

        'Display Mode
        Do_Print_Notes("Operating Mode: " & LST_MODE.Text, 0, PAGE_NO)

        'PRINT SUPPLY LINE DATA
        '========================================================================================
        Do_Print_Section_Title("Supply Piping Data/Results...", PAGE_NO, 1)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'CHECK COMPONENTS
        Do_Print_Comp_List(COMP_SUPPLY, "Components...", "No Components Defined For The Supply Piping.", _
                    False, "", 1, PAGE_NO)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DISPLAY SUPPLY LINE DATA
        Do_One_Line("  Pipe Efficiency", DAT_EFF_S.Text & " " & UNIT_LST_EUS.Text, PAGE_NO, False)

        ' The selected equation name is printed from the list's Text. Its item data is used again
        ' in the References section to look up the equation reference.
        With DAT_LST_EQ_S
            Do_One_Line("  Pipe Flow Equation", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DISPLAY SUPPLY CONDITIONS - FOR MONITOR: HAS THE REQ FLOW RATE FIELD INVISIBLE NOT DISABLED
        '---------------------------------------------------------------------------------------------------------
        Do_Print_Notes("Flow Conditions...", 0, PAGE_NO)
        ' Entered values are printed as the value text joined by a space to the selected unit list
        ' text. For example, "100" and "psig" print as "100 psig".
        Do_One_Line("  Inlet Pressure", DAT_PIN_S.Text & " " & UNIT_LST_PUS1.Text, PAGE_NO, False)

        'SHOW ATMOS. PRESS
        If (LBL3_ENABLED) Then
            ' The atmospheric pressure line, with elevation label, value and units, is printed
            ' only when LBL3_ENABLED is true. The method passed comes from GP.PATM_METHOD, which
            ' the References section also reads.
            Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PAGE_NO)
        End If

        'SHOW INLET FLOWING TEMP.
        Do_One_Line("  Inlet Flowing Temperature", DAT_T_S.Text & " " & UNIT_LST_TUS.Text, PAGE_NO, False)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DISPLAY SUPPLY RESULTS - FOR MONITOR: HAS THE REQ FLOW RATE FIELD INVISIBLE NOT DISABLED
        '---------------------------------------------------------------------------------------------------------
        Do_Print_Notes("Calculated Values...", 0, PAGE_NO)

        ' Calculated values are printed from the control text alone, with no unit list appended,
        ' unlike the entered values above that join value and unit.
        With DAT_POUT_S
            Do_One_Line("  Outlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_TF_S
            Do_One_Line("  Outlet Flowing Temperature", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        With DAT_Q_S
            Do_One_Line("  Flow Rate", .Text, PAGE_NO, False)
        End With

        ' Maximum velocity is the one calculated supply value printed with a unit list appended
        ' (UNIT_LST_VELUS).
        Do_One_Line("  Maximum Velocity", DAT_VEL_S.Text & " " & UNIT_LST_VELUS.Text, PAGE_NO, False)

        'PRINT UPSTREAM REGULATOR RESULTS
        '========================================================================================
        Do_Print_Section_Title("Upstream Regulator Data/Results...", PAGE_NO, 1)

        'PRINT UPSTREAM REGULATOR CONFIGURATION
        '========================================================================================

        'GET CONFIGURATION
        Dim CONFIG As Short = Get_List_Itemdata(LST_CONFIG)
        'GET MODE
        Dim MODECALC As Short = Get_List_Itemdata(LST_MODE)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'Select Case REG CONFIGURATION
        Select Case CONFIG
            ' CONFIG is the item data of LST_CONFIG. Value 0 makes the upstream regulator the
            ' passive monitor, 1 the controlling regulator, and 2 the working monitor. Any other
            ' value leaves PRINT_STRING at its initial empty text.
            Case 0 'DEPRESSION - UPSTREAM REGULATOR FOR UPSTREAM CONTROL
                'Display Calc Configuration
                PRINT_STRING = "Passive Monitor Regulator"
            Case 1 'UPSTREAM CONTROL - UPSTREAM REGULATOR FOR UPSTREAM CONTROL
                'Display Calc Configuration
                PRINT_STRING = "Controlling Regulator"
            Case 2 'PEAK SHAVING - UPSTREAM REGULATOR FOR DOWNSTREAM CONTRL
                'Display Calc Configuration
                PRINT_STRING = "Working Monitor Regulator"
        End Select

        ' Printed before the mode line because the mode wording below depends on the same CONFIG
        ' value.
        Do_One_Line("Regulator Configuration", PRINT_STRING, PAGE_NO, False)

        'Select Case REG MODE
        Select Case CONFIG
            ' MODECALC 0 selects the normal-operation wording, and any other mode value selects
            ' the failed wording. For example, CONFIG 1 with MODECALC 1 prints "Controlling
            ' Regulator" and then "Failed Wide-Open".
            Case 0 'DEPRESSION

                If (MODECALC = 0) Then 'NORMAL OPERATION
                    PRINT_STRING = "In Normal Monitor Operation"
                Else                'EMERGENCY MODE
                    PRINT_STRING = "In Failed Downstream Control"
                End If

            Case 1 'UPSTREAM CONTROL
                If (MODECALC = 0) Then 'NORMAL OPERATION
                    PRINT_STRING = "In Normal Control Operation"
                Else                'EMERGENCY MODE
                    PRINT_STRING = "Failed Wide-Open"
                End If

            Case 2 'PEAK SHAVING
                If (MODECALC = 0) Then 'NORMAL OPERATION
                    PRINT_STRING = "In Normal Upstream Control / Downstream Monitor Operation"
                Else                'EMERGENCY MODE
                    PRINT_STRING = "In Failed Downstream Control"
                End If

        End Select

        ' Together with the line above, this gives the upstream regulator's role and state. The
        ' downstream block later prints the matching role for the same CONFIG and MODECALC.
        Do_One_Line("Regulator Operating Mode", PRINT_STRING, PAGE_NO, False)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE


        'REGULATOR DATA
        Do_Print_Notes("Regulator Data...", 0, PAGE_NO)

        'REGULATOR SIZE/TYPE CODE
        Do_One_Line("  Regulator Size/Type Code", DAT_LST_UPREG.Text, PAGE_NO, False)

        ' Rated factor, required factor and their ratio are printed in this order, each from its
        ' form field text.
        With DAT_CGRATE_UP
            Do_One_Line("  Rated Valve Factor", .Text, PAGE_NO, False)
        End With

        With DAT_CGCALC_UP
            Do_One_Line("  Required Valve Factor", .Text, PAGE_NO, False)
        End With

        With DAT_RATIO_UP
            Do_One_Line("  Ratio Of Required Factor To Rated Factor (Factor Ratio)", .Text, PAGE_NO, False)
        End With

        ' The location text comes from LST_MDL and is printed as a note line under the regulator
        ' data rather than as a label/value pair.
        Do_Print_Notes("  Minimum Differential Measured At " & LST_MDL.Text & " Location", 0, PAGE_NO)
        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'UPSTREAM FLOWING CONDITIONS
        '---------------------------------------------------------------------------------------------------------
        Do_Print_Notes("Flow Conditions...", 0, PAGE_NO)

        ' The set pressure is an entered value, so it is joined with its own unit list
        ' UNIT_LST_PUS2.
        Do_One_Line("  Set Pressure", DAT_PSET_UP.Text & " " & UNIT_LST_PUS2.Text, PAGE_NO, False)

        ' The monitor set pressure line appears only when its field is visible on the form, so the
        ' report follows whatever layout the current configuration shows.
        If (DAT_PMON_UP.Visible = True) Then
            Do_One_Line("  Monitor Set Pressure", DAT_PMON_UP.Text & " " & UNIT_LST_PUS4.Text, PAGE_NO, False)
        End If

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'UPSTREAM RESULTS
        '---------------------------------------------------------------------------------------------------------
        Do_Print_Notes("Calculated Values...", 0, PAGE_NO)

        ' The upstream regulator's inlet and outlet pressure and temperature are printed from
        ' calculated fields, as text only.
        With DAT_PIN_UP
            Do_One_Line("  Inlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_POUT_UP
            Do_One_Line("  Outlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_T_UP
            Do_One_Line("  Outlet Temperature", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        With DAT_Q_UP
            Do_One_Line("  Flow Rate", .Text, PAGE_NO, False)
        End With

        'DISPLAY UPSTREAM OUTLET VELOCITY
        With DAT_VEL_UP
            ' Velocity at the regulator outlet, printed as the field text; the piping sections
            ' report a maximum velocity instead.
            Do_One_Line("  Regulator Outlet Velocity", .Text, PAGE_NO, False)
        End With

        'DISPLAY UPSTREAM FLOW MODE
        With DAT_MODE_UP
            ' The flow mode text is printed as the form shows it; this routine does not interpret
            ' it.
            Do_One_Line("  Flow Mode", .Text, PAGE_NO, False)
        End With

        'PRINT INTERMEDIATE PIPING RESULTS
        '========================================================================================
        Do_Print_Section_Title("Intermediate Piping Data/Results...", PAGE_NO, 1)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'CHECK COMPONENT LIST
        Do_Print_Comp_List(COMP_INT, "Components...", "No Components Are Defined For The Intermediate Piping.", _
                        False, "", 1, PAGE_NO)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DISPLAY INTERMEDIATE PIPE ID/EFF
        Do_One_Line("  Pipe Efficiency", DAT_EFF_I.Text & " " & UNITS_E_INT.Text, PAGE_NO, False)

        ' The intermediate equation list's item data is read again in References for
        ' Get_Pipe_Eq_Ref.
        With DAT_LST_EQ_I
            Do_One_Line("  Pipe Flow Equation", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'INTERMEDIATE PIPE RESULTS - REPLACED for MON.: HAS THE REQ FLOW RATE and REQ FLOW TEXT BOX
        '---------------------------------------------------------------------------------------------------------
        Do_Print_Notes("Calculated Values...", 0, PAGE_NO)
        ' The intermediate piping section prints only calculated values; unlike the supply
        ' section, there is no flow conditions block.
        With DAT_PIN_I
            Do_One_Line("  Inlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_POUT_I
            Do_One_Line("  Outlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_TF_I
            Do_One_Line("  Flowing Temperature", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        With DAT_Q_I
            Do_One_Line("  Flow Rate", .Text, PAGE_NO, False)
        End With

        With DAT_VEL_I
            Do_One_Line("  Maximum Velocity", .Text, PAGE_NO, False)
        End With


        'PRINT DOWNSTREAM REGULATOR RESULTS
        '========================================================================================
        Do_Print_Section_Title("Downstream Regulator Data/Results...", PAGE_NO, 1)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'PRINT DOWNSTREAM REGULATOR CONFIGURATION
        '========================================================================================
        Select Case CONFIG
            ' The downstream role mirrors the upstream one. For CONFIG 0 and 2 it is the
            ' controlling regulator, and for CONFIG 1 it is the passive monitor. So CONFIG 1 pairs
            ' an upstream controller with a downstream monitor.
            Case _
                0, _
                2 'DEPRESSION AND PEAK SHAVING

                PRINT_STRING = "Controlling Regulator"

            Case 1 'UPSTREAM CONTROL

                PRINT_STRING = "Passive Monitor Regulator"

        End Select
        Do_One_Line("Regulator Configuration", PRINT_STRING, PAGE_NO, False)

        Select Case CONFIG
            ' As upstream, MODECALC 0 gives normal wording and any other value gives failed
            ' wording. For example, CONFIG 0 with MODECALC 1 prints "Failed Wide-Open" for the
            ' downstream regulator, while the upstream line reads "In Failed Downstream Control".
            Case 0, 2 'CONTROLLING REGULATOR

                If (MODECALC = 0) Then 'NORMAL OPERATION
                    PRINT_STRING = "In Normal Control Operation"
                Else                'EMERGENCY MODE
                    PRINT_STRING = "Failed Wide-Open"
                End If

            Case 1 'PASSIVE MONITOR REGULATOR

                If (MODECALC = 0) Then 'NORMAL OPERATION
                    PRINT_STRING = "In Normal Monitor Operation"
                Else                'EMERGENCY MODE
                    PRINT_STRING = "In Failed Downstream Control"
                End If
        End Select

        ' Printed directly under the downstream configuration line, matching the order used in the
        ' upstream block.
        Do_One_Line("Regulator Operating Mode", PRINT_STRING, PAGE_NO, False)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DOWNSTREAM REGULATOR DATA
        Do_Print_Notes("Regulator Data...", 0, PAGE_NO)

        'REGULATOR SIZE/TYPE CODE
        Do_One_Line("  Regulator Size/Type Code", DAT_LST_DNREG.Text, PAGE_NO, False)

        ' Same three valve factor lines as upstream, read from the _DN fields. Unlike upstream, no
        ' minimum differential note follows.
        With DAT_CGRATE_DN
            Do_One_Line("  Rated Valve Factor", .Text, PAGE_NO, False)
        End With

        With DAT_CGCALC_DN
            Do_One_Line("  Required Valve Factor", .Text, PAGE_NO, False)
        End With

        With DAT_RATIO_DN
            Do_One_Line("  Ratio Of Required Factor To Rated Factor (Factor Ratio)", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DOWNSTREAM FLOWING CONDITITONS
        '---------------------------------------------------------------------------------------------------------
        Do_Print_Notes("Flow Conditions...", 0, PAGE_NO)

        ' Only the set pressure is listed under flow conditions here; there is no downstream
        ' monitor set pressure field in this report.
        Do_One_Line("  Set Pressure", DAT_PSET_DN.Text & " " & UNIT_LST_PUS3.Text, PAGE_NO, False)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DOWNSTREAM RESULTS
        '---------------------------------------------------------------------------------------------------------
        Do_Print_Notes("Calculated Values...", 0, PAGE_NO)

        ' The downstream regulator's calculated pressures and temperature are printed as field
        ' text without appended units.
        With DAT_PIN_DN
            Do_One_Line("  Inlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_POUT_DN
            Do_One_Line("  Outlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_T_DN
            Do_One_Line("  Outlet Temperature", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DOWNSTREAM FLOW RATE
        With DAT_Q_DN
            Do_One_Line("  Flow Rate", .Text, PAGE_NO, False)
        End With

        'DOWNSTREAM OUTLET VELOCITY
        With DAT_VEL_DN
            Do_One_Line("  Regulator Outlet Velocity", .Text, PAGE_NO, False)
        End With

        'DOWNSTREAM FLOW MODE
        With DAT_MODE_DN
            Do_One_Line("  Flow Mode", .Text, PAGE_NO, False)
        End With

        'PRINT DOWNSTREAM PIPING RESULTS
        '========================================================================================
        Do_Print_Section_Title("Downstream Piping Data/Results...", PAGE_NO, 1)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'CHECK COMPONENT LIST
        Do_Print_Comp_List(COMP_DOWN, "Components...", "No Components Are Defined For The Downstream Piping.", _
                        False, "", 1, PAGE_NO)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DOWNSTREAM PIPE ID/EFF
        Do_One_Line("  Pipe Efficiency", DAT_EFF_D.Text & " " & UNITS_E_DNP.Text, PAGE_NO, False)

        ' The same downstream equation is named in the notes as applying to both the downstream
        ' and outlet pipe sections.
        With DAT_LST_EQ_D
            Do_One_Line("  Pipe Flow Equation", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DOWNSTREAM RESULTS
        Do_Print_Notes("Calculated Values...", 0, PAGE_NO)

        ' The downstream piping values come from the _D fields, which are separate from the
        ' downstream regulator's _DN fields above.
        With DAT_PIN_D
            'DOWNSTREAM INLET PRESSURE
            Do_One_Line("  Inlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_POUT_D
            'DOWNSTREAM OUTLET PRESSURE
            Do_One_Line("  Outlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_TF_D
            'DOWNSTREAM OUTLET TEMPERATURE
            Do_One_Line("  Flowing Temperature", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DOWNSTREAM FLOW RATE
        With DAT_Q_D

            ' Flow and velocity are separated from pressures and temperature by an extra line
            ' space, as in every other section.
            Do_One_Line("  Flow Rate", .Text, PAGE_NO, False)
        End With


        With DAT_VEL_D
            'DOWNSTREAM MAX. VELOCITY
            Do_One_Line("  Maximum Velocity", .Text, PAGE_NO, False)
        End With


        'PRINT OUTLET LINE RESULTS
        '========================================================================================
        Do_Print_Section_Title("Outlet Piping Data/Results...", PAGE_NO, 1)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'CHECK COMPONENT LIST
        Do_Print_Comp_List(COMP_OUT, "Components...", "No Components Are Defined For The Outlet Piping.", _
                        False, "", 1, PAGE_NO)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'OUTLET LINE - REQUIRED FLOW CONDITIONS
        Do_Print_Notes("Flow Conditions...", 0, PAGE_NO)

        ' The required flow rate is the only entered value in the outlet section, joined with
        ' UNIT_LST_QUS. The notes later state whether flow results reflect this rate or the
        ' maximum.
        Do_One_Line("  Required Flow Rate", DAT_QREQ.Text & " " & UNIT_LST_QUS.Text, PAGE_NO, False)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'OUTLET LINE RESULTS
        Do_Print_Notes("Calculated Values...", 0, PAGE_NO)
        ' The outlet piping results follow the same inlet, outlet, temperature, flow and velocity
        ' order as the other pipe sections.
        With DAT_PIN_O
            'OUTLET INLET PRESSURE
            Do_One_Line("  Inlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_POUT_O
            'OUTLET LINE OUTLET PRESSURE
            Do_One_Line("  Outlet Pressure", .Text, PAGE_NO, False)
        End With

        With DAT_TF_O
            'TEMPERATURE
            Do_One_Line("  Flowing Temperature", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'OUTLET FLOW RATE
        With DAT_Q_O
            ' Outlet flow rate as calculated, shown as field text.
            Do_One_Line("  Flow Rate", .Text, PAGE_NO, False)
        End With


        'OUTLET MAX. VELOCITY
        With DAT_VEL_O
            Do_One_Line("  Maximum Velocity", .Text, PAGE_NO, False)
        End With

        'Display Results for the Regulatory Flags
        '------------------------------------------------------------------------------------------------------------
        Do_Print_Section_Title("Compliance Data/Results...", PAGE_NO, 1)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DISPLAY REGULATORY CODE
        Do_Print_Notes("Regulatory Code: " & LST_CODE.Text, 0, PAGE_NO)

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' Capacity compares the maximum station capacity with the required capacity. Both are
        ' printed from their fields; no comparison is made here.
        Do_Print_Notes("Capacity Comparison...", 0, PAGE_NO)

        ' Maximum capacity is printed first, then required capacity, so the two can be read side
        ' by side.
        With DAT_MAXCAP
            Do_One_Line("  Maximum Regulator/Station Capacity", .Text, PAGE_NO, False)
        End With

        With DAT_REQCAP
            Do_One_Line("  Required Capacity", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Pressure Comparison...", 0, PAGE_NO)
        'MAOP CHECKS
        'UPSTREAM LINE CHECKS
        Do_One_Line("  Supply (Upstream) Piping:", "", PAGE_NO, False)

        ' Each piping group prints four lines: the entered MAOP with its unit list, then the
        ' allowable value, the calculated maximum and the percent of MAOP as field text.
        Do_One_Line("    MAOP", DAT_MAOPUP.Text & " " & UNITS_MAOP1.Text, PAGE_NO, False)

        With DAT_ALLOWUP
            Do_One_Line("    Maximum Allowable Value", .Text, PAGE_NO, False)
        End With

        With DAT_CALCUP
            Do_One_Line("    Maximum Calculated Value", .Text, PAGE_NO, False)
        End With

        With DAT_PMAOPUP
            Do_One_Line("    Percent (%) Of MAOP", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'INTERMEDIATE DATA
        Do_One_Line("  Intermediate Piping:", "", PAGE_NO, False)

        ' Intermediate piping MAOP uses UNITS_MAOP2; each group has its own unit list, so the
        ' groups may show different units.
        Do_One_Line("    MAOP", DAT_MAOPINT.Text & " " & UNITS_MAOP2.Text, PAGE_NO, False)

        With DAT_ALLOWINT
            Do_One_Line("    Maximum Allowable Value", .Text, PAGE_NO, False)
        End With

        With DAT_CALCINT
            Do_One_Line("    Maximum Calculated Value", .Text, PAGE_NO, False)
        End With

        With DAT_PMAOPINT
            Do_One_Line("    Percent (%) Of MAOP", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DOWNSTREAM LINE CHECKS
        Do_One_Line("  Downstream Piping:", "", PAGE_NO, False)

        ' Downstream piping MAOP group, with UNITS_MAOP3.
        Do_One_Line("    MAOP", DAT_MAOPDN.Text & " " & UNITS_MAOP3.Text, PAGE_NO, False)

        With DAT_ALLOWDN
            Do_One_Line("    Maximum Allowable Value", .Text, PAGE_NO, False)
        End With

        With DAT_CALCDN
            Do_One_Line("    Maximum Calculated Value", .Text, PAGE_NO, False)
        End With

        With DAT_PMAOPDN
            Do_One_Line("    Percent (%) Of MAOP", .Text, PAGE_NO, False)
        End With

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE


        'OUTLET LINE CHECKS
        Do_One_Line("  Outlet Piping:", "", PAGE_NO, False)

        ' Outlet piping MAOP group, with UNITS_MAOP4. No extra line space follows because the
        ' Design Data section title comes next.
        Do_One_Line("    MAOP", DAT_MAOPOUT.Text & " " & UNITS_MAOP4.Text, PAGE_NO, False)

        With DAT_ALLOWOUT
            Do_One_Line("    Maximum Allowable Value", .Text, PAGE_NO, False)
        End With

        With DAT_CALCOUT
            Do_One_Line("    Maximum Calculated Value", .Text, PAGE_NO, False)
        End With

        With DAT_PMAOPOUT
            Do_One_Line("    Percent (%) Of MAOP", .Text, PAGE_NO, False)
        End With

        'PRINT DESIGN DATA
        '========================================================================================
        Do_Print_Section_Title("Design Data...", PAGE_NO, 1)

        'PRINT PHYSICAL DESIGN DATA
        Call Print_Design_Data(PAGE_NO)

        'SET THE BASE PROPERTIES TO PRINT
        BASE_ERR.PB = 1
        ' A flag of 1 asks Print_Base_Props to include that property and 0 leaves it out. Here HV,
        ' ZF and Z_METHOD are 0, while base pressure, temperature, viscosity, specific gravity,
        ' Cp/Cv, PRP and the atmospheric pressure and its method are 1.
        BASE_ERR.TB = 1
        BASE_ERR.V = 1
        BASE_ERR.SG = 1
        BASE_ERR.CPCV = 1
        BASE_ERR.HV = 0
        BASE_ERR.PRP = 1
        BASE_ERR.PATM = 1
        BASE_ERR.PATM_METHOD = 1
        BASE_ERR.ZF = 0
        BASE_ERR.Z_METHOD = 0

        'PRINT BASE GAS PROPERTIES
        Call Print_Base_Props(GP, BASE_ERR, PATM, ZF, PAGE_NO, 1)

        'DO PRINT NOTES
        '========================================================================================
        'PRINT THE NOTES TITLE
        Do_Print_Notes_Title(PAGE_NO)

        'DISPLAY NO RESULTS AVAILABLE MSG
        If (CALC_DONE = 0) Then
            ' When no calculation has been done, only this note is printed. The check further down
            ' skips the comments block for the same case, but references and notes still print.
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("*** Calculation Not Completed ***", 0, PAGE_NO)
        Else
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            'DISPLAY RESULTS ARE BASED ON CURRENT OPERATING MODE
            If (MODECALC = 0) Then
                ' MODECALC 0 is described as normal conditions. Every other value, including 2, is
                ' described as failed conditions.
                PRINT_STRING = "Normal Operating Conditions"
            Else
                PRINT_STRING = "Failed Operating Conditions"
            End If
            Do_One_Line("Results Calculated For", PRINT_STRING, PAGE_NO, False)

            'DISPLAY FLOW RATE IN QUOTES FOR NON-WIDE OPEN LINES
            Select Case Get_List_Itemdata(LST_MODE)
                ' Reads the same LST_MODE item data as MODECALC. Only value 2 states maximum flow;
                ' 0, 1 and all others state that the required flow rate was used.
                Case 2
                    PRINT_STRING = "Flow Results Reflect The Maximum Flow Rate"
                Case Else
                    PRINT_STRING = "Flow Results Reflect The Required Flow Rate"
            End Select

            Do_Print_Notes(PRINT_STRING, 0, PAGE_NO)

        End If

        'DON'T PRINT NOTES IF CALC NOT DONE
        If (CALC_DONE <> 0) Then

            '******************
            'ADD A EXTRA SPACE
            '******************
            PRINT_Y = PRINT_Y + PRINT_LSPACE

            'COMMENTS
            'DISPLAY SPECIAL DATA INFO FOR CONFIGURATION/MODE
            Do_Print_Notes("Comments:", 0, PAGE_NO)

            ' The wide-open assumption depends on the mode. In normal mode the passive monitors
            ' are taken as wide-open; in any other mode the failed regulators are.
            If (MODECALC = 0) Then
                'NORMAL OPERATION
                Do_Print_Notes("These calculations assumed that passive monitor regulators are in a wide-open position.", 0.1, PAGE_NO)
            Else
                Do_Print_Notes("These calculations assumed that failed regulators are in a wide-open position.", 0.1, PAGE_NO)
            End If

            'DISPLAY GENERAL COMMENTS
            Do_Print_Notes("These calculations are only valid when used within the applicable operating range of the selected regulators.", 0.1, PAGE_NO)

            'NOTE THAT SIZING EQUATION APPLICABILITY MAY NOT BE CHECKED ON UP OR DOWNSTREAM REGULATORS
            Do_Print_Notes("These calculations are only valid when used within the applicable range of the associated sizing equation for the selected regulators.", 0.1, PAGE_NO)

            ' These three notes print for every configuration and mode once a calculation exists.
            Do_Print_Notes("These calculations are only valid within the applicabile range of the selected pipe flow equations.", 0.1, PAGE_NO)
            Do_Print_Notes("The Supply Elevation is used to calculate results for all pipe sections and devices.", 0.1, PAGE_NO)
            Do_Print_Notes("The Downstream Pipe Flow Equation is used to calculate results for the downstream and outlet pipe sections.", 0.1, PAGE_NO)

            'SENSE POINT LOCATIONS DEPEND ON CONFIGURATION
            Select Case CONFIG
                ' The sense point notes depend only on CONFIG. CONFIG 2 prints three notes because
                ' the upstream regulator has both a monitor point and a control point. Any other
                ' value prints none.
                Case 0 'DEPRESSION
                    Do_Print_Notes("The monitor sense point for the Upstream Regulator is assumed to be at the downstream end of the Downstream Piping.", 0.1, PAGE_NO)
                    Do_Print_Notes("The control sense point for the Downstream Regulator is assumed to be at the downstream end of the Downstream Piping.", 0.1, PAGE_NO)

                Case 1 'UPSTREAM CONTROL
                    Do_Print_Notes("The control sense point for the Upstream Regulator is assumed to be at the downstream end of the Downstream Piping.", 0.1, PAGE_NO)
                    Do_Print_Notes("The monitor sense point for the Downstream Regulator is assumed to be at the downstream end of the Downstream Piping.", 0.1, PAGE_NO)

                Case 2 'PEAK SHAVING
                    Do_Print_Notes("The monitor sense point for the Upstream Regulator is assumed to be at the downstream end of the Downstream Piping.", 0.1, PAGE_NO)
                    Do_Print_Notes("The control sense point for the Upstream Regulator is assumed to be immediately downstream of the Upstream Regulator.", 0.1, PAGE_NO)
                    Do_Print_Notes("The control sense point for the Downstream Regulator is assumed to be at the downstream end of the Ddownstream Piping.", 0.1, PAGE_NO)
            End Select

        End If

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DISPLAY THE REFERENCES
        Do_Print_Notes("References:", 0, PAGE_NO)

        ' The atmospheric pressure reference is printed for every report, whether or not the
        ' atmospheric pressure line was shown earlier.
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PAGE_NO)

        ' Each pipe equation reference is found from its list's item data, not its text, so it
        ' follows the equation actually selected.
        Do_Print_Notes("Upstream Pipe Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(DAT_LST_EQ_S)), 0.1, PAGE_NO)
        Do_Print_Notes("Intermediate Pipe Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(DAT_LST_EQ_I)), 0.1, PAGE_NO)
        Do_Print_Notes("Downstream & Outlet Pipe Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(DAT_LST_EQ_D)), 0.1, PAGE_NO)
        'Display Regulator Reference
        Do_Print_Notes("Upstream Regulator Flow - " & Get_Reg_Eq_Ref(REG(Get_List_Itemdata(DAT_LST_UPREG)).EQ_C), 0.1, PAGE_NO)
        ' Both regulator flow references index REG by the regulator list's item data and read its
        ' EQ_C value.
        Do_Print_Notes("Downstream Regulator Flow - " & Get_Reg_Eq_Ref(REG(Get_List_Itemdata(DAT_LST_DNREG)).EQ_C), 0.1, PAGE_NO)

        'FOR UPSTREAM REGULATOR
        I = Get_List_Itemdata(DAT_LST_UPREG)
        ' An item data of 0 skips the regulator data reference. A REF that MakeStr turns into
        ' empty text also prints nothing, so no line with a dangling dash appears.
        If (I <> 0) Then
            PRINT_STRING = MakeStr(REG(I).REF)
            'MAKE SURE TEXT IS NOT NULL
            If (PRINT_STRING <> "") Then
                Do_Print_Notes("Upstream Regulator Data - " & PRINT_STRING, 0.1, PAGE_NO)
            End If
        End If

        'FOR DOWNSTREAM REGULATOR
        J = Get_List_Itemdata(DAT_LST_DNREG)
        ' Same rule for the downstream regulator, using J.
        If (J <> 0) Then
            PRINT_STRING = MakeStr(REG(J).REF)
            'MAKE SURE TEXT IS NOT NULL
            If (PRINT_STRING <> "") Then
                Do_Print_Notes("Downstream Regulator Data - " & PRINT_STRING, 0.1, PAGE_NO)
            End If
        End If

        '******************
        'ADD A EXTRA SPACE
        '******************
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'DISPLAY ADDITIONAL NOTES
        Do_Print_Notes("Calculation Notes:", 0, PAGE_NO)

        'DISPLAY THE UP/DOWNSTREAM REGULATOR DESCRIPTION, IN ORDER THAT IT WAS ENTERED
        'FOR UPSTREAM REGULATOR
        If (I <> 0) Then
            'DESCRIPTION
            PRINT_STRING = MakeStr(REG(I).DESC)

            ' Only the upstream description gets an extra line space before it. The downstream
            ' description prints right after without one.
            If (PRINT_STRING <> "") Then 'DO NOTES IF DEFINED
                '******************
                'ADD A EXTRA SPACE
                '******************
                PRINT_Y = PRINT_Y + PRINT_LSPACE

                'ADD DESCRIPTIVE TEXT
                Do_Print_Notes("Upstream Regulator Description - " & PRINT_STRING, 0.1, PAGE_NO)
            End If
        End If

        'IF DOWNSTREAM IS DEFINED
        If (J <> 0) Then
            'DESCRIPTION
            PRINT_STRING = MakeStr(REG(J).DESC)

            ' Printed only when the downstream regulator is chosen (J not 0) and its description
            ' text is not empty.
            If (PRINT_STRING <> "") Then 'DO NOTES IF DEFINED
                'ADD DESCRIPTIVE TEXT
                Do_Print_Notes("Downstream Regulator Description - " & PRINT_STRING, 0.1, PAGE_NO)
            End If
        End If


        'ADD ADDITIONAL NOTES
        Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO)

        'RELEASE UNLOADED FORMS
        Call Do_Print_Prgm(-PAGE_NO)
        ' Processes pending window messages before APP_CANCEL is read, so a cancel recorded while
        ' they run is caught by the check below.
        Call Application.DoEvents()

        ' A cancel flag of -1 turns the final status into -2. The page has already been drawn at
        ' this point.
        If APP_CANCEL = -1 Then
            PDF_ERR = -2
        End If

        '-------------------------------------------

PDF_DBG_ENDFILE:

        ' Setting this to False stops the print document after this single event, so the whole
        ' report is produced by one call.
        PRINT_EVENT.HasMorePages = False
        ' Reached on both the normal path and the cancel path from the error handler, so
        ' SetPrint.Close always runs before the message.
        Call SetPrint.Close()

        'TURN OFF THE ERROR HANDLER
        On Error GoTo 0

        '------------------------------------------------
        'LOG AND FINISH THE LOCAL PRINT ROUTINE
        '------------------------------------------------
        Call Set_App_Wait(False)
        ' Reports the final status (0, -2 or -3) once waiting mode has been turned off.
        Call Do_Print_Msg(PDF_ERR)

        ' Keeps the normal path from falling through into the error handler below.
        Exit Sub

        'ERROR HANDLER
PDF_DBG_ERR:

        'SHOULD NOT OCCUR UNLESS THERE's AN INTERRUPT - CAT 5
        If MsgBox("Unknown Print Error.", _
            vbExclamation + vbRetryCancel, "LantaNia Error...") = vbCancel Then

            ' Cancel records -1 and status -3, then resumes at the common exit so the page is
            ' finished and closed.
            APP_CANCEL = -1
            PDF_ERR = -3
            Resume PDF_DBG_ENDFILE
        End If
        ' Retry runs the statement that raised the error again. If it keeps failing, the box
        ' appears again until the user cancels.
        Resume
    End Sub
End Class
