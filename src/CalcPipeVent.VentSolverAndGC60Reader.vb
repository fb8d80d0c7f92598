Partial Friend Class CalcPipeVent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Simulates the vent in fixed time steps. At each step Calc_Pipe gives the flow Q1 from the
    ''' current pressure down to PC, the gas volume drops by Q1*TA/3600*VENTS, and absolute pressure
    ''' is scaled by the new-to-old volume ratio. Returns 0 on success, -1 when Calc_Pipe fails, -2
    ''' when no end point is found within eleven windows, and -3 when the initial volume is zero.
    ''' Results come back by reference in ET or PF and in VF, and every step is written as a row of
    ''' the log file.
    ''' </summary>
    Public Function Calc_Vent(ByRef CALC_VAR As String, ByRef EQ As Short, ByRef D1 As Single, ByRef L1 As Single, ByRef TF As Single, ByRef Z1 As Single, ByRef D2 As Single, ByRef L2 As Single, ByRef E2 As Single, ByRef R2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef V As Single, ByRef CPCV As Single, ByRef PATM As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PO As Single, ByRef PI As Single, ByRef PF As Single, ByRef VI As Double, ByRef VF As Double, ByRef ET As Single, ByRef IGNORED As Short, ByRef VENTS As Short) As Short
        ' ********************************************************************************
        ' Purpose          : Calculates The Pipe Vent Time Function
        '
        ' Arguments        : CALC_VAR -> The Calculation Type To Perform, Either ET (Vent
        '                        Duration Time) Or PF (Final Pressure).
        '                    EQ -> The Flow Equation To Use.
        '                    D1 -> Diameter Of The Pipe Segment Being Vented (inches).
        '                    L1 -> Length Of The Pipe Segment Being Vented (feet).
        '                    TF -> Flowing Temperature Value (deg-R).
        '                    Z1 -> Elevation, Passed To Calc_Pipe For Both Ends Of The
        '                        Vent Pipe.
        '                    D2 -> Vent Pipe Inside Diameter Value (inches).
        '                    L2 -> Vent Pipe Length Value (feet).
        '                    E2 -> Vent Efficiency Value.
        '                    R2 -> Vent Pipe Roughness Value (inches).
        '                    PB -> Base (Reference) Pressure Value (psia).
        '                    TB -> Base (Reference) Temperature Value (deg-F).
        '                    SG -> Gas Specific Gravity Value (0.07<=SG<=1.52).
        '                    V -> Gas Viscosity Value.
        '                    CPCV -> Heat Capacity Ratio Value.
        '                    PATM -> Atmospheric (Gage) Pressure.
        '                    Calc_Z -> The User Selected Z-Factor Method Value (0 thru 4).
        '                    PRP -> The User Selected Property Identifier (Z-Factor Method
        '                        Is AGA_8, USER_DEF Or DIPPR_801).
        '                    PO -> The Final Pipeline Outlet Pressure (psig).
        '                    PI -> The Initial Pipeline Inlet Pressure (psig).
        '                    PF -> The Vent End Pressure Value (psig).
        '                    VI -> The Vessel Initial Volume (cu-ft).
        '                    VF -> The Vessel Final Volume (cu-ft).
        '                    ET -> The Vent Time Duration (min).
        '                    IGNORED -> IGNORED Or Not (0=No, 1=Yes) Option.
        '                    VENTS -> Number Of Vents (1 thru 99).
        ' ********************************************************************************
        Dim ZF, ROE As Single
        ' VA is the gas volume left in the vessel after the latest step and carries over between
        ' steps and windows; TA is the time step (1, or 0.1 for short vents).
        Dim VA, TA As Double
        ' In the ET branch VOL_END holds the vessel gas volume at the target pressure PF, and the
        ' stepping stops once the remaining volume reaches it.
        Dim VOL_END As Double
        Dim T_ELAPSED, VOL_NEXT, Q1 As Double
        Dim PC, P2_CALC As Single
        Dim UNIT_TXT As String
        Dim LOG_FILE, WINDOW_NO, PIPE_ERR As Short
        Dim T_END, T_START, T_WINDOW As Double
        Dim P_NOW, P_NOW_ABS As Single
        Dim PMIN As Double
        Dim SOS, VEL As Single
        Dim LOG_NAME As String = "calcpipevent.log"

        ' Pressure tolerance for accepting that the stepped pressure has reached PF, one tenth of
        ' P_TOL.
        PMIN = P_TOL * 0.1

        Calc_Vent = 0
        SOS = Calc_Sonic_GPSA(CPCV, TF, SG)
        ' A zero vent count is treated as one, so each step still removes Q1*TA/3600 of volume.
        If VENTS = 0 Then VENTS = 1
        ' The ET branch never changes ZF, so every Calc_Pipe call there receives 1; the PF branch
        ' replaces it with computed values.
        ZF = 1

        ' Paired with Set_App_Wait(0) at the end; every branch, including each early GoTo, reaches
        ' PIPE_EXIT, so the wait state is always cleared.
        Call Set_App_Wait(-1)
        LOG_FILE = FreeFile()
        ' Output mode truncates any previous log, so the file only ever holds the curve of the
        ' latest run; PIPE_EXIT writes the trailer and closes it.
        FileOpen(LOG_FILE, INI_PATH & LOG_NAME, OpenMode.Output)

        ' A CALC_VAR other than "ET" or "PF" skips all stepping and only writes the trailer,
        ' returning 0.
        Select Case CALC_VAR
            Case Is = "ET" ' CALC. VENT DURATION TIME (Et) (mins)
                P_NOW = PI          ' INITIAL VESSEL PRESSURE
                PC = PO   ' BOTTOM LINE PRESSURE
                WINDOW_NO = 0
                T_START = 0

                ' Z-factor at the initial absolute pressure. Zero means the method is unsupported:
                ' the routine leaves with Calc_Vent still 0 and ET and VF untouched. A negative
                ' value is replaced by 1 after the message.
                ZF1 = CSng(Calc_ZF(Calc_Z, P_NOW + PATM, PATM, PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1))
                If ZF1 = 0 Then
                    Call MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PIPE_EXIT
                ElseIf ZF1 < 0 Then
                    Call MsgBox("An Error Occurred Calculating The Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZF1 = 1
                End If
                ' Z-factor at the bottom pressure PC; only negative results are replaced here.
                ZF2 = CSng(Calc_ZF(Calc_Z, PC + PATM, PATM, PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1))
                If ZF2 < 0 Then
                    Call MsgBox("An Error Occurred Calculating The Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZF2 = 1
                End If

                VI = Calc_Vol(D1, L1, P_NOW + PATM, TF, ZF1, PB, TB, ZB)
                VA = VI

                If VI = 0 Then
                    Calc_Vent = -3
                    GoTo PIPE_EXIT
                End If
                ' Volume the gas would occupy at the target pressure PF, the stopping volume for
                ' the loop below.
                VOL_END = Calc_Vol(D1, L1, PF + PATM, TF, ZF2, PB, TB, ZB)

                ' ITERATE FOR FINAL TIME

                T_END = 10000
                ' T_WINDOW keeps the window length of 10000 so that the test T_END = T_WINDOW
                ' can tell the first coarse pass apart from the refined rerun.
                T_WINDOW = T_END
                TA = 1

                ' Each pass of the Do scans one time window [T_START, T_END]. The loop repeats to
                ' rerun a short vent with a finer step, or to extend into the next window when no
                ' end point was found.
                Do

                    ' T_ELAPSED is elapsed vent time. The For includes both ends, so the boundary
                    ' value of one window is stepped again at the start of the next.
                    For T_ELAPSED = T_START To T_END Step TA

                        ' Calc_Pipe in "Q" mode fills Q1 with the flow from the current pressure
                        ' P_NOW to PC and also returns VEL and P2_CALC for the log; a
                        ' nonzero return aborts with -1.
                        PIPE_ERR = Calc_Pipe(EQ, "Q", D2, L2, E2, R2, Q1, P_NOW, PC, Z1, Z1, PB, TB, TF, SG, V, CPCV, PATM, PATM, ZF, 0, VEL, P2_CALC, 0, 0, Nothing)

                        If CBool(PIPE_ERR) Then
                            Calc_Vent = -1
                            GoTo PIPE_EXIT
                        Else
                            ' Example: VA = 1000, Q1 = 36000, TA = 1, VENTS = 2 gives
                            ' 36000*1/3600*2 = 20 removed, so VOL_NEXT = 980.
                            VOL_NEXT = VA - Q1 * TA / 3600 * VENTS
                            ' Once the remaining volume is at or below the target volume, the step
                            ' ends the search; the row logs VOL_END, so the last logged volume
                            ' equals the target exactly.
                            If VOL_NEXT <= VOL_END Then
                                Calc_Vent = 1
                                PrintLine(LOG_FILE, T_ELAPSED, P_NOW, Q1, VOL_END, VEL, P2_CALC)
                                GoTo CALC_VENT_TIME_EXIT
                            Else
                                PrintLine(LOG_FILE, T_ELAPSED, P_NOW, Q1, VOL_NEXT, VEL, P2_CALC)
                                P_NOW_ABS = P_NOW + PATM
                                ' Absolute pressure scales with the volume ratio. Example: P =
                                ' 100, PATM = 14.7, VOL_NEXT/VA = 980/1000 gives 114.7*0.98 - 14.7 =
                                ' 97.706.
                                P_NOW = (P_NOW_ABS * VOL_NEXT / VA) - PATM
                                VA = VOL_NEXT
                                ' Below the bottom pressure no further flow to PC is possible, so
                                ' the current T_ELAPSED is taken as the end time.
                                If P_NOW < PC Then ' IF FINAL TIME EXCEEDED VESSEL BLOW DOWN TO ATM.
                                    Calc_Vent = 1
                                    GoTo CALC_VENT_TIME_EXIT
                                End If
                                ' Also ends when the stepped pressure lands within PMIN of PF
                                ' before the volume test triggers.
                                If Math.Abs(P_NOW - PF) < PMIN Then
                                    Calc_Vent = 1
                                    GoTo CALC_VENT_TIME_EXIT
                                End If
                            End If
                        End If
                    Next

' Reached by GoTo with Calc_Vent = 1, or by running off the end of the For with Calc_Vent still 0,
' which falls to Case Else and extends the window.
CALC_VENT_TIME_EXIT:

                    Select Case Calc_Vent
                        Case Is = 1
                            ' A coarse pass that ended under 60 minutes is rerun from the initial
                            ' state with TA = 0.1 up to T_ELAPSED + 1. The log is reopened so the
                            ' coarse rows are discarded. Because T_END no longer equals T_WINDOW
                            ' afterwards, the next success is accepted instead of refining again.
                            If T_ELAPSED < 60 And T_END = T_WINDOW Then
                                T_END = T_ELAPSED + 1
                                TA = 0.1
                                P_NOW = PI
                                PC = PO
                                VA = VI
                                FileClose(LOG_FILE)
                                LOG_FILE = FreeFile()
                                FileOpen(LOG_FILE, INI_PATH & LOG_NAME, OpenMode.Output)
                                Continue Do
                            Else
                                ' VF always gets the target volume VOL_END, even when the stop came
                                ' from the PC or PMIN test.
                                ET = T_ELAPSED
                                VF = VOL_END
                                Calc_Vent = 0
                                Exit Do
                            End If
                        Case Else
                            ' DO NOTHING
                    End Select
                    ' No end point found in this window: the next window starts where this one
                    ' ended, with pressure and VA carried over. Example: windows 0–10000,
                    ' 10000–20000 and so on. After the eleventh window (WINDOW_NO = 10) the routine
                    ' gives up with -2.
                    If WINDOW_NO < 10 Then
                        WINDOW_NO += 1
                        T_START = T_END
                        T_END = T_END + T_WINDOW
                    Else
                        Calc_Vent = -2
                        GoTo PIPE_EXIT
                    End If
                Loop
            ' Steps for exactly ET time units, or until the pressure reaches PC, and reports the
            ' pressure reached.
            Case Is = "PF" ' CALC. FINAL PRESSURE (PF) (psig)
                P_NOW = PI ' INITIAL OUTLET PRESSURE
                PC = PO   ' BOTTOM PRESSURE
                T_END = ET
                ' Vents shorter than 60 use a 0.1 step, matching the refinement rule of the ET
                ' branch.
                If T_END < 60 Then
                    TA = 0.1
                Else
                    TA = 1
                End If

                ' Same handling as in the ET branch: zero leaves with Calc_Vent 0 and PF and VF
                ' untouched, and a negative value becomes 1.
                ZF = CSng(Calc_ZF(Calc_Z, P_NOW + PATM, PATM, PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1))
                If ZF = 0 Then
                    Call MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PIPE_EXIT
                ElseIf ZF < 0 Then
                    Call MsgBox("An Error Occurred Calculating The Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZF = 1
                End If
                ' A zero initial volume returns -3 before any step, since the pressure update
                ' divides by VA.
                VI = Calc_Vol(D1, L1, P_NOW + PATM, TF, ZF, PB, TB, ZB)
                VA = VI

                If VI = 0 Then
                    Calc_Vent = -3
                    GoTo PIPE_EXIT
                End If

                ' ITERATE FOR FINAL PRESSURE

                For T_ELAPSED = 0 To T_END Step TA
                    ' ZF here is the value computed at the end of the previous step, so Z follows
                    ' the falling pressure one step behind.
                    PIPE_ERR = Calc_Pipe(EQ, "Q", D2, L2, E2, R2, Q1, P_NOW, PC, Z1, Z1, PB, TB, TF, SG, V, CPCV, PATM, PATM, ZF, 0, VEL, P2_CALC, 0, 0, Nothing)

                    If CBool(PIPE_ERR) Then
                        Calc_Vent = -1
                        Exit For
                    End If
                    VOL_NEXT = VA - Q1 * TA / 3600 * VENTS
                    P_NOW_ABS = P_NOW + PATM
                    P_NOW = (P_NOW_ABS * VOL_NEXT / VA) - PATM

                    ' Recomputed at the new pressure for the next step; a zero or negative result
                    ' is set to 1 without any message.
                    ZF = CSng(Calc_ZF(Calc_Z, P_NOW + PATM, PATM, PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1))
                    If ZF <= 0 Then
                        ZF = 1
                    End If
                    PrintLine(LOG_FILE, T_ELAPSED, P_NOW, Q1, VOL_NEXT, VEL, P2_CALC)
                    VA = VOL_NEXT
                    ' The test runs after the pressure update, so the reported PF can lie below PC
                    ' by up to one step's drop.
                    If P_NOW <= PC Then Exit For
                Next
                ' Also reached after a Calc_Pipe failure (-1); PF and VF then hold the state of
                ' the last completed step.
                PF = P_NOW
                VF = VOL_NEXT
            Case Else
        End Select

' Trailer shared by all paths: -99 ends the data rows, then the step size and the unit labels for
' time, pressure, flow, volume and velocity follow in that order.
PIPE_EXIT:

        PrintLine(LOG_FILE, -99)
        PrintLine(LOG_FILE, TA)

        PrintLine(LOG_FILE, UNIT_LST_TIMEUS.Text)
        PrintLine(LOG_FILE, UNIT_LST_PUS.Text)
        Select Case UCase(UNIT_LST_VOLUS.Text)
            Case Is = "M3"
                UNIT_TXT = "M3h"
            Case Else
                UNIT_TXT = "Mcfh"
        End Select

        PrintLine(LOG_FILE, UNIT_TXT)
        PrintLine(LOG_FILE, UNIT_LST_VOLUS.Text)
        Select Case UCase(UNIT_LST_VOLUS.Text)
            Case Is = "M3"
                UNIT_TXT = "Mps"
            Case Else
                UNIT_TXT = "Fps"
        End Select

        PrintLine(LOG_FILE, UNIT_TXT)
        FileClose(LOG_FILE)

        Call Set_App_Wait(0)
    End Function

    ''' <summary>
    ''' Reads the saved inputs in a fixed order: values, units, equation and check boxes, pipe and
    ''' vent lists, the computed item, GP settings, report text and notes. Any change to the order
    ''' must match how the file was written.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, verno As Short)
        ' ********************************************************************************
        ' Purpose          : Opens a saved data file & fills all applicable fields with
        '                    that data.
        '
        ' Arguments        : DATAFILE -> The Storage Path & File Name Of The Data File.
        '                    verno -> The file version number.
        '
        ' Returns          : NONE
        ' ********************************************************************************
        Dim FILENO, ITEMS As Short
        Dim LINE1, LINE2 As String
        Dim PNT As Single
        Dim TMP_STR As String

        ' Every failed read is skipped silently, so a control can receive whatever PNT or TMP_STR
        ' held from the previous field.
        On Error Resume Next

        LINE1 = ""
        LINE2 = ""

        ' CALC_OK is cleared on load; CMD_CALC_Click sets it to 1 just before Calculate.
        CALC_OK = 0

        FILENO = FreeFile()
        FileOpen(FILENO, DATAFILE, OpenMode.Input)
        ' The first field is read and then LINE1 is overwritten by LineInput, so neither value is
        ' kept.
        Input(FILENO, LINE1)

        LINE1 = LineInput(FILENO)
        Input(FILENO, PNT)
        ' Each value is formatted with the FORMAT_STR of its DEC entry (8 for DAT_N, 13 for the
        ' others).
        DAT_N.Text = Format(PNT, DEC(8).FORMAT_STR)
        Input(FILENO, PNT)
        DAT_Z.Text = Format(PNT, DEC(13).FORMAT_STR)
        Input(FILENO, PNT)
        DAT_T.Text = Format(PNT, DEC(13).FORMAT_STR)
        Input(FILENO, PNT)
        DAT_POUT.Text = Format(PNT, DEC(13).FORMAT_STR)
        Input(FILENO, PNT)
        DAT_PIN.Text = Format(PNT, DEC(13).FORMAT_STR)
        Input(FILENO, PNT)
        DAT_PF.Text = Format(PNT, DEC(13).FORMAT_STR)
        Input(FILENO, PNT)
        DAT_E.Text = Format(PNT, DEC(13).FORMAT_STR)
        Input(FILENO, PNT)
        DAT_TIME.Text = Format(PNT, DEC(13).FORMAT_STR)
        Input(FILENO, TMP_STR)
        ' Only the temperature and pressure units fall back to defaults when empty; the other unit
        ' fields go to Set_List as read.
        If TMP_STR = vbNullString Then TMP_STR = UNIT_DB_LST_LBLIN
        Call Set_List(UNIT_LST_TUS, TMP_STR)
        Input(FILENO, TMP_STR)
        If TMP_STR = vbNullString Then TMP_STR = UNIT_DB_LST_PSIA
        Call Set_List(UNIT_LST_PUS, TMP_STR)
        Input(FILENO, TMP_STR)
        Call Set_List(UNIT_LST_EUS, TMP_STR)
        Input(FILENO, TMP_STR)
        Call Set_List(UNIT_LST_TIMEUS, TMP_STR)
        Input(FILENO, TMP_STR)
        Call Set_List(UNIT_LST_VOLUS, TMP_STR)

        Input(FILENO, LINE2)

        Input(FILENO, PNT)
        Call Set_List_Itemdata(DAT_LST_EQ, CDbl(PNT))
        Input(FILENO, PNT)
        ' Assigning CheckState raises the CheckStateChanged handlers below when the state changes,
        ' which can overwrite DAT_POUT or DAT_PF with 0 right after they were loaded.
        CK_POUT.CheckState = PNT
        Input(FILENO, PNT)
        CK_PF.CheckState = PNT

        ' READ PIPE SEGMENT DATA

        COMP_PIPE.Items.Clear()
        ' ITEMS IS THE HIGHEST ITEM DATA NUMBER CONTAINED IN THIS SECTION OF THE DATA FILE
        Input(FILENO, ITEMS)
        ' ITEMS is the highest index, so ITEMS + 1 lines are consumed. Example: ITEMS = 2 reads
        ' three lines. Blank lines are consumed but not added, and a negative count reads none.
        If ITEMS >= 0 Then
            For PNT = 0 To ITEMS
                LINE1 = LineInput(FILENO)
                If LINE1 = vbNullString Then
                Else
                    COMP_PIPE.Items.Add(LINE1)
                End If
            Next
        End If
        COMP_VENT.Items.Clear()
        Input(FILENO, ITEMS)
        If ITEMS >= 0 Then
            For PNT = 0 To ITEMS
                LINE1 = LineInput(FILENO)
                If LINE1 = "" Then
                Else
                    COMP_VENT.Items.Add(LINE1)
                End If
            Next
        End If
        ' 5 selects the final pressure and 8 the vent time as the computed item; any other value
        ' leaves the selection as it was. Calc_Click then sets CALC_ITEM again from the label's
        ' Tag.
        Input(FILENO, CALC_ITEM)
        Select Case CALC_ITEM
            Case Is = 5
                Calc_Click(CALC_LBL_PF, DAT_PF)
            Case Is = 8
                Calc_Click(CALC_LBL_TIME, DAT_TIME)
        End Select

        ' Files with a version above 60 are read with flag 1 by Read_GP_GC60, older ones with 0.
        If verno > 60 Then
            Call Read_GP_GC60(FILENO, GP, 1)
        Else
            Call Read_GP_GC60(FILENO, GP, 0)
        End If
        ' Depends on GP having just been read from the file.
        Call Set_Patm(GP.PATM_METHOD)

        ' Four report text lines follow the GP block in this order.
        LOCAL_TITLE = LineInput(FILENO)
        LOCAL_PROJECT = LineInput(FILENO)
        LOCAL_PREPARED = LineInput(FILENO)
        LOCAL_REVIEWED = LineInput(FILENO)

        LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)

        FileClose(FILENO)
        On Error GoTo 0

        Call Set_List(UNIT_LST_ZUS, LINE2)

        ' Clear_Form runs last, after every field has been filled.
        Call Clear_Form()

    End Sub

#Region "Private Functions"

    ''' <summary>
    ''' Resets both candidate outputs (final pressure and vent time) before marking the chosen one,
    ''' so only one label is underlined and only one box is marked as computed at a time.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)

        ' ********************************************************************************
        ' Purpose              : Handles the selection of one item from
        '   a list of more than one options to be calculated in the
        '   Reverse Calculation or Design Specification Calculation.
        '   Once an item is selected, its calculated value will be
        '   placed into corresponding edit box.
        '
        ' Returns              : None
        ' ********************************************************************************

        Call Set_Font_Underline(CALC_LBL_PF, 0)
        Call Set_Font_Underline(CALC_LBL_TIME, 0)

        Call Set_Calc_Tip_(CALC_LBL_PF, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_TIME, 0, TT)

        Call Set_Calc(DAT_PF, 0, 0, TT)
        Call Set_Calc(DAT_TIME, 0, 0, TT)

        ' The label's Tag must convert to Short; 5 marks the final pressure and any other value is
        ' treated as vent time.
        CALC_ITEM = CShort(LBL.Tag)

        Call Set_Font_Underline(LBL, 1)
        Call Set_Calc_Tip_(LBL, 1, TT)
        Call Set_Calc(DAT, 1, 0, TT)

        ' The final pressure is the output here, so the option that fixes it at zero is disabled.
        If CALC_ITEM = 5 Then   ' VENT FINAL PRESSURE (PF) SELECTED
            CK_PF.Enabled = False
        Else                    ' VENT DURATION TIME (Et) SELECTED
            CK_PF.Enabled = True
            ' With vent time as the output and CK_PF checked, the target pressure is forced to 0
            ' and the box is marked like a computed value.
            If CK_PF.CheckState Then
                ' LEAVE THE ORPF ENABLED & NOTHING GETS CALCULATED BY THE USER
                DAT_PF.Text = Format(0, DEC(10).FORMAT_STR)
                Call Set_Calc(DAT_PF, 1, 0, TT)
            End If
        End If
        ' Focus leaves the chosen box because its value is now produced by the calculation.
        If CBool(DAT.Focused) Then Call SelectNextControl(DAT, True, True, True, True)

        Call Clear_Form()

    End Sub

    Private Sub DAT_E_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_E.Enter
        Call Form_Got_Focus(DAT_E)
    End Sub

    Private Sub DAT_E_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_E.KeyPress
        ' Form_Key_Press_Clear returning 13 (the Enter key code) triggers CK_Calc; every KeyPress
        ' handler below follows the same pattern.
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_N_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_N.Enter
        Call Form_Got_Focus(DAT_N)
    End Sub

    Private Sub DAT_N_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_N.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_PF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_PF.Enter
        Call Form_Got_Focus(DAT_PF)
    End Sub

    Private Sub DAT_PF_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PF.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_PIN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_PIN.Enter
        Call Form_Got_Focus(DAT_PIN)
    End Sub

    Private Sub DAT_PIN_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PIN.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_POUT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_POUT.Enter
        Call Form_Got_Focus(DAT_POUT)
    End Sub

    Private Sub DAT_POUT_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_POUT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_T_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_T.Enter
        Call Form_Got_Focus(DAT_T)
    End Sub

    Private Sub DAT_T_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_TIME_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_TIME.Enter
        Call Form_Got_Focus(DAT_TIME)
    End Sub

    Private Sub DAT_TIME_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TIME.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_Z_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_Z.Enter
        Call Form_Got_Focus(DAT_Z)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub CK_PF_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK_PF.CheckStateChanged
        ' Checked fixes the final pressure at 0: the clickable label is hidden, the plain label is
        ' shown, and the box is marked. Unchecking restores the clickable label.
        If CBool(CK_PF.CheckState) Then
            Call Set_Font_Underline(CALC_LBL_PF, 0)
            Call Set_Calc_Tip_(CALC_LBL_PF, 0, TT)
            CALC_LBL_PF.Visible = False
            LBL_PF.Visible = True
            DAT_PF.Text = Format(0, DEC(10).FORMAT_STR)
            Call Set_Calc(DAT_PF, 1, 0, TT)
        Else
            CALC_LBL_PF.Visible = True
            LBL_PF.Visible = False
            Call Set_Calc(DAT_PF, 0, 0, TT)
        End If
    End Sub

    Private Sub CK_PF_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_PF.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub CK_POUT_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK_POUT.CheckStateChanged
        ' Checked fixes the outlet pressure at 0 and marks the box; unchecking unmarks it without
        ' restoring an earlier value.
        If CBool(CK_POUT.CheckState) Then
            DAT_POUT.Text = Format(0, DEC(10).FORMAT_STR)
            Call Set_Calc(DAT_POUT, 1, 0, TT)
        Else
            Call Set_Calc(DAT_POUT, 0, 0, TT)
        End If
    End Sub

    Private Sub CK_POUT_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_POUT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub COMP_DoubleClick(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles COMP_PIPE.DoubleClick, COMP_VENT.DoubleClick
        ' A nonzero result from Comp_Edit returns early and skips Clear_Form.
        Dim KeyAscii As Integer = Comp_Edit(sender, 1, 1)
        If CBool(KeyAscii) Then Exit Sub
        Call Clear_Form()
    End Sub

    Private Sub COMP_SEG_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_PIPE.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub COMP_VENT_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_VENT.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_EUS_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TIMEUS_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TIMEUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_VOLUS_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_LST_EQ_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_EQ.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub

#End Region 'Private Functions

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' ********************************************************************************
        ' PURPOSE          : Calculate the Pressure or Volume Factor
        '   the sum of all the segments in the line.
        '
        ' Routines Called  : Clear_Form, Calculate
        '
        ' EVENT TRIGGERED  : CMD_CALC.Click
        ' ********************************************************************************
        Call Clear_Form()
        ' CALC_OK is set after Clear_Form and before Calculate.
        CALC_OK = 1
        Call Calculate()

    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' ********************************************************************************
        ' PURPOSE          : Close the form when finish the calculation.
        '
        ' EVENT TRIGGERED  : CMD_CANCEL.Click
        ' ********************************************************************************
        CANCEL_OK = 1

        ' CANCEL_OK is already 1 when Close runs.
        Call Close()

    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        ' ********************************************************************************
        ' Purpose          : Calls the clear sub to clear the screen & all variables
        '
        ' EVENT TRIGGERED  : CMD_CLEAR.Click
        ' ********************************************************************************
        Call Clear_All()
    End Sub

End Class
