Option Strict Off
Option Explicit On
''' <summary>
''' Form that solves one of flow diameter (or flow area), flow rate, static pressure or flow
''' velocity from the others. Clicking a red label makes its Tag the calculated item (CALC_ITEM),
''' and Calculate writes the result back into that label's data control. Clear_Form marks results
''' stale after any edit. CK_Calc recalculates on Enter once Calculate has been clicked. Save_Data,
''' Get_GC50, Get_GC60 and File_Router write and read one line-ordered file layout, so their read
''' and write order must stay matched.
''' </summary>
Friend Class CalcVelocity
	Inherits System.Windows.Forms.Form
	
    'GC60 VERSION
	
	'************************************************************************
	'
	'   VELOCITY.FRM
	'
	'   09.29.08    CORRECTED QUIET NAN ERROR
	'
    '   03.22.2013  RESTRUCTURED MENU & CONTROL NAMES.
    '   04.22.2013  ADDED ROUTINE TO CONVERTED LEGACY STORED UNIT CODES.
    '   05.17.2013  ENHANCED S(), X(), & LOADFORM() ROUTINES.
    '   07.02.2013  CONVERTED PDF ROUTINES TO DLL.
    '   10.22.2013  ENHANCED THE SET_PATM() ROUTINE.
    '   01.22.2014  ADDED REFERENCE REQUIREMENTS SYSTEM.
    '   02.11.2014  EXPANDED SHARED ROUTINES.
    '   10.09.2014  EXPANDED PRINT ROUTINES & ENHANCED ZF & ZB VALUES.
    '   03.03.2015  RE-ALIGNED CONTROLS FOR CONSISTENCY FOR PRINTING & FILE READS.
    '   08.03.2015  ENHANCED FILE I/O ROUTINES.
    '   04.10.2017  ENHANCED GP ROUTINES.
    '
	'************************************************************************
	
	'------------------------------------------------------------------------
	' INDIVIDUAL FILE CONTROL INFORMATION...
	'------------------------------------------------------------------------
	
	'************************************************************************
    Private CALC_ITEM As Short 'ITEM TO CALCULATE (0 = SIZE; 1 = FLOW; (2 = PRESSURE; 5 = VELOCITY))
    Private DETAIL As String 'FILE DETAILS
    ''' <summary>
    ''' Empty until a file is opened or saved; Clear_All empties it again, and CMD_CLOSE only offers
    ''' to save when it is not empty.
    ''' </summary>
    Private FILENAME As String 'FILE NAME TO SAVE/OPEN
    ''' <summary>
    ''' Set to True at the end of Load and cleared after the first Paint, so the shared-data
    ''' exchange in Paint runs once per form instance.
    ''' </summary>
    Private FIRST_PAINT As Short 'FIRST PASS FLAG
    Private LOCAL_NOTES As String 'USER NOTES
    Private LOCAL_TITLE As String 'SCREEN TITLE
    ''' <summary>
    ''' Set to 1 by CMD_CALC_Click and reset to 0 by Load, Clear_All, Open and both file readers;
    ''' while nonzero, pressing Enter in an input recalculates instead of only clearing results.
    ''' </summary>
    Private CALC_OK As Short 'CALCULATION OK
	'************************************************************************
    Private PATM As Single 'ATMOSPHERIC PRESSURE
    ''' <summary>
    ''' Class-level, not local, so the printout shows the compressibility values from the last
    ''' calculation; Calculate resets both to 1 before it starts.
    ''' </summary>
    Private ZF As Single 'COMPRESSIBILITY FACTOR (FLOWING)
    Private ZB As Single 'COMPRESSIBILITY FACTOR (BASE)
    ''' <summary>
    ''' Calculate declares a local with the same name, so its velocity limit does not reach this
    ''' field.
    ''' </summary>
    Private VEL_LIMIT As Single 'VELOCITY LIMIT
    Private LOCAL_PROJECT As String 'PROJECT NAME
    Private LOCAL_PREPARED As String 'PREPARED BY
    Private LOCAL_REVIEWED As String 'REVIEWED BY
    ''' <summary>
    ''' Print_Handler prints which item was calculated only while this is nonzero; any call to
    ''' Clear_Form zeroes it.
    ''' </summary>
    Private CALC_DONE As Short 'CALCULATION STATUS (+1 = DONE; 0 = NOT COMPLETED)
    ''' <summary>
    ''' Set to 1 only by the Cancel button; while set, Deactivate publishes nothing to the shared
    ''' data and FormClosed does not rewrite the startup file.
    ''' </summary>
    Private CANCEL_OK As Short 'FORM EXIT OK FLAG
    Private ROE As Single 'GAS DENSITY (CALC_ZF'S ROE)
    Private ROESTP As Single 'REYNOLDS NUMBER @ MAX/MIN VELOCITY
    ''' <summary>
    ''' Reset to 0 at the start of Calculate and passed by reference to Calc_ZF; a nonzero value
    ''' adds a warning line to the printout.
    ''' </summary>
    Private IGNORED As Short 'IGNORED CALCULATION LIMITS
    ''' <summary>
    ''' Passed to Form_Initialize at load, and joined with the form Name and ".ini" when the form
    ''' closes to build the startup file path.
    ''' </summary>
    Private FRM_INI_PATH As String 'FORM STARTUP FILE PATH
    ''' <summary>
    ''' While 1, Clear_Form only sets CHANGED, so list events fired during Load do not touch the
    ''' result controls.
    ''' </summary>
    Private FORM_LOADING As Short 'FORM LOADING FLAG
    ''' <summary>
    ''' Set by every Clear_Form call and reset to 0 by the first Paint, an open and a save, so
    ''' CMD_CLOSE sees only edits made since the latest of those.
    ''' </summary>
    Private CHANGED As Short 'FILE CHANGED FLAG
    ''' <summary>
    ''' Filled by the base-conditions screen or by the file readers; Calculate draws base pressure,
    ''' base temperature, specific gravity, heat-capacity ratio and the pressure and compressibility
    ''' methods from it.
    ''' </summary>
    Private GP As FNCT_PROP.BASE_PROP 'GAS PROPERTIES

    'CONSTANTS

    Const VER_NO As String = "GC61_VEL"
    ''' <summary>
    ''' This form's number, passed to the placement, sharing and settings calls in this class.
    ''' </summary>
    Const FORMNO As Short = 74
    Const FORM_TITLE As String = "Velocity"
    ''' <summary>
    ''' Extension passed to the open and save dialogs.
    ''' </summary>
    Const FILE_EXT As String = "vel"
	
    ''' <summary>
    ''' Reads and converts every input, checks the values, gets base properties and atmospheric
    ''' pressure, then computes compressibility and calls Calc_Vel to solve CALC_ITEM. Static
    ''' pressure is repeated until successive absolute pressures agree. Each early exit leaves the
    ''' results cleared and the button starred, because CMD_CALC_Click calls Clear_Form first. Any
    ''' runtime error jumps to L6.
    ''' </summary>
    Private Sub Calculate()

        '************************************************************************
        'VELOCITY CALCULATION FUNCTION
        '
        'CALLED BY: CMD_CALC_CLICK

        'LOCALS
        Dim WHAT_TO_CALC As String = "" 'CALCULATION VARIABLE
        Dim D, OD, WALL, ROUGH, PB, TB, SG, MU, CPCV, HV As Single 'VALUES
        Dim VEL, P, T, Z1, ZUSTOTAL, PFPC, SOS As Single 'VALUES
        Dim Q As Double 'VALUES
        Dim PUS_FACT, AUS_FACT, QUS_FACT, VEL_FACT As Single 'UNIT CONVERSION FACTORS
        ' This local shadows the class field of the same name for the rest of the routine.
        Dim VEL_LIMIT As Single 'VELOCITY LIMIT
        Dim PATM_METHOD, Z_METHOD As Short 'ATMOSPHERIC PRESSURE & COMPRESSIBILITY FACTOR METHODS
        Dim GPCOND, GPM As Short 'STATUS FLAGS
        Dim CALC_ERROR As Single 'CALCULATION STATUS
        Dim PRP As String = "" 'PROPERTY FILE NAME
        Dim LSTCALC As String 'SIZE VALUE
        Dim DIA_AREA_CODE As Short 'PARAMETER BASED MODE VALUE
        Dim LOCAL_P1 As Single 'LOCAL PRESSURE VALUE
        Dim MAXLOOPS As Short 'MAX LOOP COUNTER

        'UNIT CODES

        Dim DUS As String 'FLOW DIAMETER
        Dim PUS As String 'PRESSURE
        Dim QUS As String 'FLOW RATE
        Dim TUS As String 'ABSOLUTE TEMPERATURE
        Dim VELUS As String 'VELOCITY
        Dim ZUS As String 'ELEVATION

        '************************************************************************

        'INITIALIZE VARIABLES

        IGNORED = 0
        ZF = 1
        ZB = 1

        'INITIALIZE ERROR ROUTINE

        On Error GoTo L6

        ' Item data 1 is diameter mode and 2 is area mode; any other value ends the routine
        ' without a message.
        DIA_AREA_CODE = FNCT_LIST.Get_List_Itemdata(LST_METHOD)

        'GET THE DIMENSIONAL UNITS

        Select Case DIA_AREA_CODE

            'DIAMETER BASED MODE

            Case 1
                DUS = UNIT_LST_SUS.Text
                AUS_FACT = FNCT_CALCFACT.Calc_Fact("DUS", DUS, 0)
                LSTCALC = DAT_LST_D.Text
                ' The size text is first looked up as a pipe size/type code; only when the lookup
                ' fails is it parsed as a number and scaled by the diameter unit factor.
                If FNCT_PROP.Find_D(LSTCALC, OD, WALL, D, ROUGH, 0, 0) = False Then D = FNCT_CVAL.CVal(LSTCALC) * AUS_FACT

                'AREA BASED MODE

            Case 2
                DUS = UNIT_LST_SUS.Text
                AUS_FACT = FNCT_CALCFACT.Calc_Fact("AUS", DUS, 0)
                LSTCALC = DAT_A.Text
                ' Area mode turns the entered area into the diameter of a circle of that area, D =
                ' sqrt(4A/pi); an area of 0.7854 with a factor of 1 gives 4 × 0.7854 / 3.14159 =
                ' 1.0.
                D = (4 * FNCT_CVAL.CVal(LSTCALC) * AUS_FACT / 3.141592654) ^ 0.5

            ' Unknown mode: nothing is computed and no message is shown.
            Case Else
                Exit Sub

        End Select

        QUS = UNIT_LST_QUS.Text
        QUS_FACT = FNCT_CALCFACT.Calc_Fact("QUS", QUS, 0)
        ' Flow is held as Double while the other values are Single, and Calc_Vel takes it by
        ' reference so it can write a solved flow back.
        Q = FNCT_CVAL.CVal(DAT_Q.Text) * QUS_FACT

        PUS = UNIT_LST_PUS.Text
        PUS_FACT = FNCT_CALCFACT.Calc_Fact("PUS", PUS, 0)
        P = FNCT_CVAL.CVal(DAT_P.Text) * PUS_FACT

        ZUS = UNIT_LST_ZUS.Text
        Z1 = FNCT_CVAL.CVal(DAT_Z.Text)
        ' Elevation converted to base length units, used only by the elevation-based atmospheric
        ' pressure methods.
        ZUSTOTAL = CDbl(Z1) * FNCT_CALCFACT.Calc_Fact("LUS", ZUS, 0)

        TUS = UNIT_LST_TUS.Text
        ' Temperature is converted from the selected unit to the "R" unit code rather than
        ' multiplied by a factor, so an offset scale is handled.
        T = FNCT_CALCFACT.Calc_T(TUS, "R", FNCT_CVAL.CVal(DAT_T.Text))

        VELUS = UNIT_LST_VELUS.Text
        VEL_FACT = FNCT_CALCFACT.Calc_Fact("VELUS", VELUS, 0)
        VEL = FNCT_CVAL.CVal(DAT_VEL.Text) * VEL_FACT

        ' Fills PB, TB, SG, MU, CPCV, HV, PRP and both method codes from GP; a negative return
        ' means the base conditions are not usable.
        GPCOND = FNCT_GP.Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP, PATM_METHOD, Z_METHOD, 0)

        If GPCOND < 0 Then

            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()

            Exit Sub

        End If

        'GET ATMOSPHERIC PRESSURE METHOD

        If FNCT_CALCFACT.Pus_Is_Abs(PUS) Then

            ' An absolute pressure unit already includes the atmosphere, so no atmospheric
            ' pressure is added to it.
            PATM = 0

        Else

            Select Case PATM_METHOD

                'SPECIFIED ATMOSPHERIC PRESSURE

                Case 11
                    ' Method 11 treats DAT_Z as the atmospheric pressure itself; Set_Patm has
                    ' filled UNIT_LST_ZUS with pressure units in that case, so the pressure factor
                    ' is looked up for the ZUS unit.
                    PATM = CDbl(Z1) * FNCT_CALCFACT.Calc_Fact("PUS", ZUS, 0)

                    'ELEVATION BASED ATMOSPHERIC PRESSURE

                Case Else
                    ' The other methods derive atmospheric pressure from elevation, so DAT_Z is
                    ' read as an elevation here.
                    PATM = FNCT_PATM.Calc_Patm(ZUSTOTAL, ZUSTOTAL, PATM_METHOD)

            End Select

        End If

        'ERROR CHECK ATMOSPHERIC PRESSURE

        If PATM < 0 Then

            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()

            Exit Sub

        End If

        'GET ABSOLUTE PRESSURE

        PFPC = P + PATM

        'ERROR CHECK VALUES

        If D <= 0 And CALC_ITEM <> 0 Then

            ' PFPC is now the absolute pressure (gauge entry plus PATM). Each range check below
            ' skips the item being solved, so that control may be blank. Pressure allows zero,
            ' while size, flow and velocity must be positive.
            MsgBox("Unacceptable Diameter/Area Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_D.Focus()

            Exit Sub

        End If

        If Q <= 0 And CALC_ITEM <> 1 Then

            MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()

            Exit Sub

        End If

        If PFPC < 0 And CALC_ITEM <> 2 Then

            MsgBox("Unacceptable Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_P.Focus()

            Exit Sub

        End If

        ' Temperature is always an input, so it is checked whatever item is being calculated.
        If T <= 0 Then

            MsgBox("Unacceptable Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_T.Focus()

            Exit Sub

        End If

        If VEL <= 0 And CALC_ITEM <> 5 Then

            MsgBox("Unacceptable Velocity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_VEL.Focus()

            Exit Sub

        End If

        ' Validates the gas property set in GP; a False result leaves through L5 with no message
        ' from this routine.
        GPM = FNCT_GP.Ck_GP_Values(GP, 1, 1, 0)

        If GPM = False Then GoTo L5

        If PATM < 0 Then

            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()

            Exit Sub

        End If

        'CALCULATE SONIC VELOCITY

        SOS = FNCT_SOS.Calc_Sonic_GPSA(CPCV, T, SG)

        'START CALCULATION LOOP

        Select Case CALC_ITEM

            ' These codes must match the Case labels in Calc_Vel; a CALC_ITEM outside 0, 1, 2 and
            ' 5 leaves WHAT_TO_CALC empty, and Calc_Vel then changes nothing.
            Case 0
                WHAT_TO_CALC = "D"

            Case 1
                WHAT_TO_CALC = "Q"

            Case 2
                WHAT_TO_CALC = "P"

            Case 5
                WHAT_TO_CALC = "VEL"

        End Select

        ' LOCAL_P1 keeps the previous absolute pressure so that the static pressure loop can test
        ' for convergence.
        LOCAL_P1 = PFPC
        MAXLOOPS = 0

' Jump target for repeating compressibility and the solve while a static pressure is converging.
CALC_Z_FACTOR_AGAIN:

        'CALCULATE COMPRESSIBILITY FACTOR

        If Z_METHOD = 11 Then

            ' Method 11 uses the user-entered factors, read again on every pass, and rejects zero
            ' or negative entries.
            ZB = FNCT_CVAL.CVal(DAT_ZB.Text)
            ZF = FNCT_CVAL.CVal(DAT_ZF.Text)

            If ZB <= 0 Then

                MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_ZB.Focus()

                Exit Sub

            End If

            If ZF <= 0 Then

                MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_ZF.Focus()

                Exit Sub

            End If

        Else

            ' The base factor is taken at base pressure and base temperature: PB fills both
            ' pressure arguments and TB both temperature arguments.
            ZB = FNCT_ZF.Calc_ZF(Z_METHOD, PB, PATM, PB, TB, SG, TB, PRP, ROE, IGNORED, 0, 1)

            Select Case ZB

                'METHOD NOT SUPPORTED

                Case 0
                    MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo L5

                    'CALCULATION ERROR

                Case Is < 0
                    MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZB = 1

            End Select

            ' On the first pressure pass the flowing pressure is still unknown, so unity is used;
            ' later passes evaluate the factor at the last computed pressure.
            If CALC_ITEM = 2 And MAXLOOPS = 0 Then

                ZF = 1

            Else

                ' Flowing factor at the absolute flowing pressure and flowing temperature.
                ZF = FNCT_ZF.Calc_ZF(Z_METHOD, PFPC, PATM, PB, TB, SG, T, PRP, ROE, IGNORED, 0, 1)

            End If

            Select Case ZF

                'CALCULATION ERROR

                Case Is < 0
                    MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                    ZF = 1

            End Select

        End If

        ' Calc_Vel writes its result through the by-reference argument that matches WHAT_TO_CALC,
        ' so D, Q, PFPC or VEL now holds the solved value in internal units.
        CALC_ERROR = Calc_Vel(WHAT_TO_CALC, VEL, Q, D, PB, PFPC, T, TB, ZF, ZB, SOS)

        ' Only -1 counts as failure; the pressure and flow branches of Calc_Vel leave its return
        ' value at 0.
        Select Case CALC_ERROR

            Case -1
                MsgBox("Error Calculating.", MsgBoxStyle.Critical, "LantaNia Error...")

                GoTo L5

        End Select

        'MAKE OUTPUT FRIENDLY FOR DISPLAY

        Select Case CALC_ITEM

            ' Velocity results go through the limit check and colouring before display.
            Case 5 'VELOCITY

                GoTo CK_LIMITS

                'SIZE

            Case 0

                Select Case DIA_AREA_CODE

                    'DIAMETER BASED SIZE

                    Case 1
                        ' The solved diameter is divided back into the selected unit and formatted
                        ' with DEC(1).
                        DAT_LST_D.Text = Format((D / AUS_FACT), FNCT_DEC.DEC(1).FORMAT_STR)

                        'AREA BASED SIZE

                    Case 2

                        ' In area mode the solved diameter becomes an area again: D = 1 gives
                        ' 3.14159 × 1 / 4 = 0.7854 before the unit factor, shown with the DEC(44)
                        ' format set in Load.
                        D = 3.141592654 * D ^ 2 / 4
                        DAT_A.Text = Format((D / AUS_FACT), FNCT_DEC.DEC(44).FORMAT_STR)

                End Select

                'FLOW RATE

            Case 1
                DAT_Q.Text = Format((Q / QUS_FACT), FNCT_DEC.DEC(1).FORMAT_STR)

                'STATIC PRESSURE

            Case 2
                ' Converged when successive absolute pressures differ by less than P_TOL; the
                ' display shows gauge pressure again by subtracting PATM.
                If Math.Abs(PFPC - LOCAL_P1) < FNCT_GLOBAL.P_TOL Then

                    DAT_P.Text = Format(((PFPC - PATM) / PUS_FACT), FNCT_DEC.DEC(10).FORMAT_STR)

                    GoTo DONE_IT

                Else

                    ' Not converged yet: store this pressure and repeat with the flowing
                    ' compressibility at the new value.
                    LOCAL_P1 = PFPC

                    ' MAXLOOPS runs from 0 to 10, so there are at most eleven solves; after the
                    ' last one the routine goes to DONE_IT without writing DAT_P.
                    If MAXLOOPS < 10 Then

                        MAXLOOPS = MAXLOOPS + 1

                        GoTo CALC_Z_FACTOR_AGAIN

                    Else

                        GoTo DONE_IT

                    End If

                End If

        End Select

        GoTo DONE_IT

CK_LIMITS:

        ' The velocity limit comes from heat-capacity ratio, temperature and specific gravity, and
        ' the limit check sets the velocity text colour.
        VEL_LIMIT = FNCT_CALC.Calc_Velocity_Limit(CPCV, T, SG, 0, 0)

        DAT_VEL.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL, VEL_LIMIT, 0))
        ' VEL is shown in display units but kept in internal units for the flow mode below.
        DAT_VEL.Text = Format(VEL / VEL_FACT, FNCT_DEC.DEC(14).FORMAT_STR)

DONE_IT:

        ' The sonic velocity is shown in the selected velocity unit, with the unit name appended.
        DAT_SONIC.Text = Format((SOS / VEL_FACT), FNCT_DEC.DEC(14).FORMAT_STR) & " " & VELUS

        ' The flow mode compares the final VEL with SOS; exact equality is the only case reported
        ' as sonic.
        Select Case VEL

            Case Is < SOS
                DAT_FLOW.Text = "Sub-Sonic Flow / Non-Choked / Sub-Critical"

            Case Is = SOS
                DAT_FLOW.Text = "Sonic / Choked / Critical"

            Case Else
                DAT_FLOW.Text = "Super-Sonic Flow - Actual Velocity Limited To Sonic"

        End Select

        ' Marks results as current: CALC_DONE drives the print notes, and the button loses its
        ' asterisks.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

        Exit Sub

L5:

        ' L5 is the silent exit for failures already reported or reported elsewhere; it turns off
        ' the error handler before leaving.
        On Error GoTo 0

        Exit Sub

L6:

        'CALCULATION ERROR ROUTINE

        GPCOND = 0
        ' Passes 0 to Set_App_Wait, the same call Print_Handler makes when it finishes, before
        ' showing the error.
        FNCT_APP.Set_App_Wait(GPCOND)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        ' Resuming at L5 clears the pending error and leaves the routine.
        Resume L5

    End Sub
	
	''' <summary>
	''' After the base-conditions screen is accepted, GP is reloaded and the pressure and
	''' compressibility controls are reset to match the chosen methods. A cancelled screen changes
	''' nothing. Results are marked stale either way.
	''' </summary>
	Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

        Dim RECALL As Short = 0

        FNCT_BASE.Set_Base_Props(RECALL, GP)

        If FNCT_GLOBAL.APP_CANCEL Then Exit Sub

        RECALL = 0

        FNCT_BASE.Get_Base_Props(RECALL, GP)
        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)

        Clear_Form()

    End Sub
	
    ''' <summary>
    ''' Clears old results before solving, and sets CALC_OK so that later Enter presses recalculate.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CALC.Click

        Clear_Form()
        CALC_OK = 1
        Calculate()

    End Sub
	
    ''' <summary>
    ''' Setting CANCEL_OK before Close stops FormClosed from writing the startup file and Deactivate
    ''' from sharing values.
    ''' </summary>
    Private Sub CMD_CANCEL_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CANCEL.Click

        CANCEL_OK = 1
        Close()

    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CLEAR.Click

        Clear_All()

    End Sub

    ''' <summary>
    ''' Asks to save only when a file name is known and CHANGED is set. Cancel keeps the form open,
    ''' Yes writes the file (a failed write keeps the form open), and No closes without saving.
    ''' FormClosed still writes the startup file.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CLOSE.Click

        'SAVE EXISTING FILE

        If FILENAME <> "" And CHANGED <> 0 Then

            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "LantaNia Message...")

                Case MsgBoxResult.Cancel
                    Exit Sub

                Case MsgBoxResult.Yes
                    If Not Save_Data(FILENAME) Then Exit Sub

            End Select

        End If

        CANCEL_OK = 0
        Close()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_HELP.Click

        FNCT_HELP.Show_Help_PDF(Name)

    End Sub

    Private Sub CMD_INFO_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_INFO.Click

        'CALL PIPE_DEVICE DATABASE SCREEN

        Dim LOCAL_CODE As Short = FNCT_PROP.Get_Pipe_Idx((DAT_LST_D.Text))

        ' Get_Pipe_Idx returns -1 when the size text is not a known code, for example a plain
        ' number typed in.
        If LOCAL_CODE <> -1 Then

            FNCT_APP.Show_Device(0, 0, LOCAL_CODE, "", "", "", "", "")

        Else

            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")

        End If

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_NOTE.Click

        FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

    End Sub

    ''' <summary>
    ''' A successful open clears CALC_OK and marks results stale, so the user must press Calculate
    ''' before Enter recalculates; the title shows the file name in lower case.
    ''' </summary>
    Private Sub CMD_OPEN_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_OPEN.Click

        'OPEN FILE

        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then

            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."

        End If

    End Sub

    ''' <summary>
    ''' The print setup dialog sets APP_CANCEL when the user backs out.
    ''' </summary>
    Private Sub CMD_PRINT_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_PRINT.Click

        SetPrint.ShowDialog()

        If FNCT_GLOBAL.APP_CANCEL Then Exit Sub

        FNCT_PRINT.Print_Calc(Me)

    End Sub

    ''' <summary>
    ''' File_IO returns "CANCEL" when the save dialog is dismissed; otherwise the data goes to
    ''' FILENAME and the title is updated once it is written.
    ''' </summary>
    Private Sub CMD_SAVE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_SAVE.Click

        'FILE SAVE

        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub

        'SAVE CURRENT DATA

        If Not Save_Data(FILENAME) Then Exit Sub
        Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."

    End Sub

    ''' <summary>
    ''' The current size code is placed in PIPE_SELECT_LAST_CODE before the dialog opens and read
    ''' back from it afterwards, so the global carries the value both ways.
    ''' </summary>
    Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_SEL_PIPE.Click

        'CALL ITEM SELECTION SCREEN

        FNCT_GLOBAL.PIPE_SELECT_LAST_CODE = DAT_LST_D.Text
        SelectPipe.ShowDialog()

        If FNCT_GLOBAL.APP_CANCEL Then Exit Sub

        FNCT_LIST.Set_List(DAT_LST_D, FNCT_GLOBAL.PIPE_SELECT_LAST_CODE)

    End Sub

    Private Sub CALC_LBL_P_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_P.Click

        'SET STATIC PRESSURE AS THE CALCULATED VALUE

        Calc_Click(CALC_LBL_P, DAT_P)

    End Sub

    Private Sub CALC_LBL_Q_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_Q.Click

        'SET FLOW RATE AS THE CALCULATED VALUE

        Calc_Click(CALC_LBL_Q, DAT_Q)

    End Sub

    ''' <summary>
    ''' The size label drives DAT_LST_D in diameter mode and DAT_A in any other mode.
    ''' </summary>
    Private Sub CALC_LBL_SIZE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_SIZE.Click

        'SET SIZE AS THE CALCULATED VALUE

        Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)

            Case 1
                Calc_Click(CALC_LBL_SIZE, DAT_LST_D)

            Case Else
                Calc_Click(CALC_LBL_SIZE, DAT_A)

        End Select

    End Sub

    Private Sub CALC_LBL_VEL_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_VEL.Click

        'SET VELOCITY AS THE CALCULATED VALUE

        Calc_Click(CALC_LBL_VEL, DAT_VEL)

    End Sub

    ''' <summary>
    ''' Every Enter handler below passes its control to Form_Got_Focus in the same way.
    ''' </summary>
    Private Sub DAT_A_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_A.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_A)

    End Sub

    ''' <summary>
    ''' Every KeyPress handler below uses this pattern: Form_Key_Press_Clear returns the key code,
    ''' and Enter (13) goes to CK_Calc.
    ''' </summary>
    Private Sub DAT_A_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_A.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    ''' <summary>
    ''' Typing or picking a size marks the results stale.
    ''' </summary>
    Private Sub DAT_LST_D_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_D.TextChanged

        Clear_Form()

    End Sub

    Private Sub DAT_LST_D_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_D.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_P_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_P.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_P)

    End Sub

    Private Sub DAT_P_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_Q_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_Q.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_Q)

    End Sub

    Private Sub DAT_Q_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_T_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_T.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_T)

    End Sub

    Private Sub DAT_T_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_VEL_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_VEL.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_VEL)

    End Sub

    Private Sub DAT_VEL_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_VEL.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_Z_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_Z.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_Z)

    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_ZB_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_ZB.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_ZB)

    End Sub

    Private Sub DAT_ZB_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_ZF_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_ZF.Enter

        FNCT_FORMS.Form_Got_Focus(DAT_ZF)

    End Sub

    Private Sub DAT_ZF_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZF.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    ''' <summary>
    ''' When preference 2 is on, leaving this form publishes its current inputs to SHARED_PIPE_DATA
    ''' so that other screens can pick them up. The Cancel path skips this.
    ''' </summary>
    Private Sub CalcVelocity_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Deactivate

        If CANCEL_OK Then Exit Sub
        If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) = False Then Exit Sub

        SHARED_FORMNO = FORMNO 'SET CURRENT FORM NUMBER
        SHARED_FORM = Me 'LOAD FORM NAME

        'SET CLEAR VARIABLES

        FNCT_SHARED.Clear_Share(FNCT_FORMS.APPFORM(FORMNO).STYLE)

        'SET VARIABLES

        With SHARED_PIPE_DATA

            ' Values are stored as raw control text, not converted numbers; the wall-thickness
            ' slot is left empty.
            .CODE = DAT_LST_D.Text
            .THICK = ""
            .DUS = UNIT_LST_SUS.Text
            .Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .P1 = DAT_P.Text
            .PUS = UNIT_LST_PUS.Text
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .T1 = DAT_T.Text
            .TUS = UNIT_LST_TUS.Text
            .VELMAX = DAT_VEL.Text
            .VELUS = UNIT_LST_VELUS.Text

        End With

    End Sub

    ''' <summary>
    ''' Sets up lists, units and defaults with FORM_LOADING raised, so events fired by filling the
    ''' lists only set CHANGED. Form_Initialize then runs with the startup file path.
    ''' </summary>
    Private Sub CalcVelocity_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load

        'OPEN INITIALIZATION FILE & LOAD VALUES, UNITS, & CONTROL LOCATIONS

        CALC_OK = 0
        ' ZF starts at unity so that a printout made before any calculation has a defined value.
        ZF = 1
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

        Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)

        Enable_Help_CMD(Name, CMD_HELP)

        'ENABLE THE HINTS CONTROL

        APPFORM(FORMNO).STYLE = 1

        'SET DEFAULT UNITS

        Make_List_Units(UNIT_LST_SUS, "DUS", -1)
        Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        ' UNIT_LST_PUS receives both the PUS and PUS_ABS unit groups; Calculate tests the selected
        ' entry with Pus_Is_Abs.
        Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
        Make_List_Prop(DAT_LST_D, "PIPE", -1)

        With LST_METHOD

            .Items.Add(New LISTITEM("Diameter Based", 1))
            .Items.Add(New LISTITEM("Area Based", 2))

            ' Index 1 is the second item, "Area Based", and setting it fires
            ' LST_METHOD_SelectedIndexChanged while FORM_LOADING is still 1.
            .SelectedIndex = 1

        End With

        ' Sets the DEC(44) format that Calculate uses to display a solved area.
        DEC(44).FORMAT_STR = Set_Dec(3)

        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        'INITIALIZE GRAPHICS

        DAT_FLOW.BackColor = Set_VB_Color(8454143)
        ' Both read-only result boxes get the same background colour.
        DAT_SONIC.BackColor = Set_VB_Color(8454143)

        ' Lets the first Paint run the shared-data exchange once loading has finished.
        FIRST_PAINT = True
        FORM_LOADING = 0


    End Sub

    ''' <summary>
    ''' On the first paint, when preference 2 is on, this form either publishes itself as the share
    ''' source or takes values from SHARED_PIPE_DATA. The first paint resets CHANGED, so setting
    ''' controls here does not count as a user edit.
    ''' </summary>
    Private Sub CalcVelocity_Paint(ByVal eventSender As Object, ByVal eventArgs As PaintEventArgs) Handles Me.Paint

        'CK AND SET FORM SHARED VARIABLES
        'MUST RUN FIRST PASS ONLY

        If FIRST_PAINT Then

            'ASSIGN SHARED VARIABLES

            If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) Then

                ' Result 0 skips sharing, 2 means this form started the share and registers
                ' itself, and any other result copies the shared values in.
                Select Case FNCT_SHARED.Ck_Shared_Form(FORMNO)

                    'SKIP SHARED VARIABLES

                    Case SHARE_FORMNO.NONE

                        'THIS FORM CALLED SHARE

                    Case SHARE_FORMNO.SAME
                        Set_Shared_Form(Me)

                        'SHARE SHARED VARIABLES WITH THIS FORM

                    Case Else

                        With SHARED_PIPE_DATA

                            DAT_LST_D.Text = .CODE
                            FNCT_LIST.Set_List(UNIT_LST_SUS, .DUS)

                            If .Q <> "" Then DAT_Q.Text = .Q

                            FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)

                            If .P1 <> "" Then

                                DAT_P.Text = .P1
                                FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)

                            End If

                            ' Set_Patm runs before DAT_Z and its unit are set, because it rebuilds
                            ' UNIT_LST_ZUS for the shared pressure method; a unit chosen first
                            ' would be lost.
                            If .Z1 <> "" Then

                                'CHECK FOR ATMOSPHERIC PRESSURE METHOD CONFLICT

                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)

                                DAT_Z.Text = .Z1

                                FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)

                            End If

                            If .T1 <> "" Then
                                DAT_T.Text = .T1
                                FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                            End If

                            If .VELMAX <> "" Then DAT_VEL.Text = .VELMAX
                            If .VELUS <> "" Then FNCT_LIST.Set_List(UNIT_LST_VELUS, .VELUS)

                        End With

                End Select

            End If

            ' Cleared inside the If, so later repaints never repeat the exchange.
            FIRST_PAINT = False

            'ENSURE CHANGE FLAG IS SET TO NO CHANGE

            CHANGED = 0

        End If

    End Sub

    ''' <summary>
    ''' The startup file is written only on a normal close, while window placement is always saved.
    ''' </summary>
    Private Sub CalcVelocity_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'SAVE SCREEN SETTINGS TO A FILE

        Dim FILE As String

        If CANCEL_OK = 0 Then

            FILE = FRM_INI_PATH & Name & ".ini"

            Save_Data(FILE)

        End If

        Save_Form(Me, FORMNO, 0, 1)

    End Sub

    ''' <summary>
    ''' Writes the line-ordered layout that Get_GC60 reads back: version tag, eight numeric inputs,
    ''' method, four units, size unit, elevation unit, size code, calculated item, gas properties,
    ''' then title, project, prepared, reviewed and notes. Adding or moving a line requires the same
    ''' change in Get_GC60. A failed open or write closes the file and is reported.
    ''' The result tells the caller whether the file was written.
    ''' </summary>
    Function Save_Data(ByRef FILE As String) As Boolean

        'CALLED BY: FORM_CLOSE, CMD_CLOSE_CLICK & CMD_SAVE_CLICK

        Dim FILE_NO As Short

        On Error GoTo SAVE_ERR

        ' FreeFile gives an unused file number, so this file does not collide with other open
        ' files.
        FILE_NO = FreeFile()

        FileOpen(FILE_NO, FILE, OpenMode.Output)

        ' The version tag comes first; File_Router matches it to choose a reader.
        PrintLine(FILE_NO, (VER_NO))
        ' Numbers go through CVal before writing, so the file stores a parsed number rather than
        ' the text as typed.
        WriteLine(FILE_NO, (CVal(DAT_A.Text)))
        WriteLine(FILE_NO, (CVal(DAT_Q.Text)))
        WriteLine(FILE_NO, (CVal(DAT_P.Text)))
        WriteLine(FILE_NO, (CVal(DAT_Z.Text)))
        WriteLine(FILE_NO, (CVal(DAT_T.Text)))
        WriteLine(FILE_NO, (CVal(DAT_VEL.Text)))
        WriteLine(FILE_NO, (CVal(DAT_ZB.Text)))
        WriteLine(FILE_NO, (CVal(DAT_ZF.Text)))
        ' The method and unit lists are stored by display text; the readers restore them with
        ' Set_List.
        PrintLine(FILE_NO, (LST_METHOD.Text))
        PrintLine(FILE_NO, (UNIT_LST_QUS.Text))
        PrintLine(FILE_NO, (UNIT_LST_PUS.Text))
        PrintLine(FILE_NO, (UNIT_LST_TUS.Text))
        PrintLine(FILE_NO, (UNIT_LST_VELUS.Text))
        PrintLine(FILE_NO, (UNIT_LST_SUS.Text))
        PrintLine(FILE_NO, (UNIT_LST_ZUS.Text))
        PrintLine(FILE_NO, (DAT_LST_D.Text))
        ' CALC_ITEM is stored as its number, which the readers turn back into a label click.
        PrintLine(FILE_NO, (CALC_ITEM))
        Write_GP(FILE_NO, GP)
        PrintLine(FILE_NO, (LOCAL_TITLE))
        PrintLine(FILE_NO, (LOCAL_PROJECT))
        PrintLine(FILE_NO, (LOCAL_PREPARED))
        PrintLine(FILE_NO, (LOCAL_REVIEWED))
        ' Notes are written last, after the four single-line header fields.
        PrintLine(FILE_NO, (LOCAL_NOTES))

        FileClose(FILE_NO)
        CHANGED = 0

        On Error GoTo 0
        Save_Data = True
        Exit Function
SAVE_ERR:
        FileClose(FILE_NO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Function

    ''' <summary>
    ''' Called after almost every edit. It always marks the file changed, and when not loading it
    ''' blanks the sonic and flow-mode results, clears CALC_DONE and stars the Calculate button to
    ''' show the results are out of date.
    ''' </summary>
    Public Sub Clear_Form()

        CHANGED = 1

        ' During Load only the change flag is recorded.
        If FORM_LOADING Then Exit Sub

        DAT_SONIC.Text = ""
        DAT_FLOW.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

    ''' <summary>
    ''' Reads the GC50 and GC51 layout. It has stored unit lists to skip, no area value, and a
    ''' different unit order from Save_Data. ZB and ZF are read only when VERNO is nonzero (GC51).
    ''' Read errors are skipped.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)

        '************************************************************************
        'THIS ROUTINE READS VALUES FROM FILE
        '
        'CALLED BY: FILE_ROUTER()
        '************************************************************************

        Dim FILE_NO, I As Short
        Dim LOCAL_CALC As String = ""
        Dim LOCAL_VAL As Single
        Dim LOW_LIMIT, HIGH_LIMIT As Short
        Dim SUS As String = ""
        Dim ZUS As String = ""

        '************************************************************************

        'ERROR CHECK

        On Error Resume Next

        CALC_OK = 0

        'SET FILE NUMBER

        FILE_NO = FreeFile()

        'READ THE DATA

        FileOpen(FILE_NO, DATAFILE, OpenMode.Input)

        Input(FILE_NO, LOCAL_CALC)
        Input(FILE_NO, HIGH_LIMIT)
        ' The two limits give the length of the stored unit lists to skip: LOW_LIMIT 5 means
        ' entries 0 to 5 (six values), and HIGH_LIMIT 102 means entries 100 to 102 (three values);
        ' a HIGH_LIMIT below 100 skips none.
        Input(FILE_NO, LOW_LIMIT)

        'SKIP THE STORED UNIT LISTS

        For I = 0 To LOW_LIMIT
            Input(FILE_NO, LOCAL_CALC)
        Next I

        For I = 100 To HIGH_LIMIT
            Input(FILE_NO, LOCAL_CALC)
        Next I

        'LOAD DEFAULT START PARAMETERS

        'FLOW

        Input(FILE_NO, LOCAL_VAL)
        ' Each stored number is shown with up to ten decimals and no trailing zeros, so 12.5
        ' displays as "12.5".
        DAT_Q.Text = Format(LOCAL_VAL, "0.##########")

        'PRESSURE

        Input(FILE_NO, LOCAL_VAL)
        DAT_P.Text = Format(LOCAL_VAL, "0.##########")

        'ELEVATION

        Input(FILE_NO, LOCAL_VAL)
        DAT_Z.Text = Format(LOCAL_VAL, "0.##########")

        'TEMPERATURE

        Input(FILE_NO, LOCAL_VAL)
        DAT_T.Text = Format(LOCAL_VAL, "0.##########")

        'VELOCITY

        Input(FILE_NO, LOCAL_VAL)
        DAT_VEL.Text = Format(LOCAL_VAL, "0.##########")

        ' GC50 files have no stored compressibility factors, so those boxes keep their current
        ' text.
        If VERNO Then

            'READ ZB & ZF

            Input(FILE_NO, LOCAL_VAL)
            DAT_ZB.Text = Format(LOCAL_VAL, "0.##########")

            Input(FILE_NO, LOCAL_VAL)
            DAT_ZF.Text = Format(LOCAL_VAL, "0.##########")

        End If

        Input(FILE_NO, LOCAL_CALC)
        ' The size and elevation units are held in locals and applied after the file is closed,
        ' because the method change and Set_Patm below rebuild those two lists.
        SUS = FNCT_UNITS.Convert_Legacy_Units(LOCAL_CALC)

        Input(FILE_NO, LOCAL_CALC)
        LOCAL_CALC = FNCT_UNITS.Convert_Legacy_Units(LOCAL_CALC)

        FNCT_LIST.Set_List(UNIT_LST_QUS, LOCAL_CALC)

        Input(FILE_NO, LOCAL_CALC)
        LOCAL_CALC = FNCT_UNITS.Convert_Legacy_Units(LOCAL_CALC)

        FNCT_LIST.Set_List(UNIT_LST_PUS, LOCAL_CALC)

        Input(FILE_NO, LOCAL_CALC)
        ZUS = FNCT_UNITS.Convert_Legacy_Units(LOCAL_CALC)

        Input(FILE_NO, LOCAL_CALC)
        LOCAL_CALC = FNCT_UNITS.Convert_Legacy_Units(LOCAL_CALC)

        FNCT_LIST.Set_List(UNIT_LST_TUS, LOCAL_CALC)

        Input(FILE_NO, LOCAL_CALC)
        LOCAL_CALC = FNCT_UNITS.Convert_Legacy_Units(LOCAL_CALC)

        FNCT_LIST.Set_List(UNIT_LST_VELUS, LOCAL_CALC)

        'LOAD SIZE/TYPE CODE

        Input(FILE_NO, LOCAL_CALC)
        FNCT_LIST.Set_List(DAT_LST_D, LOCAL_CALC)

        'LOAD DIA/AREA METHOD

        Input(FILE_NO, LOCAL_CALC)
        ' Restoring the method can rebuild UNIT_LST_SUS through LST_METHOD_SelectedIndexChanged,
        ' which is another reason SUS is applied last.
        FNCT_LIST.Set_List(LST_METHOD, LOCAL_CALC)

        'LOAD CALCULATED VALUE

        Input(FILE_NO, CALC_ITEM)

        ' Calling the matching label handler highlights the stored calculated item and sets
        ' CALC_ITEM from that label's Tag.
        Select Case CALC_ITEM

            Case 0
                CALC_LBL_SIZE_Click(CALC_LBL_SIZE, New System.EventArgs())

            Case 1
                CALC_LBL_Q_Click(CALC_LBL_Q, New System.EventArgs())

            Case 2
                CALC_LBL_P_Click(CALC_LBL_P, New System.EventArgs())

            Case 5
                CALC_LBL_VEL_Click(CALC_LBL_VEL, New System.EventArgs())


        End Select

        ' The method controls must match the loaded gas properties before the elevation unit can
        ' be restored.
        FNCT_GP.Read_GP_GC60(FILE_NO, GP, 0)
        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)

        LOCAL_TITLE = LineInput(FILE_NO)
        LOCAL_PROJECT = LineInput(FILE_NO)
        LOCAL_PREPARED = LineInput(FILE_NO)
        LOCAL_REVIEWED = LineInput(FILE_NO)
        ' Notes_IO reads the notes block that follows the four header lines.
        LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)

        FileClose(FILE_NO)

        On Error GoTo 0

        ' Applied last, into the lists that the method change and Set_Patm have just rebuilt.
        FNCT_LIST.Set_List(UNIT_LST_ZUS, ZUS)
        FNCT_LIST.Set_List(UNIT_LST_SUS, SUS)

    End Sub

    ''' <summary>
    ''' Lays out one page: title and project block, inputs with units, compressibility factors,
    ''' calculated values, base properties, calculation notes, references and user notes. TAG
    ''' reports how the run ended (0 normal, -2 cancelled, -3 cancelled after an error) to
    ''' Do_Print_Msg.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        '************************************************************************
        'PRINT ROUTINE
        '
        '09.10.2012
        '
        'CALLED BY: CMD_PRINT_CLICK
        '************************************************************************

        Dim L, PRESSURE_METHOD As Short
        Dim TAG As Short
        Dim GAS_SRC As String = ""
        Dim PRINT_OK As FNCT_PROP.BASE_PROP_OK

        '************************************************************************

        'SET THE PRINT FLAGS

        With PRINT_OK
            ' These flags choose which base properties Print_Base_Props prints: 1 prints the item,
            ' 0 leaves it out.
            .PB = 1
            .TB = 1
            .V = 1
            .SG = 0
            .CPCV = 0
            .HV = 0
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 0
            .Z_METHOD = 1
        End With

        'SET CANCEL FLAG

        FNCT_GLOBAL.APP_CANCEL = 0
        TAG = 0
        ' PRESSURE_METHOD is 1 for every print call here and is reused as 0 for the wait reset at
        ' the end.
        PRESSURE_METHOD = 1

        'SET PRINT DATE FLAG

        SKIP_DATE = 0

        'SET PRINT VARIABLE

        PRINT_EVENT = e

        ' Print errors go to L3, which lets the user retry the failed statement or cancel.
        On Error GoTo L3

        'SET THE MAX LINE HEIGHT

        Calc_Line_Height(PRINT_EVENT)

        ' PRINT_Y advances as each block is printed, so the order of these calls sets the page
        ' layout.
        Do_Print_Title("Velocity Calculation", LOCAL_TITLE, PRESSURE_METHOD)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRESSURE_METHOD)
        Do_Print_Filename(FILENAME, PRESSURE_METHOD)
        Do_Print_Calc_Title(0, PRESSURE_METHOD, "")
        ' The method code is kept for choosing the reference text below.
        L = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_One_Line("Calculation Method", (LST_METHOD.Text), PRESSURE_METHOD, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Flow Data...", 0, PRESSURE_METHOD, 0)
        Do_Print_Pipe((DAT_LST_D.Text), "  Pipe Size/Type Code", "  Flow Diameter", (UNIT_LST_SUS.Text), 1, 0, "  Flow Diameter", PRESSURE_METHOD)
        Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, PRESSURE_METHOD, 0)
        Do_One_Line("  Static Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, PRESSURE_METHOD, 0)
        Do_One_Line("  Flow Velocity", DAT_VEL.Text & " " & UNIT_LST_VELUS.Text, PRESSURE_METHOD, 0)
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PRESSURE_METHOD)
        Do_One_Line("  Flowing Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, PRESSURE_METHOD, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' ZB and ZF come from the class fields, so they show values from the last calculation, or
        ' 1 if it stopped before computing them.
        Do_One_Line("  Compressibility Factor (Base)", Format(ZB, ""), PRESSURE_METHOD, 0)
        Do_One_Line("  Compressibility Factor (Flowing)", Format(ZF, ""), PRESSURE_METHOD, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, PRESSURE_METHOD, 0)
        Do_One_Line("  Flow Mode", DAT_FLOW.Text, PRESSURE_METHOD, 0)
        Do_One_Line("  Sonic Velocity", DAT_SONIC.Text, PRESSURE_METHOD, 0)

        ' PATM is also the value left by the last calculation.
        Call Print_Base_Props(GP, PRINT_OK, PATM, ZF, PRESSURE_METHOD, 1)
        Call Do_Print_Notes_Title(PRESSURE_METHOD)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'PRINT THE NOTES

        If CALC_DONE Then

            Select Case CALC_ITEM

                Case 0
                    Do_Print_Notes("The Flow Diameter value was calculated.", 0, PRESSURE_METHOD, 0)

                Case 1
                    Do_Print_Notes("The Flow Rate value was calculated.", 0, PRESSURE_METHOD, 0)

                Case 2
                    Do_Print_Notes("The Static Pressure value was calculated.", 0, PRESSURE_METHOD, 0)

                Case 5
                    Do_Print_Notes("The Flow Velocity value was calculated.", 0, PRESSURE_METHOD, 0)

            End Select

            ' Printed only when Calc_ZF reported an ignored limit during the last calculation.
            If IGNORED Then

                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, PRESSURE_METHOD, 0)

            End If

        Else

            Do_Print_Notes("*** Calculation Not Completed ***", 0, PRESSURE_METHOD, 0)

        End If

        'DISPLAY REFERENCES

        'BASE REFERENCE

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("References:", 0, PRESSURE_METHOD, 0)

        Select Case L

            ' Diameter and area modes print the same velocity reference; any other code leaves it
            ' blank.
            Case 1, 2
                GAS_SRC = "Gas Processors Suppliers Association, Engineering Data Book, 1998."

        End Select

        Do_Print_Notes("Velocity Calculation - " & GAS_SRC, 0.1, PRESSURE_METHOD, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & FNCT_REF.Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PRESSURE_METHOD, 0)
        Do_Print_Notes("Compressibility Factor Method - " & FNCT_REF.Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, PRESSURE_METHOD, 0)

        'PRINT THE USER NOTES

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, PRESSURE_METHOD, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, PRESSURE_METHOD, 0)

        ' Passes the negated flag, -1.
        Do_Print_Prgm(-PRESSURE_METHOD)

        System.Windows.Forms.Application.DoEvents()

        ' DoEvents lets a pending cancel be processed; if one arrived, the outcome becomes -2.
        If FNCT_GLOBAL.APP_CANCEL = True Then

            TAG = -2

        End If

L2:

        ' Only one page is ever produced.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0

        'RESET CANCEL & PRINT KEY FLAGS

        PRESSURE_METHOD = 0

        ' Set_App_Wait gets 0, the same value Calculate's error handler passes.
        Call Set_App_Wait(PRESSURE_METHOD)
        Call Do_Print_Msg(TAG)

        Exit Sub

L3:

        ' Cancel ends the job with outcome -3; any other answer falls through to Resume, which
        ' retries the statement that failed.
        If MsgBox("Unknown Print Error.", 53, "LantaNia Error...") = MsgBoxResult.Cancel Then

            FNCT_GLOBAL.APP_CANCEL = True
            TAG = -3

            Resume L2

        End If

        Resume

    End Sub

    ''' <summary>
    ''' Resets every input, the stored notes and the file name. The compressibility boxes return to
    ''' 1, not blank, so method 11 still has acceptable values. Clear_Form then marks results stale.
    ''' </summary>
    Sub Clear_All()

        '************************************************************************
        'THIS ROUTINE CLEARS ALL ITEMS FROM THE SCREEN
        '
        'CALLED BY: CMD_CLEAR_CLICK
        '
        '************************************************************************

        CALC_OK = 0
        DAT_A.Text = ""
        DAT_Q.Text = ""
        DAT_P.Text = ""
        DAT_Z.Text = ""
        DAT_T.Text = ""
        DAT_VEL.Text = ""
        DAT_ZB.Text = "1"
        DAT_ZF.Text = "1"
        DAT_LST_D.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Clear_Form()

        ' With no file name, CMD_CLOSE stops offering to save.
        FILENAME = ""
        Text = "Velocity..."

    End Sub

    ''' <summary>
    ''' Matches the elevation row to the atmospheric-pressure method. Method 0 disables the row.
    ''' Method 11 relabels it "Atm Pressure:" with absolute pressure units. All other methods
    ''' relabel it "Elevation:" with length units. The previous unit is kept when the kind of unit
    ''' does not change.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)

        '***********************************************************************
        'SET PATM CONTROLS
        '
        'CALLS TO: Make_List_Units(), Set_List()
        '***********************************************************************

        Dim OLD_UNITS As String = UNIT_LST_ZUS.Text
        Dim UNIT_CHANGE As Short = 0

        ' A label starting with "A" means the row was already in pressure mode, so the old unit is
        ' still a pressure unit and can be restored.
        If Microsoft.VisualBasic.Left(LBL_Z.Text, 1) = "A" Then UNIT_CHANGE = 1

        Select Case PA_METHOD

            'USER DEFINED ATMOSPHERIC PRESSURE

            Case 0
                ' Method 0 takes no row input, so the label, box and unit list are disabled but
                ' not cleared.
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False

                'SPECIFIED ATMOSPHERIC PRESSURE

            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                ' The unit list is rebuilt, so a pressure unit has to be selected again
                ' afterwards.
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

                If UNIT_CHANGE Then

                    Set_List(UNIT_LST_ZUS, OLD_UNITS)

                Else

                    ' Coming from elevation mode, the old unit is a length unit, so the absolute
                    ' form of the static pressure unit is chosen instead.
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))

                End If

                'ELEVATION BASED METHODS

            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                ' Rebuilt with length units; OLD_UNITS is used again here.
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Set_List(UNIT_LST_ZUS, OLD_UNITS)

        End Select

    End Sub

    ''' <summary>
    ''' The solved quantity is written back through the matching by-reference argument; the caller's
    ''' PFPC is passed as P. The diameter and velocity branches also return their result. The
    ''' pressure and flow branches leave the return value at 0, so the caller's -1 test only applies
    ''' to those two.
    ''' </summary>
    Function Calc_Vel(ByRef CALCVAR As String, ByRef VEL As Single, ByRef Q As Double, ByRef D As Single, ByRef PB As Single, ByRef P As Single, ByRef TF As Single, ByRef TB As Single, ByRef ZF As Single, ByRef ZB As Single, ByRef SOS As Single) As Single

        '************************************************************************
        '
        'Calculate Velocity, Flow Rate, Pipe Inside Diameter, or Static Pressure
        '
        'Returns Velocity, Flow Rate, Pipe Inside Diameter, or Static Pressure depending in input variable
        '
        'CALLED BY: CALCULATE()
        '
        'INPUT VARIABLES:
        '   CALCVAR     Variable to Calculate:  'D' = Pipe Inside Diameter
        'Q = Flow Rate
        'P = Static Pressure
        'VEL = Velocity
        '   VEL         Velocity
        '   Q           Flow Rate
        '   D           Pipe Inside Diameter
        '   PB          Base Pressure
        '   P           Static Pressure
        '   TF          Flowing Temperature
        '   TB          Base Temperature
        '   ZF          Flowing Compressibility
        '   ZB          Base Compressibility
        '   SOS         Sonic Velocity
        '
        '************************************************************************

        Select Case CALCVAR

            ' Diameter comes from the flow, velocity and both pressure, temperature and
            ' compressibility pairs.
            Case "D"
                Calc_Vel = FNCT_CALC.Calc_Velocity_D(Q, VEL, PB, P, TF, TB, ZF, ZB)

                ' Written back so that Calculate can format D.
                D = Calc_Vel

                'CALCULATE PRESSURE

            Case "P"

                If D = 0 And VEL = 0 And TB = 0 And ZB = 0 Then
                    'PREVENT DIVISION BY ZERO

                    P = 0

                Else

                    ' This is the flow formula below solved for P. With everything else fixed,
                    ' doubling Q doubles P, and doubling D halves it because D is squared.
                    P = Q * (0.05092958 * PB * TF * ZF) / ((D ^ 2) * (VEL * TB * ZB))

                End If

                'CALCULATE FLOW RATE

            Case "Q"

                If TF = 0 And PB = 0 And ZF = 0 Then
                    'PREVENT DIVISION BY ZERO

                    Q = 0

                Else

                    ' Flow grows with D squared and in direct proportion to velocity and absolute
                    ' pressure, so doubling D at the same velocity gives four times the flow.
                    Q = ((D ^ 2) / (0.05092958 * PB * TF * ZF)) * (VEL * P * TB * ZB)

                End If

            Case "VEL"
                ' Sonic velocity is passed in as well, and the result is written back to VEL.
                Calc_Vel = FNCT_CALC.Calc_Velocity(Q, D, PB, P, TF, TB, ZF, ZB, SOS)
                VEL = Calc_Vel

        End Select

    End Function

    ''' <summary>
    ''' Pressing Enter recalculates only after Calculate has been clicked since the last load, open
    ''' or clear; before that it just marks results stale.
    ''' </summary>
    Sub CK_Calc()

        'CHECK CALCULATION FLAG

        If CALC_OK Then

            CMD_CALC_Click(CMD_CALC, New System.EventArgs())

        Else

            Clear_Form()

        End If

    End Sub

    ''' <summary>
    ''' Reads the layout that Save_Data writes, line for line. A verno above 60 (GC61 files) passes
    ''' flag 1 to the gas-property reader, and 60 passes 0. Size and elevation units are applied
    ''' after the file closes. Read errors are skipped.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        Dim FILE_NO As Short
        Dim FILE_VER As String = ""
        Dim LOCAL_VAL As Single
        Dim LOCAL_USYS As String = ""
        Dim SUS As String = ""
        Dim ZUS As String = ""

        '************************************************************************

        On Error Resume Next

        CALC_OK = 0
        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input)

        ' The version tag has already been matched by File_Router; it is read here only to move
        ' past it.
        Input(FILE_NO, FILE_VER)

        'GET STORED VALUES

        Input(FILE_NO, LOCAL_VAL)
        ' The area value comes first, matching Save_Data's second line.
        DAT_A.Text = Format(LOCAL_VAL, "0.##########")

        Input(FILE_NO, LOCAL_VAL)
        DAT_Q.Text = Format(LOCAL_VAL, "0.##########")

        Input(FILE_NO, LOCAL_VAL)
        DAT_P.Text = Format(LOCAL_VAL, "0.##########")

        Input(FILE_NO, LOCAL_VAL)
        DAT_Z.Text = Format(LOCAL_VAL, "0.##########")

        Input(FILE_NO, LOCAL_VAL)
        DAT_T.Text = Format(LOCAL_VAL, "0.##########")

        Input(FILE_NO, LOCAL_VAL)
        DAT_VEL.Text = Format(LOCAL_VAL, "0.##########")

        Input(FILE_NO, LOCAL_VAL)
        DAT_ZB.Text = Format(LOCAL_VAL, "0.##########")

        Input(FILE_NO, LOCAL_VAL)
        DAT_ZF.Text = Format(LOCAL_VAL, "0.##########")

        Input(FILE_NO, LOCAL_USYS)
        FNCT_LIST.Set_List(LST_METHOD, LOCAL_USYS)

        Input(FILE_NO, LOCAL_USYS)
        FNCT_LIST.Set_List(UNIT_LST_QUS, LOCAL_USYS)

        Input(FILE_NO, LOCAL_USYS)
        FNCT_LIST.Set_List(UNIT_LST_PUS, LOCAL_USYS)

        Input(FILE_NO, LOCAL_USYS)
        FNCT_LIST.Set_List(UNIT_LST_TUS, LOCAL_USYS)

        Input(FILE_NO, LOCAL_USYS)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, LOCAL_USYS)

        ' Held until the end, because restoring the method and running Set_Patm rebuild these two
        ' lists.
        Input(FILE_NO, SUS)
        Input(FILE_NO, ZUS)

        Input(FILE_NO, LOCAL_USYS)
        FNCT_LIST.Set_List(DAT_LST_D, LOCAL_USYS)

        'INPUT CODE

        Input(FILE_NO, CALC_ITEM)

        ' The stored number is turned back into the highlighted label through its click handler,
        ' which also sets CALC_ITEM.
        Select Case CALC_ITEM

            Case 0
                CALC_LBL_SIZE_Click(CALC_LBL_SIZE, New System.EventArgs())

            Case 1
                CALC_LBL_Q_Click(CALC_LBL_Q, New System.EventArgs())

            Case 2
                CALC_LBL_P_Click(CALC_LBL_P, New System.EventArgs())

            Case 5
                CALC_LBL_VEL_Click(CALC_LBL_VEL, New System.EventArgs())


        End Select

        ' The flag tells Read_GP_GC60 which gas-property layout to read: 1 for GC61 files, 0 for
        ' GC60.
        If verno > 60 Then

            FNCT_GP.Read_GP_GC60(FILE_NO, GP, 1)

        Else

            FNCT_GP.Read_GP_GC60(FILE_NO, GP, 0)

        End If

        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)

        LOCAL_TITLE = LineInput(FILE_NO)
        LOCAL_PROJECT = LineInput(FILE_NO)
        LOCAL_PREPARED = LineInput(FILE_NO)
        LOCAL_REVIEWED = LineInput(FILE_NO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)

        FileClose(FILE_NO)
        On Error GoTo 0

        ' Restored into the rebuilt lists now that the file is closed.
        FNCT_LIST.Set_List(UNIT_LST_ZUS, (ZUS))
        FNCT_LIST.Set_List(UNIT_LST_SUS, (SUS))

    End Sub

    ''' <summary>
    ''' Moves the "calculated" marking to one label and its data control. All four labels lose their
    ''' underline and calculated tooltip, all five size, flow, pressure and velocity controls return
    ''' to input styling, and then LBL and DAT are marked.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)

        'THIS ROUTINE SETS THE CALCULATION DATA CONTROLS

        'CLEAR EXISTING UNDERLINING

        Set_Font_Underline(CALC_LBL_P, 0)
        Set_Font_Underline(CALC_LBL_Q, 0)
        Set_Font_Underline(CALC_LBL_SIZE, 0)
        Set_Font_Underline(CALC_LBL_VEL, 0)

        'SET DEFAULT TOOLTIPS

        Set_Calc_Tip_(CALC_LBL_SIZE, 0, TT)
        Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        Set_Calc_Tip_(CALC_LBL_P, 0, TT)
        Set_Calc_Tip_(CALC_LBL_VEL, 0, TT)

        'CLEAR BACKGROUND COLORS

        Set_Calc(DAT_LST_D, 0, 4, TT)
        Set_Calc(DAT_A, 0, 0, TT)

        Set_Calc(DAT_Q, 0, 0, TT)
        Set_Calc(DAT_P, 0, 0, TT)
        Set_Calc(DAT_VEL, 0, 0, TT)

        'SET CALCULATION VARIABLE

        CALC_ITEM = LBL.Tag

        'INDICATE CALCULATED CONTROL

        Set_Font_Underline(LBL, 1)
        ' CALC_ITEM was just taken from the label's Tag string ("0" size, "1" flow, "2" pressure,
        ' "5" velocity); Option Strict Off converts it to Short.
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)

        'SET INFO BUTTON STATUS

        If CALC_ITEM Then
            ' The pipe selector and info buttons stay usable only while size is an input, that is,
            ' while CALC_ITEM is nonzero.
            CMD_SEL_PIPE.Enabled = True
            CMD_INFO.Enabled = True
        Else
            CMD_SEL_PIPE.Enabled = False
            CMD_INFO.Enabled = False
        End If

        'SET FOCUS

        If DAT.Focused Then SelectNextControl(DAT, True, True, True, True)

        ' Changing the solved item makes the old results stale.
        Clear_Form()

    End Sub

    Private Sub LST_METHOD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, e, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    ''' <summary>
    ''' Switches the size row between a pipe-size combo with diameter units and an area box with
    ''' area units. The current size text and unit are kept before the lists are rebuilt and
    ''' restored afterwards. CK_Calc runs last, after the switch.
    ''' </summary>
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles LST_METHOD.SelectedIndexChanged

        'THIS ROUTINE LOADS & DISPLAYS THE UNIT & DATA VALUES

        Dim STORE_LIST, STORE_H2O As String

        ' Saved before the lists are rebuilt, because rebuilding replaces the items.
        STORE_LIST = DAT_LST_D.Text
        STORE_H2O = UNIT_LST_SUS.Text

        Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)

            'DIAMETER BASED MODE

            Case 1

                CALC_LBL_SIZE.Text = "Diameter"

                'SHOW SELECT BUTTONS

                CMD_SEL_PIPE.Visible = True
                CMD_INFO.Visible = True

                'MAKE SIZE LIST OR DATA SIZE 

                DAT_LST_D.Visible = True
                DAT_A.Visible = False

                'REFILL PIPE SIZE LIST 

                Make_List_Prop(DAT_LST_D, "PIPE", -1)
                ' Restores the previous code into the rebuilt pipe list.
                Set_List(DAT_LST_D, STORE_LIST)

                Make_List_Units(UNIT_LST_SUS, "DUS", -1)

                'SELECT DISPLAY LIST IF REQUIRED  

                Set_List(UNIT_LST_SUS, STORE_H2O)

                'AREA BASED MODE

            Case 2

                CALC_LBL_SIZE.Text = "Area"

                'HIDE SELECT BUTTONS

                CMD_SEL_PIPE.Visible = False
                CMD_INFO.Visible = False

                'MAKE SIZE LIST OR DATA SIZE 

                DAT_A.Visible = True
                DAT_LST_D.Visible = False

                ' Only the unit list changes in area mode; the pipe list is kept as it is.
                Make_List_Units(UNIT_LST_SUS, "AUS", -1)

                'SELECT DISPLAY LIST IF REQUIRED  

                Set_List(UNIT_LST_SUS, STORE_H2O)

        End Select

        ' When size is the solved item, the marking moves to whichever size control is now
        ' visible.
        If CALC_ITEM = 0 Then CALC_LBL_SIZE_Click(CALC_LBL_SIZE, New System.EventArgs())

        'CHECK CALCULATION

        CK_Calc()

    End Sub

    ''' <summary>
    ''' Each unit list handles Enter with the same pattern as the data boxes.
    ''' </summary>
    Private Sub UNIT_LST_PUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, e, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, e, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_SUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_SUS.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, e, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, e, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_VELUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, e, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress

        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, e, True)

        If KeyAscii = 13 Then CK_Calc()

    End Sub

    ''' <summary>
    ''' The method list gets focus once the form is on screen.
    ''' </summary>
    Private Sub CalcVelocity_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        LST_METHOD.Focus()

    End Sub

    ''' <summary>
    ''' Shows the compressibility boxes only for method 11, the user-entered method. Any blank or
    ''' non-positive entry becomes "1", so Calculate's check that both values are above zero passes
    ''' by default.
    ''' </summary>
    Sub Set_ZF(ByRef Z_METHOD As Short)

        'SET CONTROLS RELATING TO THE COMPRESSIBILITY FACTOR METHODS

        Select Case Z_METHOD

            Case 11
                LBL_ZB.Visible = True
                DAT_ZB.Visible = True

                'IF NO VALUE THEN SET TO 1

                If CVal(DAT_ZB.Text) <= 0 Then DAT_ZB.Text = "1"

                LBL_ZF.Visible = True
                DAT_ZF.Visible = True

                'IF NO VALUE THEN SET TO 1

                If CVal(DAT_ZF.Text) <= 0 Then DAT_ZF.Text = "1"

            ' Other methods hide the boxes; their text is kept and still saved to file.
            Case Else
                LBL_ZB.Visible = False
                DAT_ZB.Visible = False
                LBL_ZF.Visible = False
                DAT_ZF.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Any unit change marks results stale; values are not converted to the new unit.
    ''' </summary>
    Private Sub UNIT_LST_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged, UNIT_LST_SUS.SelectedIndexChanged,
        UNIT_LST_ZUS.SelectedIndexChanged, UNIT_LST_TUS.SelectedIndexChanged, UNIT_LST_QUS.SelectedIndexChanged, UNIT_LST_PUS.SelectedIndexChanged

        Clear_Form()

    End Sub

    ''' <summary>
    ''' Chooses the reader from the file's version tag. The return is 1 when a file is loaded, 0
    ''' when the operation was cancelled and -1 for an unknown tag.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        Select Case ver_str

            ' GC50 and GC51 share a reader; only GC51 files hold the compressibility factors.
            Case "GC50_VEL"
                Call Get_GC50(filename, 0)

            Case "GC51_VEL"
                Call Get_GC50(filename, 1)

            Case "GC60_VEL"
                Call Get_GC60(filename, 60)

            ' The current tag uses the GC60 reader with the newer gas-property flag.
            Case VER_NO
                Call Get_GC60(filename, 61)

            Case "CANCEL"
                'OPERATION WAS CANCELLED
                Return (0)

            ' Unknown tags are refused without reading anything.
            Case Else
                Return (-1)

        End Select

        Return (1)

    End Function

    ''' <summary>
    ''' Opens the extra-actions menu for this button.
    ''' </summary>
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click

        Call FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)

    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click

        ' The new instance's constructor makes it an MDI child of LantaNia before it is handed to
        ' Open_Duplicate_Form.
        Dim OpenDupForm As CalcVelocity = New CalcVelocity()
        Open_Duplicate_Form(Me, OpenDupForm)

    End Sub

End Class
