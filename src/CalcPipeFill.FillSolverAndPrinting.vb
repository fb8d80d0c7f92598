Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Partial Friend Class CalcPipeFill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one PrintPage event: it lays out the title, project block, inputs, results, base
    ''' properties, notes and references by moving PRINT_Y down between sections, and it always ends
    ''' with HasMorePages False, so the report comes out as a single page pass.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim ERR_NO, PRINT_OK As Short
        Dim STR_DATA As String
        Dim BLANK_METHOD As Short

        ' Resets the shared print state, and stores the event arguments in PRINT_EVENT so the
        ' Do_Print helpers can draw through it.
        APP_CANCEL = 0
        ERR_NO = 0
        BLANK_METHOD = 1
        SKIP_DATE = 0
        PRINT_EVENT = e

        'HOOK THE PRINTER...
        On Error GoTo PRINTERROR
        ' Any error from here on jumps to PRINTERROR, where Retry reruns the failing statement and
        ' Cancel leaves through PRINTEXIT.
        Calc_Line_Height(PRINT_EVENT)
        'PRINT THE TITLE...
        STR_DATA = "Pipe Fill Time Calculation"
        Do_Print_Title(STR_DATA, LOCAL_TITLE, BLANK_METHOD)

        'PRINT THE PROJECT DATA...
        PRINT_OK = 1
        Do_Print_Project(PRINT_OK, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, BLANK_METHOD)

        'PRINT THE FILENAME...
        Do_Print_Filename(FILENAME, BLANK_METHOD)

        'PRINT THE CALC NAME...
        STR_DATA = ""
        Do_Print_Calc_Title(0, BLANK_METHOD, STR_DATA)

        'PRINT PIPE...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Each PRINT_LSPACE step added before a section leaves a blank line between report blocks.
        Do_Print_Comp_List(COMP_PIPE, "Segments To Be Filled...", "No Components Defined For The Pipe Segments To Be Filled.", False, "", 1, BLANK_METHOD)

        'PRINT SUPPLY CONDITIONS...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Supply Conditions...", 0, BLANK_METHOD, 0)
        ' The atmospheric line uses LBL_Z's current caption, so it prints either atmospheric
        ' pressure or elevation, as Set_Patm set it.
        Do_One_Line("  Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, BLANK_METHOD, False)
        'PRINT ATM PRESS STUFF...
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, BLANK_METHOD)
        Do_One_Line("  Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, BLANK_METHOD, False)

        'PRINT CONDITIONS...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Conditions...", 0, BLANK_METHOD, 0)
        ' Initial and final pressures print with label units that follow the supply pressure unit
        ' list.
        Do_One_Line("  Initial Pressure", DAT_PI.Text & " " & UNITS_PI.Text, BLANK_METHOD, False)
        Do_One_Line("  Final Pressure", DAT_PF.Text & " " & UNITS_PF.Text, BLANK_METHOD, False)

        'PRINT FILL CONNECTION...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Comp_List(COMP_FILL, "Fill Connection...", "No Components Defined For The Fill Connection Segments.", False, "", 1, BLANK_METHOD)

        'PRINT EQUATION...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_One_Line("  Efficiency", DAT_EFF.Text & " " & UNIT_LST_EUS.Text, BLANK_METHOD, False)
        Do_One_Line("  Pipe Flow Equation", LST_EQ.Text, BLANK_METHOD, False)

        'PRINT TIME...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Time...", 0, BLANK_METHOD, 0)
        Do_One_Line("  Elapsed Time To Fill To Final Pressure", DAT_TIME.Text & " " & UNIT_LST_TIMEUS.Text, BLANK_METHOD, False)

        'PRINT RESULTS...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculated Values...", 0, BLANK_METHOD, 0)
        ' All three volumes share the single volume unit list.
        Do_One_Line("  Initial Volume", DAT_VI.Text & " " & UNIT_LST_VOLUS.Text, BLANK_METHOD, False)
        Do_One_Line("  Final Volume", DAT_VF.Text & " " & UNIT_LST_VOLUS.Text, BLANK_METHOD, False)
        Do_One_Line("  Change In Volume", DAT_VOL.Text & " " & UNIT_LST_VOLUS.Text, BLANK_METHOD, False)

        'PRINT BASE PROPERTIES...
        Dim PPRINT As FNCT_PROP.BASE_PROP_OK
        ' Each flag is set to 1 or 0 and passed to Print_Base_Props; heating value, ZF and the Z
        ' method are the ones set to 0.
        PPRINT.PB = 1
        PPRINT.TB = 1
        PPRINT.V = 1
        PPRINT.SG = 1
        PPRINT.CPCV = 1
        PPRINT.HV = 0
        PPRINT.PRP = 1
        PPRINT.PATM = 1
        PPRINT.PATM_METHOD = 1
        PPRINT.ZF = 0
        PPRINT.Z_METHOD = 0
        Print_Base_Props(GP, PPRINT, PATM, ZF, BLANK_METHOD, 1)

        'PRINT NOTES...
        Do_Print_Notes_Title(BLANK_METHOD)
        If CALC_DONE = 0 Then
            'NOT DONE...
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("*** Calculation Not Completed ***", 0, BLANK_METHOD, 0)
        Else
            'TELL THEM ABOUT VIOLATIONS...
            If IGNORED <> 0 Then
                'IGNORED VIOLATION...
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, BLANK_METHOD, 0)
            End If

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            ' CALC_ITEM says which of the two answers the calculation produced, so the report can
            ' tell a calculated value from an entered one.
            Select Case CALC_ITEM
                Case 5
                    Do_Print_Notes("The Final Pressure value was calculated.", 0, BLANK_METHOD, 0)
                Case 8
                    Do_Print_Notes("The Elapsed Time To Fill To Final Pressure value was calculated.", 0, BLANK_METHOD, 0)
            End Select
        End If

        '*************************************************************************

        'PRINT REFERENCES...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("References:", 0, BLANK_METHOD, 0)
        Do_Print_Notes("Calculation Method - Derived. See the Calculation Reference for documentation.", 0.1, BLANK_METHOD, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, BLANK_METHOD, 0)
        ' The same equation index used for the flow calculation is turned into a reference string
        ' here.
        Do_Print_Notes("Fill Connection Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(LST_EQ)), 0.1, BLANK_METHOD, 0)

        '*************************************************************************

        'PRINT NOTES...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, BLANK_METHOD, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, BLANK_METHOD, 0)

        Do_Print_Prgm(-BLANK_METHOD) 'FORCES PRINTING TO CONTINUE...

        ' DoEvents lets a cancel request be handled before the cancel flag is checked.
        System.Windows.Forms.Application.DoEvents()

        ' A cancel during printing is reported to Do_Print_Msg as -2, which keeps it apart from
        ' the -3 of a cancelled print error.
        If APP_CANCEL = -1 Then ERR_NO = -2

PRINTEXIT:

        ' Reached on normal completion and after a cancelled error, so the printer is closed and
        ' the wait cursor cleared on both paths.
        PRINT_EVENT.HasMorePages = False 'NONE OR NO MORE...
        SetPrint.Close()
        On Error GoTo 0
        Set_App_Wait(False)

        Do_Print_Msg(ERR_NO)
        Exit Sub

PRINTERROR:
        ' Retry resumes at the statement that raised the error; Cancel sets APP_CANCEL to -1 and
        ' ERR_NO to -3 before exiting through PRINTEXIT.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            ERR_NO = -3
            Resume PRINTEXIT
        End If
        Resume

    End Sub

    ''' <summary>
    ''' Returns the form to a blank state: component lists, inputs and report text fields are
    ''' emptied, results are cleared through Clear_Form, and CALC_OK is cleared so that Enter in a
    ''' unit list no longer recalculates.
    ''' </summary>
    Public Sub Clear_All()
        'APP IS NOT READY FOR CALC...
        CALC_OK = False

        'DELETE COMPONENTS...
        COMP_PIPE.Items.Clear()
        COMP_FILL.Items.Clear()

        'CLEAR STUFF...
        DAT_P.Text = ""
        DAT_Z.Text = ""
        DAT_T.Text = ""
        DAT_PI.Text = ""
        DAT_PF.Text = ""
        DAT_EFF.Text = ""
        DAT_TIME.Text = ""

        'CLEAR LOCALS...
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Clear_Form()
        FILENAME = ""

        ' Resets the window caption along with FILENAME.
        Text = "Pipe Fill Time..."

    End Sub

    ''' <summary>
    ''' Steps time forward to find either elapsed time (CALC_VAR "ET") or final pressure (CALC_VAR
    ''' "PF"). It writes VI, VF and PF, and ET in ET mode, back through ByRef, and it may overwrite
    ''' D2 and L2. The result is 0 on success, -1 if Calc_Pipe fails, -2 if no time is found within
    ''' eleven ranges, and -3 if the initial volume is zero. Any other CALC_VAR returns 0 after only
    ''' writing the log trailer. The local FILENAME and CALC_OK hide the form fields, which this
    ''' function leaves unchanged.
    ''' </summary>
    Function Calc_Fill(ByRef CALC_VAR As String, ByRef EQ As Short, ByRef D1 As Single, ByRef L1 As Single, ByRef TF As Single, ByRef Z1 As Single, ByRef D2 As Single, ByRef L2 As Single, ByRef E2 As Single, ByRef R2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef V As Single, ByRef CPCV As Single, ByRef PATM As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PS As Single, ByRef PI As Single, ByRef PF As Single, ByRef VI As Double, ByRef VF As Double, ByRef ET As Single, ByRef IGNORED As Short) As Short
        Dim FILENAME As String
        Dim Q_FILL As Double
        Dim VOL_NOW As Double
        Dim VOL_NEXT As Double
        Dim P1 As Single
        Dim PRESS As Single
        Dim CALC_OK As Short
        Dim T_STEP As Double
        Dim TOL_P As Double
        Dim T_END As Double
        Dim T_START As Double
        Dim T_WINDOW As Double
        Dim WINDOW_NO As Short
        Dim T_ELAPSED As Double
        Dim VOL_FULL As Double
        Dim NA_STR As String
        Dim ZF_LOC As Single
        Dim ZB_LOC As Single
        Dim LOG_FILE As Short
        Dim P2, VEL, V_SONIC As Single

        '****************************** NOTE ******************************
        'THIS ROUTINE DOES THE INITIAL FILL CALCULATION AS WELL AS THE COMPLETE
        'FILL CALCULATION...YOU DO NOT HAVE TO CALL A DIFFERENT ROUTINE FOR
        'EACH CALCULATION...
        '****************************** NOTE ******************************

        ' LOCAL SCRATCH FILE...
        FILENAME = "calcpipefill.log"

        ' In ET mode the stepping stops once pipe pressure is within a tenth of P_TOL of the
        ' target PF.
        TOL_P = P_TOL * 0.1 'DELTA PRESSURE TOLERANCE...

        CALC_OK = 0
        V_SONIC = Calc_Sonic_GPSA(CPCV, TF, SG)
        ZB_LOC = 1 'FULL FLOWING...
        LOG_FILE = 0

        'TURN OFF MOUSE...
        Set_App_Wait(True)

        'ALWAYS DO AN OPEN FOR OUTPUT TO CLEAR IT...
        LOG_FILE = FreeFile()
        ' Opening for Output empties the scratch log in INI_PATH, so it holds only the steps of
        ' this run.
        FileOpen(LOG_FILE, INI_PATH & FILENAME, OpenMode.Output)

        'DO WHAT CALC...
        Select Case CALC_VAR

            Case "ET" 'ELAPSED TIME...

                ' P1 is the fixed supply pressure on the upstream side of the connection; PRESS is
                ' the gauge pressure in the segments, which rises from PI.
                P1 = PS
                PRESS = PI

                'CONNECTION PIPE DATA...
                If D2 = 0 Then
                    D2 = D1
                    L2 = 1
                End If

                'NOW GO DO CALCS...
                WINDOW_NO = 0
                ' T_START is the start of the current time range; False converts to 0.
                T_START = False
                ZF_LOC = 1

                'DO INITIAL FILL...
                VI = Calc_Vol(D1, L1, PI + PATM, TF, ZF_LOC, PB, TB, ZB_LOC)
                VOL_NOW = VI

                'CHECK FOR ERROR...
                If VOL_NOW = 0 Then
                    CALC_OK = -3
                    GoTo LENGTH_ERROR
                End If

                'GET FULL FILL VOLUME...
                VOL_FULL = Calc_Vol(D1, L1, PF + PATM, TF, ZF_LOC, PB, TB, ZB_LOC)

                ' The first search covers times 0 to 10000 in steps of 1, and T_WINDOW keeps that
                ' range width for the extensions that follow.
                T_END = 10000
                T_WINDOW = T_END
                T_STEP = 1

                'GO DO CALCS...
                Do While True

                    For T_ELAPSED = T_START To T_END Step T_STEP 'CHECK ALL TIMES...

                        'CALC FLOW...
                        'CHECK ERROR...
                        If Calc_Pipe(EQ, "Q", D2, L2, E2, R2, Q_FILL, P1, PRESS, Z1, Z1, PB, TB, TF, SG, V, CPCV, PATM, PATM, ZF_LOC, False, VEL, 0, 0, 0, Nothing) Then
                            CALC_OK = -1
                            Exit For
                        End If

                        ' Dividing by 3600 turns an hourly flow into the amount for one
                        ' T_STEP-second step: for example, 720 per hour over a 1-second step adds
                        ' 0.2 to the volume.
                        VOL_NEXT = VOL_NOW + Q_FILL * T_STEP / 3600

                        'CHECK TO SEE IF WE ARE DONE...
                        If VOL_NEXT >= VOL_FULL Then

                            'WE ARE DONE...
                            CALC_OK = 1

                            'SAVE POINT...
                            PrintLine(LOG_FILE, T_ELAPSED, PRESS, Q_FILL, VOL_FULL, VEL)

                            Exit For 'WE ARE DONE...

                        End If

                        ' Log columns are time, pipe gauge pressure, flow, volume after the step,
                        ' and VEL as returned by Calc_Pipe.
                        PrintLine(LOG_FILE, T_ELAPSED, PRESS, Q_FILL, VOL_NEXT, VEL)

                        'CALC PRESSURE...
                        P2 = PRESS + PATM
                        ' Absolute pressure scales with the volume ratio: with PRESS 0, PATM 14.7
                        ' and VOL_NEXT/VOL_NOW equal to 1.1, P2 is 14.7 and PRESS becomes 16.17 -
                        ' 14.7 = 1.47.
                        PRESS = (P2 * VOL_NEXT / VOL_NOW) - PATM
                        ZF_LOC = 1 'FULL FLOWING...
                        VOL_NOW = VOL_NEXT 'RESET START VOLUME...
                        ' Ends the search on pressure as well as on volume, whichever target is
                        ' reached first.
                        If Abs(PRESS - PF) < TOL_P Then
                            'FOUND FINAL PRESS...
                            CALC_OK = 1
                            Exit For
                        End If

                    Next
                    ' If the For loop runs to the end of its range without reaching a target,
                    ' CALC_OK is still 0 and the Case 0 branch extends the range.
                    Select Case CALC_OK

                        Case 1
                            If T_ELAPSED < 60 And T_END = T_WINDOW Then
                                'NEED TO ADJUST RANGE TO GET ANSWER...
                                T_END = T_ELAPSED + 1
                                T_STEP = 0.1
                                P1 = PS
                                PRESS = PI
                                VOL_NOW = VI

                                'FIRST CLOSE THE FILE...
                                FileClose(LOG_FILE)

                                'WE NEED TO COVER TIME...
                                LOG_FILE = FreeFile()
                                FileOpen(LOG_FILE, INI_PATH & FILENAME, OpenMode.Output)
                                CALC_OK = 0
                                Continue Do

                            Else

                                'WE HAVE TIME...RETURN IT...
                                ET = T_ELAPSED

                                'TELL PT THE PRESSURE AT CALC TIME...
                                PF = PRESS

                                'CALCED VF AT TIME...
                                VF = VOL_FULL
                                CALC_OK = 0
                                Exit Do

                            End If

                        ' PRESS and VOL_NOW are not reset here, so the next range carries on from
                        ' the state at the end of this one.
                        Case 0
                            'NOT FOUND IN THIS RANGE...

                        Case Else
                            'WE HAVE AN ERROR...
                            Exit Do
                    End Select

                    ' Passes run with WINDOW_NO from 0 through 10, so the search gives up with -2
                    ' after eleven ranges, at time 110000.
                    If WINDOW_NO >= 10 Then 'CARE NOT TO 'DO LOOP' FOREVER...
                        'GET ERROR...
                        CALC_OK = -2
                        Exit Do
                    End If
                    WINDOW_NO = WINDOW_NO + 1 'COUNT LOOP...
                    ' The next range starts where this one ended and is T_WINDOW wide.
                    T_START = T_END 'SET OLD TO NEW...
                    T_END = T_END + T_WINDOW 'COVER NEXT RANGE...
                Loop 'DO LOOP...

            ' Steps from time 0 to the given ET and reports the pressure and volume reached, with
            ' no target test on pressure or volume.
            Case "PF" 'PRESSURE FINAL...

                P1 = PS
                PRESS = PI
                T_END = ET

                'DESIRED TIME...
                If T_END < 60 Then
                    ' Times under 60 use 0.1-second steps so that short fills still have many
                    ' steps; longer ones use 1-second steps.
                    T_STEP = 0.1
                Else
                    T_STEP = 1
                End If

                ZF_LOC = 1
                ' Same starting volume and zero check as in ET mode.
                VI = Calc_Vol(D1, L1, PI + PATM, TF, ZF_LOC, PB, TB, ZB_LOC)
                VOL_NOW = VI
                'CHECK FOR ERROR...
                If VOL_NOW = 0 Then
                    CALC_OK = -3
                    GoTo LENGTH_ERROR
                End If

                'NOW GO DO CALCS...
                For T_ELAPSED = 0 To T_END Step T_STEP 'CHECK ALL TIMES...

                    'CALC FLOW...
                    'CHECK ERROR...
                    If Calc_Pipe(EQ, "Q", D2, L2, E2, R2, Q_FILL, P1, PRESS, Z1, Z1, PB, TB, TF, SG, V, CPCV, PATM, PATM, ZF_LOC, False, VEL, 0, 0, 0, Nothing) Then
                        CALC_OK = -1
                        Exit For
                    End If

                    ' Same flow-to-volume step as in ET mode: flow times T_STEP divided by 3600.
                    VOL_NEXT = VOL_NOW + Q_FILL * T_STEP / 3600

                    'CALC PRESSURE...
                    P2 = PRESS + PATM

                    ' Same volume-ratio pressure update as in ET mode, done before the record is
                    ' logged, so each log line shows the state after its step.
                    PRESS = (P2 * VOL_NEXT / VOL_NOW) - PATM
                    ZF_LOC = 1 'FULL FLOWING...

                    'SAVE RECORD...
                    PrintLine(LOG_FILE, T_ELAPSED, PRESS, Q_FILL, VOL_NEXT, VEL)
                    VOL_NOW = VOL_NEXT 'RESET START VOLUME...
                    ' The stepping stops once pipe pressure has reached or passed supply pressure,
                    ' even if the requested time has not run out.
                    If P1 <= PRESS Then
                        Exit For
                    End If
                Next
                ' The results come from the last completed step.
                PF = PRESS
                VF = VOL_NEXT

        End Select

        'GOT DOWN HERE EITHER FROM A CALC ERROR OR DONE...

LENGTH_ERROR: 'BYPASS CALC...

        'CLOSE FILE IF OPEN...
        If LOG_FILE Then

            'MARK EOF...
            PrintLine(LOG_FILE, -99)

            'SAVE UNITS...LEFT TO RIGHT...
            'TIME...
            PrintLine(LOG_FILE, T_STEP)
            ' After the -99 marker and the step size, one unit label is written for each log
            ' column, left to right: time, pressure, flow, volume, velocity.
            PrintLine(LOG_FILE, UNIT_LST_TIMEUS.Text)
            PrintLine(LOG_FILE, UNIT_LST_PUS.Text)
            ' The flow unit follows the volume unit: M3 gives M3h, and anything else gives Mcfh.
            Select Case UCase(UNIT_LST_VOLUS.Text)
                Case "M3"
                    NA_STR = "M3h"
                Case Else
                    NA_STR = "Mcfh"
            End Select
            PrintLine(LOG_FILE, NA_STR)
            PrintLine(LOG_FILE, UNIT_LST_VOLUS.Text)
            ' The velocity unit for the VEL column also follows the volume unit: Mps for M3, Fps
            ' otherwise.
            Select Case UCase(UNIT_LST_VOLUS.Text)
                Case "M3"
                    NA_STR = "Mps"
                Case Else
                    NA_STR = "Fps"
            End Select
            PrintLine(LOG_FILE, NA_STR)

            'CLOSE FILE...
            FileClose(LOG_FILE)
        End If

        'TURN OFF HOURGLASS...
        Set_App_Wait(False)

        'GO BACK...
        Calc_Fill = CALC_OK

    End Function
    ''' <summary>
    ''' Enables and labels the atmospheric input for the given method: 0 disables it, 11 asks for an
    ''' absolute atmospheric pressure, and any other value asks for an elevation.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim uS As String
        Dim C As Short

        'INITIALIZE...
        uS = UNIT_LST_ZUS.Text
        ' The current unit text is saved before Make_List_Units rebuilds the list. C is 1 when the
        ' caption already begins with "A", meaning the field was already an atmospheric pressure
        ' field and the saved unit is still a valid pressure unit.
        C = 0
        If VB.Left(LBL_Z.Text, 1) = "A" Then C = 1

        Select Case PA_METHOD
            Case 0 'Not Required...
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            Case 11 'Pressure Given
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If C Then 'OK...
                    Set_List(UNIT_LST_ZUS, uS)
                Else 'NOT REFERENCE...CONVERT THE JUNK...
                    ' When switching from elevation, the atmospheric unit is taken as the absolute
                    ' form of the supply pressure unit.
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' Restores the saved unit text into the rebuilt elevation unit list.
                Set_List(UNIT_LST_ZUS, uS)
        End Select

    End Sub
    ''' <summary>
    ''' Lets Enter in a unit list rerun the calculation once a valid calculation exists; otherwise
    ''' the stale results are cleared.
    ''' </summary>
    Sub CK_Calc()

        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If

    End Sub
    Private Sub UNIT_LST_EUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress
        ' A return of 13, the Enter key code, from Form_Key_Press_Clear triggers CK_Calc.
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_EUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_EUS.SelectedIndexChanged
        'CHANGING UNITS CLEARS ALL DATA...
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' The initial and final pressure labels follow the supply pressure unit, since both pressures
    ''' are entered in that unit.
    ''' </summary>
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        'CHANGING UNITS CLEARS ALL DATA...
        UNITS_PI.Text = UNIT_LST_PUS.Text
        UNITS_PF.Text = UNIT_LST_PUS.Text
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Enter in the time unit list follows the same recalculate-or-clear rule as the other unit
    ''' lists.
    ''' </summary>
    Private Sub UNIT_LST_TIMEUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TIMEUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_TIMEUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TIMEUS.SelectedIndexChanged
        'CHANGING UNITS CLEARS ALL DATA...
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        'CHANGING UNITS CLEARS ALL DATA...
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_VOLUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' The final volume and volume change labels follow the volume unit list, which the report also
    ''' uses for all three volumes.
    ''' </summary>
    Private Sub UNIT_LST_VOLUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VOLUS.SelectedIndexChanged
        'CHANGING UNITS CLEARS ALL DATA...
        UNITS_VF.Text = UNIT_LST_VOLUS.Text
        UNITS_VOL.Text = UNIT_LST_VOLUS.Text
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' A new atmospheric pressure or elevation unit changes PATM, so the results are cleared.
    ''' </summary>
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        'CHANGING UNITS CLEARS ALL DATA...
        Clear_Form()
    End Sub
End Class
