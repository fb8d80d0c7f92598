Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' Runs one whole station calculation in four phases: read the list selections and base
    ''' conditions, check the entered pressures, call one solver chosen by the calculation mode,
    ''' then either clear the form or fill every result box, colour, percentage and limits-table
    ''' cell. Only the success and limit-warning paths (PROC_OK) reach the display code,
    ''' Calc_Design, Ck_Error and the CALC_DONE flag.
    ''' </summary>
    Private Sub Calculate()
#Enable Warning IDE0051 ' Remove unused private members
        Dim CG_CALC_DN As Single
        Dim CG_CALC_UP As Single
        Dim PIN_INT As Single
        Dim PIN_SPLY As Single
        ' Flow and its limit are Double, while the pressures are Single. QHR is divided by the
        ' flow unit factor for display, and QHR_LIMIT is only compared against QHR in the
        ' maximum-capacity modes.
        Dim QHR As Double
        Dim QHR_LIMIT As Double
        Dim PSET_UP As Single
        Dim PSET_DN As Single
        ' The two fail codes are filled by the solver and decide the text shown in the upstream
        ' and downstream operating-mode boxes near the end.
        Dim CALC_UP_FAIL As Short
        Dim CALC_DN_FAIL As Short
        Dim FLAG As Short
        Dim CALC_UP_VEL As Single
        Dim CALC_INT_VEL As Single
        Dim CALC_DN_VEL As Single
        Dim CALC_SOUT_VEL As Single
        Dim RESP_UP_VEL As Single
        Dim RESP_DN_VEL As Single
        Dim BASEPRES As Single
        Dim BASETEMP As Single
        Dim SGAS As Single
        Dim MU As Single
        Dim CPCV As Single
        Dim HV As Single
        Dim PATM_METHOD As Short
        Dim Z_METHOD As Short
        Dim PFACT_MAOP_UP As Single
        Dim PFACT_MAOP_INT As Single
        Dim PFACT_MAOP_DN As Single
        ' These pressures start at -99 before the solver runs, and every display step tests
        ' against that value, so a pressure the solver did not fill is never formatted.
        Dim P1_L As Single
        Dim P2L_L As Single
        Dim P2_L As Single
        Dim P3L_L As Single
        Dim P3_L As Single
        Dim P4_L As Single
        Dim FACT_QLIMIT As Single
        Dim UNITS_Q_S As String
        Dim OPER_MODE As Short
        Dim UNITS_UP_S As String
        Dim UNITS_DN_S As String
        Dim UNITS_INT_S As String
        ' Passed to the velocity-limit and MAOP colour helpers; it is 1 for calculation modes 1
        ' and 4 and 0 otherwise.
        Dim CALC_MODEL_USE As Short
        Dim MAOP_L As Single
        Dim CALCMAOP As Single
        Dim ROW_TOP As Short
        Dim ROW_CALC As Short
        Dim ROW_DIFF As Short
        Dim UNITS_VEL_S As String
        Dim FACT_VLIMIT As Single
        Dim CALC_VEL As Single
        Dim CALC_UP_TEMP As Single
        Dim CALC_INT_TEMP As Single
        Dim CALC_DN_TEMP As Single
        Dim UNITS_T_S As String
        Dim UNITS_STR As String
        Dim SUBTOTAL As Single
        Dim DIVRESULT As Single
        Dim PERCENTAGE As Single
        Dim CALC_PIN As Single
        Dim CALC_MAOP_UP As Single
        Dim CALC_MAOP_INT As Single
        Dim CALC_MAOP_DN As Single
        Dim CALC_MAOP_OUT As Single
        Dim FACT_PLIMIT As Short
        Dim PIN_REG As Single
        Dim REG_TYPE As Short
        Dim CALC_MODE As Short
        Dim CALC_CODE As Short
        Dim OPER_MODE_S As String = ""
        Dim PRP_FILE As String = ""

        ' Any runtime error jumps to ErrorHandler, which shows the error and ends the routine through
        ' EXIT_CALC, so CALC_DONE is not set and result boxes may hold a mix of new and earlier
        ' values.
        On Error GoTo ErrorHandler

        ' PREF(12) is stored in a Short, so under Option Strict Off a fractional preference value
        ' is converted implicitly before it is passed to every solver.
        FACT_PLIMIT = PREF(PREF_IDX_ALLOW_EMPTY)
        ' OPER_MODE drives both the set-pressure checks below and which boxes have their colours
        ' reset and compared after solving (values 0 to 3 appear here).
        OPER_MODE = FNCT_LIST.Get_List_Itemdata(LST_CONFIG)
        REG_TYPE = FNCT_LIST.Get_List_Itemdata(LST_MDL)
        If REG_TYPE < 0 Then  'nothing picked in LST_MDL (-1) counts as Intermediate (0)
            REG_TYPE = 0
        End If
        CALC_CODE = FNCT_LIST.Get_List_Itemdata(LST_CODE)
        ' Modes used below: 0 calls Calc_Normal, 1 calls Calc_Fail, 2 and 4 call Calc_Max_No_Vel
        ' with a last switch of 0 or 1, and 3 calls Calc_Max_Vel.
        CALC_MODE = FNCT_LIST.Get_List_Itemdata(LST_MODE)
        Select Case CALC_MODE
            Case 1, 4
                CALC_MODEL_USE = 1
            Case Else
                CALC_MODEL_USE = 0
        End Select
        ' The entered inlet pressure is multiplied by the factor for the upstream unit list; the
        ' display code later divides by the same factor. For example, text 60 with a factor of 1
        ' gives PIN_REG = 60.
        PIN_REG = FNCT_CVAL.CVal(DAT_PIN_S.Text) * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_PUS1.Text, 0)
        ' The base-condition values are read before any pressure check; a negative return stops
        ' the run at once and moves focus to the base-conditions button, leaving the previous
        ' results untouched.
        If FNCT_GP.Get_GP_Calc_Values(GP, BASEPRES, BASETEMP, SGAS, MU, CPCV, HV, PRP_FILE, PATM_METHOD, Z_METHOD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If
        'CALC PRESSURE
        MAOP_L = FNCT_CVAL.CVal(DAT_MAOPUP.Text)
        ' MAOP entries are checked in order (upstream, intermediate, downstream, outlet) and only
        ' negatives are rejected; zero is accepted and later shows a row of X in place of a
        ' percentage.
        If MAOP_L < 0 Then
            MsgBox("Unacceptable Upstream MAOP Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 7
            DAT_MAOPUP.Focus()
            FLAG = -99
            Exit Sub
        End If
        MAOP_L = FNCT_CVAL.CVal(DAT_MAOPINT.Text)
        If MAOP_L < 0 Then
            MsgBox("Unacceptable Intermediate MAOP Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 7
            DAT_MAOPINT.Focus()
            FLAG = -99
            Exit Sub
        End If
        MAOP_L = FNCT_CVAL.CVal(DAT_MAOPDN.Text)
        If MAOP_L < 0 Then
            MsgBox("Unacceptable Downstream MAOP Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 7
            DAT_MAOPDN.Focus()
            FLAG = -99
            Exit Sub
        End If
        MAOP_L = FNCT_CVAL.CVal(DAT_MAOPOUT.Text)
        If MAOP_L < 0 Then
            MsgBox("Unacceptable Outlet MAOP Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 7
            DAT_MAOPOUT.Focus()
            FLAG = -99
            Exit Sub
        End If
        ' The inlet pressure, unlike the MAOP values, must be strictly positive. Because PIN_REG
        ' is already converted, the test applies to the internal value.
        If PIN_REG <= 0 Then
            MsgBox("Unacceptable Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 1
            DAT_PIN_S.Focus()
            FLAG = -99
            Exit Sub
        End If

        PSET_UP = FNCT_CVAL.CVal(DAT_PSET_UP.Text) * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_PUS2.Text, 0)
        PSET_DN = FNCT_CVAL.CVal(DAT_PSET_DN.Text) * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_PUS3.Text, 0)

        'Prime Pressure Calc
        Select Case OPER_MODE
            ' Comparisons use "<", so an inlet pressure exactly equal to the set pressure passes.
            ' OPER_MODE 2 and any other value have no set-pressure check here.
            Case 0
                If PIN_REG < PSET_DN Then
                    MsgBox("Inlet Pressure Must Be Greater Than The Downstream Regulator Set Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 1
                    DAT_PIN_S.Focus()
                    FLAG = -99
                    Exit Sub
                End If
            Case 1
                If PIN_REG < PSET_UP Then
                    MsgBox("Inlet Pressure Must Be Greater Than The Upstream Regulator Set Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 1
                    DAT_PIN_S.Focus()
                    FLAG = -99
                    Exit Sub
                End If
            ' In OPER_MODE 3 the inlet check comes first; only after it passes is the upstream set
            ' pressure compared with the downstream one.
            Case 3
                If PIN_REG < PSET_DN Then
                    MsgBox("Inlet Pressure Must Be Greater Than The Downstream Regulator Set Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 1
                    DAT_PIN_S.Focus()
                    FLAG = -99
                    Exit Sub
                ElseIf PIN_REG < PSET_UP Then
                    MsgBox("Inlet Pressure Must Be Greater Than The Upstream Regulator Set Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 1
                    DAT_PIN_S.Focus()
                    FLAG = -99
                    Exit Sub
                ElseIf PSET_UP < PSET_DN Then
                    MsgBox("The Upstream Set Pressure Must Be Greater Than The Downstream Set Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TAB.SelectedIndex = 1
                    DAT_PSET_UP.Focus()
                    FLAG = -99
                    Exit Sub
                End If
        End Select

        'CALCULATE Towne Formulas
        P1_L = -99
        ' Temperatures below start at -999 rather than -99. The solver overwrites only the values
        ' it computes, so these markers let the display skip the rest.
        P2L_L = -99
        P2_L = -99
        P3L_L = -99
        P3_L = -99
        P4_L = -99
        CALC_UP_TEMP = -999
        CALC_INT_TEMP = -999
        CALC_DN_TEMP = -999

        ' Mode 1 uses Calc_Fail and its own table of return codes (mostly the -100 band); every
        ' other mode goes through the Select below and the shared table that follows it.
        If CALC_MODE <> 1 Then
            Select Case CALC_MODE
                Case 0
                    ' The display code reads the pressures, flow, velocities, temperatures,
                    ' capacity figures and fail codes after the call, so the solver is expected to
                    ' fill them; FLAG carries its status.
                    FLAG = Calc_Normal(OPER_MODE, PIN_REG, PSET_UP, PSET_DN, _
                                     P1_L, P2L_L, P2_L, P3L_L, P3_L, P4_L, QHR, QHR_LIMIT, _
                                     PIN_SPLY, PIN_INT, CG_CALC_UP, CG_CALC_DN, CALC_UP_FAIL, CALC_DN_FAIL, _
                                     CALC_UP_VEL, CALC_INT_VEL, CALC_DN_VEL, CALC_SOUT_VEL, RESP_UP_VEL, RESP_DN_VEL, _
                                     CALC_UP_TEMP, CALC_INT_TEMP, CALC_DN_TEMP, FACT_PLIMIT, _
                                     REG_TYPE, BASEPRES, BASETEMP, SGAS, MU, CPCV, PATM_METHOD)
                Case 2
                    ' Modes 2 and 4 use the same solver and differ only in the literal 0 or 1
                    ' passed after REG_TYPE.
                    FLAG = Calc_Max_No_Vel(OPER_MODE, PIN_REG, PSET_UP, PSET_DN, _
                                     P1_L, P2L_L, P2_L, P3L_L, P3_L, P4_L, QHR, QHR_LIMIT, _
                                     PIN_SPLY, PIN_INT, CG_CALC_UP, CG_CALC_DN, CALC_UP_FAIL, CALC_DN_FAIL, _
                                     CALC_UP_VEL, CALC_INT_VEL, CALC_DN_VEL, CALC_SOUT_VEL, RESP_UP_VEL, RESP_DN_VEL, _
                                     CALC_UP_TEMP, CALC_INT_TEMP, CALC_DN_TEMP, FACT_PLIMIT, _
                                     REG_TYPE, 0, BASEPRES, BASETEMP, SGAS, MU, CPCV, PATM_METHOD)
                Case 3
                    FLAG = Calc_Max_Vel(OPER_MODE, PIN_REG, PSET_UP, PSET_DN, _
                                     P1_L, P2L_L, P2_L, P3L_L, P3_L, P4_L, QHR, QHR_LIMIT, _
                                     PIN_SPLY, PIN_INT, CG_CALC_UP, CG_CALC_DN, CALC_UP_FAIL, CALC_DN_FAIL, _
                                     CALC_UP_VEL, CALC_INT_VEL, CALC_DN_VEL, CALC_SOUT_VEL, RESP_UP_VEL, RESP_DN_VEL, _
                                     CALC_UP_TEMP, CALC_INT_TEMP, CALC_DN_TEMP, FACT_PLIMIT, _
                                     REG_TYPE, BASEPRES, BASETEMP, SGAS, MU, CPCV, PATM_METHOD)
                Case 4
                    FLAG = Calc_Max_No_Vel(OPER_MODE, PIN_REG, PSET_UP, PSET_DN, _
                                     P1_L, P2L_L, P2_L, P3L_L, P3_L, P4_L, QHR, QHR_LIMIT, _
                                     PIN_SPLY, PIN_INT, CG_CALC_UP, CG_CALC_DN, CALC_UP_FAIL, CALC_DN_FAIL, _
                                     CALC_UP_VEL, CALC_INT_VEL, CALC_DN_VEL, CALC_SOUT_VEL, RESP_UP_VEL, RESP_DN_VEL, _
                                     CALC_UP_TEMP, CALC_INT_TEMP, CALC_DN_TEMP, FACT_PLIMIT, _
                                     REG_TYPE, 1, BASEPRES, BASETEMP, SGAS, MU, CPCV, PATM_METHOD)
                    ' Mode 4 keeps the model switch at 1 for the velocity-limit and MAOP colour
                    ' calls that follow.
                    CALC_MODEL_USE = 1
            End Select
            'CHECK CALCULATING SUCCESS FLAGS
            Select Case FLAG
                ' Return 1 and the limit warnings go to PROC_OK and still show results; the -1 to
                ' -6, -50 band, -60 and -9x codes show an error and go to PROC_ERROR, which clears
                ' the form.
                Case 1 'SUCCESS
                    GoTo PROC_OK
                Case -1
                    MsgBox("Calculation Error.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -2
                    MsgBox("Error Solving For Pressure & Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -4
                    MsgBox("Error Calculating Upstream Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -5
                    MsgBox("Error Calculating Pipe Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -6
                    MsgBox("Error Calculating Downstream Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -50
                    'CANNOT SOLVE FOR MAXIMUM CAPACITY
                    MsgBox("Error Calculating Maximum Upstream Regulator Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -51
                    'CANNOT SOLVE FOR MAXIMUM CAPACITY
                    MsgBox("Error Calculating Maximum Downstream Regulator Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -52
                    'CANNOT SOLVE FOR MAXIMUM CAPACITY
                    MsgBox("Insuficent Outlet Piping Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -53
                    'CANNOT SOLVE FOR MAXIMUM CAPACITY
                    MsgBox("Error Calculating Maximum Downstream Regulator Capacity - Minimum Differential Could Not Be Achieved.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -54
                    'CANNOT SOLVE FOR MAXIMUM CAPACITY
                    MsgBox("Error Calculating Maximum Upstream Regulator Capacity - Minimum Differential Could Not Be Achieved.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -60
                    'CANNOT SOLVE FOR MAXIMUM CAPACITY
                    MsgBox("This Calculation Does Not Support Regulators With Table Based Sizing - The Calculation Cannot Be Completed.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -93
                    MsgBox("Error Reading Downstream Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -94
                    MsgBox("Error Reading Outlet Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -95
                    MsgBox("Error Reading Downstream Regulator Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -96
                    MsgBox("Error Reading Intermediate Piping Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -97
                    MsgBox("Error Reading Upstream Regulator Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -98
                    MsgBox("Error Reading Supply Piping Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                ' -99 clears the form without showing any message from this routine.
                Case -99
                    GoTo PROC_ERROR
                ' These limit codes show a warning but still display the solved values, so the
                ' user can see where the station ran short.
                Case -121, -13
                    MsgBox("Insufficent Minimum Differential For Downstream Regulator.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -120
                    MsgBox("Insufficent Minimum Differential For Upstream Regulator.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -23, -14
                    MsgBox("Insuficent Downstream Regulator Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -22
                    MsgBox("Insufficent Downstream Piping Capacity - Minimum Downstream Differential Cannot Be Met.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -33
                    MsgBox("Insufficent Downstream Piping Capacity - Minimum Downstream Differential Cannot Be Met.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -32, -12
                    MsgBox("Insufficent Intermediate Piping Capacity - Minimum Downstream Differential Cannot Be Met.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -24
                    MsgBox("Insufficent Intermediate Piping Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -20, -10
                    MsgBox("Insufficent Supply Piping Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -30
                    MsgBox("Insufficent Supply Piping Capacity - Minimum Upstream Differential Cannot Be Met.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -31
                    MsgBox("Insufficent Upstream Regulator Capacity - Upstream Set Pressure Cannot Be Maintained.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -21, -11
                    MsgBox("Insufficent Upstream Regulator Capacity - Minimum Downstream Differential Cannot Be Met.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                ' The codes listed here have no action of their own and fall through to the
                ' unknown-error message below.
                Case -59, -58, -57, -56, -55, -29, -28, -27, -26, -25, -19, -18, -17, -16, -15, -9, -8, -7, -3, 0
            End Select
            ' Reached for any FLAG that did not jump, including 0 and the codes listed above.
            ' Execution then passes the End If into PROC_ERROR, so the form is cleared.
            MsgBox("Unknown Calculation Error.", MsgBoxStyle.Critical, "LantaNia Error...")
        Else
            CALC_MODEL_USE = 1
            ' Calc_Fail takes the same argument list as Calc_Normal; its warnings use the -100
            ' band, but -120 and -121 keep the same meaning as in the other solvers.
            FLAG = Calc_Fail(OPER_MODE, PIN_REG, PSET_UP, PSET_DN, _
                             P1_L, P2L_L, P2_L, P3L_L, P3_L, P4_L, QHR, QHR_LIMIT, _
                             PIN_SPLY, PIN_INT, CG_CALC_UP, CG_CALC_DN, CALC_UP_FAIL, CALC_DN_FAIL, _
                             CALC_UP_VEL, CALC_INT_VEL, CALC_DN_VEL, CALC_SOUT_VEL, RESP_UP_VEL, RESP_DN_VEL, _
                             CALC_UP_TEMP, CALC_INT_TEMP, CALC_DN_TEMP, FACT_PLIMIT, _
                             REG_TYPE, BASEPRES, BASETEMP, SGAS, MU, CPCV, PATM_METHOD)
            Select Case FLAG
                Case 1 'SUCCESS
                    GoTo PROC_OK
                Case -1
                    MsgBox("Calculation Error.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -2
                    MsgBox("Error Solving For Pressure & Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -4
                    MsgBox("Error Calculating Upstream Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -5
                    MsgBox("Error Calculating Pipe Flow Rate Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -6
                    MsgBox("Error Calculating Downstream Regulator Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -60
                    MsgBox("This Calculation Does Not Support Regulators With Table Based Sizing - The Calculation Cannot Be Completed.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -93
                    MsgBox("Error Reading Downstream Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -94
                    MsgBox("Error Reading Outlet Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -95
                    MsgBox("Error Reading Downstream Regulator Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -96
                    MsgBox("Error Reading Intermediate Piping Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -97
                    MsgBox("Error Reading Upstream Regulator Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -98
                    MsgBox("Error Reading Supply Piping Data Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_ERROR
                Case -99
                    GoTo PROC_ERROR
                Case -101
                    MsgBox("Insufficent Downstream Regulator Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -113
                    MsgBox("Insufficent Downstream Regulator Or Piping Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -104, -102
                    MsgBox("Cannot Achieve Upstream Minimum Differential Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -112
                    MsgBox("Cannot Achieve Downstream Minimum Differential Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -110
                    MsgBox("Insufficent Supply Piping Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -111, -106
                    MsgBox("Insufficent Upstream Regulator Capacity.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -120
                    MsgBox("Insufficent Minimum Differential For Upstream Regulator.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                Case -121
                    MsgBox("Insufficent Minimum Differential For Downstream Regulator.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo PROC_OK
                ' As in the other table, these codes do nothing here and lead to the unknown-error
                ' message and then to PROC_ERROR.
                Case -119, -118, -117, -116, -115, -114, -109, -108, -107, -105, -103, -100
            End Select
            MsgBox("Unknown Calculation Error.", MsgBoxStyle.Critical, "LantaNia Error...")
        End If

' Reached by GoTo or by falling through after an unknown code. The routine ends after Clear_Form,
' so no display, Ck_Error or CALC_DONE update happens.
PROC_ERROR:
        Call Clear_Form()
        Exit Sub

' Display phase. Each section's internal pressures are divided by that section's unit factor: the
' upstream list for P1, the intermediate list for P2 and P2L, and the downstream list for P3, P3L
' and P4.
PROC_OK:

        'CALCULATE UNIT CONVERSION FACTORS
        'CALC PRESSURE
        UNITS_UP_S = UNIT_LST_PUS1.Text
        ' Each unit label gets a leading space after its factor is read, so it can be appended
        ' directly to a formatted number.
        PFACT_MAOP_UP = FNCT_CALCFACT.Calc_Fact("PUS", UNITS_UP_S, 0)
        UNITS_UP_S = " " & UNITS_UP_S
        UNITS_INT_S = UNIT_LST_PUS2.Text
        PFACT_MAOP_INT = FNCT_CALCFACT.Calc_Fact("PUS", UNITS_INT_S, 0)
        UNITS_INT_S = " " & UNITS_INT_S
        UNITS_DN_S = UNIT_LST_PUS3.Text
        PFACT_MAOP_DN = FNCT_CALCFACT.Calc_Fact("PUS", UNITS_DN_S, 0)
        UNITS_DN_S = " " & UNITS_DN_S

        'CALC FLOW
        UNITS_Q_S = UNIT_LST_QUS.Text
        ' For example, QHR 1000 with a flow factor of 1000 displays as 1 in the selected unit.
        FACT_QLIMIT = FNCT_CALCFACT.Calc_Fact("QUS", UNITS_Q_S, 0)
        UNITS_Q_S = " " & UNITS_Q_S

        'CALC VELOCITY
        UNITS_VEL_S = UNIT_LST_VELUS.Text
        FACT_VLIMIT = FNCT_CALCFACT.Calc_Fact("VELUS", UNITS_VEL_S, 0)
        UNITS_VEL_S = " " & UNITS_VEL_S

        'CALC TEMPERATURE
        UNITS_T_S = UNIT_LST_TUS.Text

        'Set color flags for PRIME REGULATOR
        Select Case OPER_MODE
            ' Before any comparison sets new colours, the inlet and outlet boxes along the line
            ' take DAT_POUT_S's current colour. Modes 1 and 2 reset only the upstream inlet box,
            ' and mode 3 resets none.
            Case 0
                'MOVE INITIAL PRESSURE TO REGULATOR BOX AND SET COLOR BLACK
                DAT_PIN_UP.ForeColor = DAT_POUT_S.ForeColor
                DAT_POUT_UP.ForeColor = DAT_POUT_S.ForeColor
                DAT_PIN_I.ForeColor = DAT_POUT_S.ForeColor
                DAT_POUT_I.ForeColor = DAT_POUT_S.ForeColor
                DAT_PIN_DN.ForeColor = DAT_POUT_S.ForeColor
            Case 1, 2
                DAT_PIN_UP.ForeColor = DAT_POUT_S.ForeColor
        End Select
        'CALCULATE PRIME REGULATOR DATA
        'INITIAL PREGSURE
        If P1_L <> -99 Then
            ' The supply outlet colour compares the pressure needed downstream plus PIN_SPLY
            ' against P1_L. REG_TYPE 1 uses P3L_L and other types use P2L_L; for example P2L_L 40
            ' and PIN_SPLY 5 compare 45 against P1_L.
            If REG_TYPE = 1 Then
                If P3L_L <> -99 Then
                    DAT_POUT_S.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(P3L_L + PIN_SPLY, P1_L, 0))
                End If
            Else
                If P2L_L <> -99 Then
                    DAT_POUT_S.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(P2L_L + PIN_SPLY, P1_L, 0))
                End If
            End If
            ' The text is set whenever P1_L was solved, even when the colour step above was
            ' skipped because the other pressure was not.
            DAT_POUT_S.Text = Format((P1_L / PFACT_MAOP_UP), FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_UP_S
        End If
        ' Flow is always written, even if the solver left QHR at its default.
        DAT_Q_S.Text = Format((QHR / FACT_QLIMIT), FNCT_DEC.DEC(6).FORMAT_STR) & UNITS_Q_S
        ' The velocity limit is computed from the elevation, this section's temperature, the gas
        ' gravity and the model switch. The solver temperature is converted from the "R" unit code
        ' to the selected temperature unit.
        If CALC_UP_TEMP <> -999 Then
            CALC_VEL = FNCT_CALC.Calc_Velocity_Limit(CPCV, CALC_UP_TEMP, SGAS, CALC_MODEL_USE, 0)
            DAT_VEL_S.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(CALC_UP_VEL, CALC_VEL, 0))
            DAT_VEL_S.Text = Format(CALC_UP_VEL / FACT_VLIMIT, FNCT_DEC.DEC(14).FORMAT_STR)
            DAT_TF_S.Text = Format(FNCT_CALCFACT.Calc_T("R", UNITS_T_S, CALC_UP_TEMP), FNCT_DEC.DEC(13).FORMAT_STR) & " " & UNITS_T_S
        End If
        ' Both pressures must be solved before the upstream regulator outlet is coloured: P3L_L
        ' plus PIN_INT is compared against P2L_L.
        If (P3L_L <> -99) And (P2L_L <> -99) Then
            DAT_POUT_UP.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(P3L_L + PIN_INT, P2L_L, 0))
        End If
        If P2L_L <> -99 Then
            DAT_POUT_UP.Text = Format((P2L_L / PFACT_MAOP_INT), FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_INT_S
        End If
        ' SET COLORS OF INTERMEDIATE TEXT BOXES THE SAME AS UPSTREAM
        DAT_PIN_I.ForeColor = DAT_POUT_UP.ForeColor
        DAT_POUT_I.ForeColor = DAT_POUT_UP.ForeColor
        DAT_PIN_DN.ForeColor = DAT_POUT_UP.ForeColor
        ''CALCULATE UPSTREAM STATION DATA
        'INLET PRESSURE
        DAT_PIN_UP.Text = DAT_POUT_S.Text
        DAT_Q_UP.Text = DAT_Q_S.Text
        'VELOCITY
        If RESP_UP_VEL < 0 Then
            ' A negative response velocity from the solver means it was not computed, so a marker
            ' is shown in place of a number.
            DAT_VEL_UP.Text = "*N/C*"
        Else
            If CALC_INT_TEMP <> -999 Then
                CALC_VEL = FNCT_CALC.Calc_Velocity_Limit(CPCV, CALC_INT_TEMP, SGAS, CALC_MODEL_USE, 0)
                DAT_VEL_UP.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(RESP_UP_VEL, CALC_VEL, 0))
                DAT_VEL_UP.Text = Format(RESP_UP_VEL / FACT_VLIMIT, FNCT_DEC.DEC(14).FORMAT_STR) & UNITS_VEL_S
            End If
        End If
        'TEMPERATURE
        If CALC_INT_TEMP <> -999 Then
            DAT_T_UP.Text = Format(FNCT_CALCFACT.Calc_T("R", UNITS_T_S, CALC_INT_TEMP), FNCT_DEC.DEC(13).FORMAT_STR) & " " & UNITS_T_S
        End If

        'CG
        DAT_CGCALC_UP.Text = Format(CG_CALC_UP, FNCT_DEC.DEC(40).FORMAT_STR)
        ' Ratio of the calculated to the rated coefficient as a percentage; for example 500
        ' against a rated 1000 shows 50 with the DEC(35) format and a percent sign.
        If FNCT_CVAL.CVal(DAT_CGRATE_UP.Text) <> 0 Then
            DAT_RATIO_UP.Text = Format((CG_CALC_UP / FNCT_CVAL.CVal(DAT_CGRATE_UP.Text)) * 100.0R, FNCT_DEC.DEC(35).FORMAT_STR) & "%"
        Else
            DAT_RATIO_UP.Text = "N/C"
        End If

        ''CALCULATE INTERMEDIATE REGULATOR DATA
        'INITIAL PRESSURE
        If (P3L_L <> -99) And (P2_L <> -99) Then
            ' The intermediate outlet uses P2_L, which the solver returns apart from P2L_L,
            ' against the same P3L_L plus PIN_INT requirement.
            DAT_POUT_I.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(P3L_L + PIN_INT, P2_L, 0))
        End If
        If P2_L <> -99 Then
            DAT_POUT_I.Text = Format((P2_L / PFACT_MAOP_INT), FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_INT_S
        End If
        ' SET COLORS OF DOWNSTREAM BOXES THE SAME AS INTERMEDIATE
        DAT_PIN_DN.ForeColor = DAT_POUT_I.ForeColor

        'CALCULATE INTERMEDIATE STATION DATA
        DAT_PIN_I.Text = DAT_POUT_UP.Text
        DAT_Q_I.Text = DAT_Q_S.Text
        'VELOCITY
        If CALC_INT_TEMP <> -999 Then
            CALC_VEL = FNCT_CALC.Calc_Velocity_Limit(CPCV, CALC_INT_TEMP, SGAS, CALC_MODEL_USE, 0)
            DAT_VEL_I.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(CALC_INT_VEL, CALC_VEL, 0))
            DAT_VEL_I.Text = Format(CALC_INT_VEL / FACT_VLIMIT, FNCT_DEC.DEC(14).FORMAT_STR) & UNITS_VEL_S
            DAT_TF_I.Text = Format(FNCT_CALCFACT.Calc_T("R", UNITS_T_S, CALC_INT_TEMP), FNCT_DEC.DEC(13).FORMAT_STR) & " " & UNITS_T_S
        End If
        ' Copies the intermediate outlet text into the downstream regulator inlet, continuing the
        ' displayed chain.
        DAT_PIN_DN.Text = DAT_POUT_I.Text

        'CALCULATE DOWNSTREAM REGULATOR DATA
        'OUTLET PREGSURE
        Select Case OPER_MODE
            ' The downstream regulator outlet is coloured by comparing a set pressure with P3L_L:
            ' PSET_DN in modes 0 and 2 and PSET_UP in mode 1. In mode 3 both boxes keep their
            ' current colour.
            Case 0, 2
                If P3L_L <> -99 Then
                    DAT_POUT_DN.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(PSET_DN, P3L_L, 0))
                End If
                DAT_PIN_O.ForeColor = DAT_POUT_DN.ForeColor
            Case 1
                If P3L_L <> -99 Then
                    'SET COLOR OF OUTLET PRESSURE
                    DAT_POUT_DN.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(PSET_UP, P3L_L, 0))
                End If
                DAT_PIN_O.ForeColor = DAT_POUT_DN.ForeColor
        End Select
        'VELOCITY
        If RESP_DN_VEL < 0 Then
            ' As upstream, a negative response velocity is shown as not computed and no limit
            ' colour is applied.
            DAT_VEL_DN.Text = "*N/C*"
        Else
            If CALC_DN_TEMP <> -999 Then
                CALC_VEL = FNCT_CALC.Calc_Velocity_Limit(CPCV, CALC_DN_TEMP, SGAS, CALC_MODEL_USE, 0)
                DAT_VEL_DN.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(RESP_DN_VEL, CALC_VEL, 0))
                DAT_VEL_DN.Text = Format(RESP_DN_VEL / FACT_VLIMIT, FNCT_DEC.DEC(14).FORMAT_STR) & UNITS_VEL_S
            End If
        End If
        'OUTLET PRESSURE
        If P3L_L <> -99 Then
            ' The downstream outlet text is the solved P3L_L in the downstream units; the
            ' downstream station inlet box below copies this text.
            DAT_POUT_DN.Text = Format((P3L_L / PFACT_MAOP_DN), FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_DN_S
        End If
        'FLOW
        DAT_Q_DN.Text = DAT_Q_S.Text
        'TEMPERATURE
        If CALC_DN_TEMP <> -999 Then
            DAT_T_DN.Text = Format(FNCT_CALCFACT.Calc_T("R", UNITS_T_S, CALC_DN_TEMP), FNCT_DEC.DEC(13).FORMAT_STR) & " " & UNITS_T_S
        End If

        'CG
        DAT_CGCALC_DN.Text = Format(CG_CALC_DN, FNCT_DEC.DEC(40).FORMAT_STR)
        ' Same percentage as the upstream coefficient ratio, using the downstream rated value from
        ' its text box.
        If FNCT_CVAL.CVal(DAT_CGRATE_DN.Text) <> 0 Then
            DAT_RATIO_DN.Text = Format((CG_CALC_DN / FNCT_CVAL.CVal(DAT_CGRATE_DN.Text)) * 100.0R, FNCT_DEC.DEC(35).FORMAT_STR) & "%"
        Else
            DAT_RATIO_DN.Text = "N/C"
        End If

        ''CALCULATE DOWNSTREAM STATION DATA
        'INLET PRESSURE
        DAT_PIN_D.Text = DAT_POUT_DN.Text
        ''CALCULATING OUTLET REGULATOR
        'OUTLET PRESURE
        If P3_L <> -99 Then
            ' Unlike the other colour calls, this one passes 0 as the comparison value and 1 as
            ' the last argument, so P3_L is checked against zero, not against a limit.
            DAT_POUT_D.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(0, P3_L, 1))
            DAT_POUT_D.Text = Format((P3_L / PFACT_MAOP_DN), FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_DN_S
        End If
        DAT_Q_D.Text = DAT_Q_S.Text
        'VELOCITY
        If CALC_DN_TEMP <> -999 Then
            CALC_VEL = FNCT_CALC.Calc_Velocity_Limit(CPCV, CALC_DN_TEMP, SGAS, CALC_MODEL_USE, 0)
            DAT_VEL_D.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(CALC_DN_VEL, CALC_VEL, 0))
            DAT_VEL_D.Text = Format(CALC_DN_VEL / FACT_VLIMIT, FNCT_DEC.DEC(14).FORMAT_STR) & UNITS_VEL_S
            DAT_TF_D.Text = Format(FNCT_CALCFACT.Calc_T("R", UNITS_T_S, CALC_DN_TEMP), FNCT_DEC.DEC(13).FORMAT_STR) & " " & UNITS_T_S
        End If

        ''CALCULATE OUTLET STATION DATA
        'INLET PRESSURE
        DAT_PIN_O.Text = DAT_POUT_D.Text
        'OUTLET PREGSURE
        If P3_L <> -99 Then
            ' The outlet box colour follows P3_L while its text shows P4_L, and each is gated by
            ' its own -99 test.
            DAT_POUT_O.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(0, P3_L, 1))
        End If
        If P4_L <> -99 Then
            DAT_POUT_O.Text = Format((P4_L / PFACT_MAOP_DN), FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_DN_S
        End If
        'FLOW
        DAT_Q_O.Text = DAT_Q_S.Text
        'VELOCITY
        If CALC_DN_TEMP <> -999 Then
            CALC_VEL = FNCT_CALC.Calc_Velocity_Limit(CPCV, CALC_DN_TEMP, SGAS, CALC_MODEL_USE, 0)
            DAT_VEL_O.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(CALC_SOUT_VEL, CALC_VEL, 0))
            DAT_VEL_O.Text = Format(CALC_SOUT_VEL / FACT_VLIMIT, FNCT_DEC.DEC(14).FORMAT_STR) & UNITS_VEL_S
            ' The outlet section has no temperature of its own, so the downstream temperature is
            ' used for its velocity limit and display.
            DAT_TF_O.Text = Format(FNCT_CALCFACT.Calc_T("R", UNITS_T_S, CALC_DN_TEMP), FNCT_DEC.DEC(13).FORMAT_STR) & " " & UNITS_T_S
        End If

        ''CALCULATE OPERATING CONDITION DATA
        DAT_MAXCAP.ForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
        ' The capacity box starts at the default colour each run. In modes 2 and 3 it turns to the
        ' &HFF colour when the solved flow is below QHR_LIMIT, and shows the outlet flow text,
        ' units included.
        Select Case CALC_MODE
            Case 2, 3
                If QHR < QHR_LIMIT Then
                    DAT_MAXCAP.ForeColor = FNCT_COLOR.Set_VB_Color(&HFF)
                End If
                DAT_MAXCAP.Text = DAT_Q_O.Text
                DAT_REQCAP.Text = Format(FNCT_CVAL.CVal(DAT_QREQ.Text), FNCT_DEC.DEC(6).FORMAT_STR) & " " & UNIT_LST_QUS.Text
            Case 4
                DAT_MAXCAP.Text = DAT_Q_O.Text
                DAT_REQCAP.Text = "*Not Calculated*"
            Case Else
                DAT_MAXCAP.Text = "*Not Calculated*"
                DAT_REQCAP.Text = Format(FNCT_CVAL.CVal(DAT_QREQ.Text), FNCT_DEC.DEC(6).FORMAT_STR) & " " & UNIT_LST_QUS.Text
        End Select

        'Set MAOP COLOR FUNCTION

        'CALC UPSTREAM MAOP COLORS
        MAOP_L = FNCT_CVAL.CVal(DAT_MAOPUP.Text)
        ' The MAOP converted to internal units is kept only for Calc_Design; the colour, text and
        ' percentage below use the raw number as entered.
        CALC_MAOP_UP = MAOP_L * PFACT_MAOP_UP
        ' The upstream row compares against the entered inlet pressure; CALC_PIN is its
        ' internal-unit copy for Calc_Design. This colour call passes 0 as the model switch, while
        ' the other three sections pass CALC_MODEL_USE.
        CALCMAOP = FNCT_CVAL.CVal(DAT_PIN_S.Text)
        CALC_PIN = CALCMAOP * PFACT_MAOP_UP
        ROW_TOP = 127
        ROW_CALC = 128
        ROW_DIFF = 129
        UNITS_STR = " " & UNITS_MAOP1.Text
        DAT_ALLOWUP.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(MAOP_L, CALCMAOP, 0, CALC_CODE))
        DAT_ALLOWUP.Text = Format(MAOP_L, FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_STR
        DAT_CALCUP.ForeColor = DAT_ALLOWUP.ForeColor
        DAT_CALCUP.Text = Format(CALCMAOP, FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_STR
        DAT_PMAOPUP.ForeColor = DAT_ALLOWUP.ForeColor
        ' Percent of MAOP in the entered units, for example 60 against 100 gives 60. A zero MAOP
        ' skips the division and fills the box with X.
        If MAOP_L > 0 Then
            DAT_PMAOPUP.Text = Format(((CALCMAOP / MAOP_L) * 100), FNCT_DEC.DEC(10).FORMAT_STR)
        Else
            DAT_PMAOPUP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        'CALC INTERMEDIATE MAOP COLORS
        MAOP_L = FNCT_CVAL.CVal(DAT_MAOPINT.Text)
        CALC_MAOP_INT = MAOP_L * PFACT_MAOP_INT
        ' The intermediate pressure is read back from the displayed inlet text, so it carries the
        ' DEC(10) rounding and the section's display units. If P2L_L was not solved, the box keeps
        ' its earlier text.
        CALCMAOP = FNCT_CVAL.CVal(DAT_PIN_I.Text)
        ROW_TOP = 130
        ROW_CALC = 131
        ROW_DIFF = 132
        UNITS_STR = " " & UNITS_MAOP2.Text
        DAT_ALLOWINT.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(MAOP_L, CALCMAOP, CALC_MODEL_USE, CALC_CODE))
        DAT_ALLOWINT.Text = Format(MAOP_L, FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_STR
        DAT_CALCINT.ForeColor = DAT_ALLOWINT.ForeColor
        DAT_CALCINT.Text = Format(CALCMAOP, FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_STR
        DAT_PMAOPINT.ForeColor = DAT_ALLOWINT.ForeColor
        If MAOP_L > 0 Then
            DAT_PMAOPINT.Text = Format(((CALCMAOP / MAOP_L) * 100), FNCT_DEC.DEC(10).FORMAT_STR)
        Else
            DAT_PMAOPINT.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        'CALC DOWNSTEAM MAOP COLORS
        MAOP_L = FNCT_CVAL.CVal(DAT_MAOPDN.Text)
        CALC_MAOP_DN = MAOP_L * PFACT_MAOP_DN
        ' The downstream MAOP row uses the downstream station inlet text, which holds P3L_L as
        ' displayed.
        CALCMAOP = FNCT_CVAL.CVal(DAT_PIN_D.Text)
        ROW_TOP = 133
        ROW_CALC = 134
        ROW_DIFF = 135
        UNITS_STR = " " & UNITS_MAOP3.Text
        DAT_ALLOWDN.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(MAOP_L, CALCMAOP, CALC_MODEL_USE, CALC_CODE))
        DAT_ALLOWDN.Text = Format(MAOP_L, FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_STR
        DAT_CALCDN.ForeColor = DAT_ALLOWDN.ForeColor
        DAT_CALCDN.Text = Format(CALCMAOP, FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_STR
        DAT_PMAOPDN.ForeColor = DAT_ALLOWDN.ForeColor
        If MAOP_L > 0 Then
            DAT_PMAOPDN.Text = Format(((CALCMAOP / MAOP_L) * 100), FNCT_DEC.DEC(10).FORMAT_STR)
        Else
            DAT_PMAOPDN.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        'CALC OUTLET MAOP COLORS
        MAOP_L = FNCT_CVAL.CVal(DAT_MAOPOUT.Text)
        CALC_MAOP_OUT = MAOP_L * PFACT_MAOP_DN
        ' The outlet MAOP row uses the outlet inlet text, which holds P3_L as displayed, and it is
        ' converted with the downstream unit factor.
        CALCMAOP = FNCT_CVAL.CVal(DAT_PIN_O.Text)
        ROW_TOP = 152
        ROW_CALC = 153
        ROW_DIFF = 154
        UNITS_STR = " " & UNITS_MAOP4.Text
        DAT_ALLOWOUT.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_MAOP_Color(MAOP_L, CALCMAOP, CALC_MODEL_USE, CALC_CODE))
        DAT_ALLOWOUT.Text = Format(MAOP_L, FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_STR
        DAT_CALCOUT.ForeColor = DAT_ALLOWOUT.ForeColor
        DAT_CALCOUT.Text = Format(CALCMAOP, FNCT_DEC.DEC(10).FORMAT_STR) & UNITS_STR
        DAT_PMAOPOUT.ForeColor = DAT_ALLOWOUT.ForeColor
        If MAOP_L > 0 Then
            DAT_PMAOPOUT.Text = Format(((CALCMAOP / MAOP_L) * 100), FNCT_DEC.DEC(10).FORMAT_STR)
        Else
            DAT_PMAOPOUT.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        'DETERMINE OPERATING MODE
        Select Case CALC_UP_FAIL
            ' Only codes 0, 1, 2, 3, 98 and 99 set new text. Any other code leaves the string as
            ' it was: empty for the upstream box, or the upstream text for the downstream box.
            Case 0
                OPER_MODE_S = "*Not Calculated*"
            Case 1
                OPER_MODE_S = "Sub-Sonic - Normal Flow"
            Case 2
                OPER_MODE_S = "Sonic - Critical Flow"
            Case 3
                OPER_MODE_S = "Over Capacity!!!"
            Case 98
                OPER_MODE_S = "Monitoring Wide-Open"
            Case 99
                OPER_MODE_S = "Failed Wide-Open"
        End Select

        ' OPER_MODE_S is reused as a scratch string here and through the limits table below.
        DAT_MODE_UP.Text = OPER_MODE_S

        Select Case CALC_DN_FAIL
            Case 0
                OPER_MODE_S = "*Not Calculated*"
            Case 1
                OPER_MODE_S = "Sub-Sonic - Normal Flow"
            Case 2
                OPER_MODE_S = "Sonic - Critical Flow"
            Case 3
                OPER_MODE_S = "Over Capacity!!!"
            Case 98
                OPER_MODE_S = "Monitoring Wide-Open"
            Case 99
                OPER_MODE_S = "Failed Wide-Open"
        End Select

        DAT_MODE_DN.Text = OPER_MODE_S

        'CALC % OF LIMIT
        'MONITOR BOX
        With GRD_LIMITS
            ' Row 0 is flow. Column 2 holds the limit, 3 the value, 4 the units and 5 the
            ' percentage. Modes above 1 take the number from the capacity text and the rest take
            ' the required flow as typed.
            If CALC_MODE > 1 Then
                OPER_MODE_S = FNCT_APP.Get_Val_From_Str(DAT_MAXCAP.Text)
            Else
                OPER_MODE_S = DAT_QREQ.Text
            End If
            .Rows(0).Cells(3).Value = OPER_MODE_S
            DIVRESULT = FNCT_CVAL.CVal(OPER_MODE_S)
            SUBTOTAL = FNCT_CVAL.CVal(CStr(.Rows(0).Cells(2).Value))
            If SUBTOTAL <> 0 Then
                ' For example, a limit of 2000 and a value of 1500 give 75.00. A zero or
                ' unreadable limit shows N/C instead of dividing.
                PERCENTAGE = (DIVRESULT / SUBTOTAL) * 100
                OPER_MODE_S = Format(PERCENTAGE, "0.00")
            Else
                OPER_MODE_S = "N/C"
            End If
            .Rows(0).Cells(5).Value = OPER_MODE_S
            .Rows(0).Cells(4).Value = UNIT_LST_QUS.Text
            'UPSTREAM REGULATOR
            OPER_MODE_S = FNCT_APP.Get_Val_From_Str(DAT_CALCUP.Text)
            .Rows(1).Cells(3).Value = OPER_MODE_S
            DIVRESULT = FNCT_CVAL.CVal(OPER_MODE_S)
            SUBTOTAL = FNCT_CVAL.CVal(CStr(.Rows(1).Cells(2).Value))
            If SUBTOTAL <> 0 Then
                PERCENTAGE = (DIVRESULT / SUBTOTAL) * 100
                OPER_MODE_S = Format(PERCENTAGE, "0.00")
            Else
                OPER_MODE_S = "N/C"
            End If
            .Rows(1).Cells(5).Value = OPER_MODE_S
            .Rows(1).Cells(4).Value = UNIT_LST_PUS1.Text
            'DOWNSTREAM REGULATOR
            OPER_MODE_S = FNCT_APP.Get_Val_From_Str(DAT_CALCDN.Text)
            .Rows(2).Cells(3).Value = OPER_MODE_S
            DIVRESULT = FNCT_CVAL.CVal(OPER_MODE_S)
            SUBTOTAL = FNCT_CVAL.CVal(CStr(.Rows(2).Cells(2).Value))
            If SUBTOTAL <> 0 Then
                PERCENTAGE = (DIVRESULT / SUBTOTAL) * 100
                OPER_MODE_S = Format(PERCENTAGE, "0.00")
            Else
                OPER_MODE_S = "N/C"
            End If
            .Rows(2).Cells(5).Value = OPER_MODE_S
            .Rows(2).Cells(4).Value = UNIT_LST_PUS3.Text
        End With

        'DESIGN MODE
        If (P2L_L <> -99) And (P3L_L <> -99) And (P3_L <> -99) Then
            ' Design checks run only when all three key pressures were solved, and they get
            ' internal-unit values: the converted inlet pressure and the four converted MAOPs.
            Call Calc_Design(CALC_PIN, P2L_L, P3L_L, P3_L, CALC_MAOP_UP, CALC_MAOP_INT, CALC_MAOP_DN, CALC_MAOP_OUT)
        End If

        ' Runs only after every result box and table cell has been filled on the PROC_OK path.
        Call Ck_Error()

        ' Set only on a run that reaches this point; aborts, PROC_ERROR and runtime errors leave
        ' CALC_DONE as it was. The ampersand in the caption marks the button's access key.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

EXIT_CALC:
        Exit Sub

ErrorHandler:
        ' The error is shown, then Resume clears it and ends the routine, skipping the
        ' completion flag and caption update.
        MsgBox("Calculation Error - " & Err.Description, MsgBoxStyle.Critical, "LantaNia Error...")
        Resume EXIT_CALC
    End Sub
End Class
