''' <summary>
''' Solves a valve sizing case: inputs are read from the text boxes and unit lists, converted to
''' working units and, for gauge pressure units, raised by an atmospheric pressure. The inputs then
''' go to FNCT_VALVE.Calc_Valve in the mode chosen by CALC_ITEM, and the solved item, outlet
''' velocity, pressure drop and factor ratio are written back. Flags shared across handlers steer
''' this: FORM_LOADING silences result clearing while loading, CALC_OK decides whether Enter or a
''' valve change recalculates or only clears results, and CALC_DONE marks results as current.
''' Save_Data writes a line-ordered file headed by VER_NO, and File_Router sends each header to the
''' reader for that layout. Deactivate publishes the inputs for other screens, and the first Paint
''' imports theirs.
''' </summary>
Friend Class CalcValve
    Inherits System.Windows.Forms.Form

    'Valve Flow Data

    'Local Constants
    Const VER_NO As String = "GC61_VLV"
    ''' <summary>
    ''' Index into APPFORM and the key given to Place_Form, Save_Form and Ck_Shared_Form; Deactivate
    ''' also writes it to SHARED_FORMNO.
    ''' </summary>
    Const FORMNO As Short = 33
    Const FORM_TITLE As String = "Valve Values"
    ''' <summary>
    ''' Extension handed to the open and save file dialogs.
    ''' </summary>
    Const FILE_EXT As String = "vlv"

    'Local Variables 
    Dim CALC_ITEM As Short
    ''' <summary>
    ''' Flow result of a check-only Calculate call, kept in working units and never divided back to
    ''' a display unit.
    ''' </summary>
    Dim CK_Q As Single
    Dim FILENAME As String
    ''' <summary>
    ''' Short used as a flag: set TRUE at the end of Load and cleared by the first Paint, so shared
    ''' data is imported only once.
    ''' </summary>
    Dim FIRST_PAINT As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    ''' <summary>
    ''' Set TRUE after a successful calculation and cleared by Turn_Off_Match, except while the form
    ''' is loading.
    ''' </summary>
    Dim OK_LIST As Short
    ''' <summary>
    ''' Zero after load, clear and file open, and 1 once Calculate is clicked; CK_Calc recalculates
    ''' only while it is nonzero.
    ''' </summary>
    Dim CALC_OK As Short
    Dim VEL_LIMIT As Single
    ''' <summary>
    ''' Atmospheric pressure added in the last Calculate run, in working pressure units and 0 for
    ''' absolute units; the print routine reports it.
    ''' </summary>
    Dim PATM As Single
    Dim ZF As Single
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    ''' <summary>
    ''' 1 only after a full calculation succeeds; Clear_Form resets it, and printing shows
    ''' "Calculation Not Completed" while it is 0.
    ''' </summary>
    Dim CALC_DONE As Short
    ''' <summary>
    ''' 1 only through the Cancel button; then FormClosed skips the ini save and Deactivate skips
    ''' publishing shared data.
    ''' </summary>
    Dim CANCEL_OK As Short
    ''' <summary>
    ''' Passed to Form_Initialize and later prefixed to the form name to build the ini file written
    ''' on close.
    ''' </summary>
    Dim FRM_INI_PATH As String
    ''' <summary>
    ''' 1 only during Load; Clear_Form and Turn_Off_Match return early while it is set.
    ''' </summary>
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' Set by every Clear_Form and reset by the first Paint, an open and a save, so the save prompt
    ''' on Close only sees changes made since the latest of those.
    ''' </summary>
    Dim CHANGED As Short

    'Base Properties
    Dim GP As BASE_PROP

    ''' <summary>
    ''' A zero Q_CK_ONLY runs a full solve for the item picked by CALC_ITEM, with input checks and a
    ''' display update. A nonzero value is used as a valve list index instead: the flow is solved
    ''' with that valve's listed factor, stored in CK_Q, and the sub returns before touching any
    ''' control.
    ''' </summary>
    Private Sub Calculate(ByRef Q_CK_ONLY As Short)
        'Calculate Valve Flow Rate - Flow Rate Via Iteration

        'CALC_ITEM
        '  0 - No Calculated Values
        '  1 - Valve Factor
        '  2 - Flow Rate
        '  3 - Inlet Pressure
        '  4 - Outlet Pressure

        Dim DP_LIMIT As Single
        ' Filled by Get_GP_Calc_Values; GP_PA_METHOD picks the atmospheric pressure method,
        ' SG and CPCV go to Calc_Valve and the velocity limit, and PB and TB go to the velocity
        ' routine.
        Dim PB As Single
        Dim TB As Single
        Dim SG As Single
        Dim MU As Single
        Dim CPCV As Single
        Dim HV As Single
        Dim PRP_FILE As String
        Dim GP_PA_METHOD As Short
        Dim Z_METHOD As Short

        ' Mode string for Calc_Valve: "CV", "Q", "P1" or "P2", naming the unknown.
        Dim DELP As String
        Dim VALVE_FACTOR As Single
        Dim RATED_FACTOR As Single
        Dim DP As Single
        Dim P_IN As Single
        Dim P_OUT As Single
        Dim F_PUS As Single
        Dim P_US As String
        Dim FLOW As Double
        Dim F_QUS As Single
        Dim Q_US As String
        Dim VALVE_INDEX As Short
        Dim TEMP_STATIC As Single
        Dim TEMP_IN As Single
        Dim VEL As Single
        Dim ELEV As Single
        Dim T_US As String
        Dim Z_US As String
        Dim Z1 As Single
        ' Initialised because it is passed by reference to Get_GP_Calc_Values below.
        PRP_FILE = ""

        'See If Information Is Acceptable - Get Values 
        On Error GoTo ERROR_LABEL

        'Get Valve Factor - Size/Type
        VALVE_INDEX = FNCT_LIST.Get_List_Itemdata(DAT_LST_ST)

        'Get Factor From List 
        RATED_FACTOR = CVal(DAT_CGRATE.Text)

        'Get Valve Factor - Required
        VALVE_FACTOR = CVal(DAT_CGCALC.Text)

        'Get Flow Rate
        Q_US = UNIT_LST_QUS.Text
        ' Calc_Fact gives the multiplier from the chosen display unit to the working unit; the
        ' solved flow is later divided by the same F_QUS. For example, 100 entered with a factor
        ' of 2 becomes 200 internally and is shown again as 200 / 2 = 100.
        F_QUS = FNCT_CALCFACT.Calc_Fact("QUS", Q_US, 0)
        FLOW = CVal(DAT_Q.Text) * F_QUS

        'Get Inlet Pressure
        P_US = UNIT_LST_PUS.Text
        F_PUS = FNCT_CALCFACT.Calc_Fact("PUS", P_US, 0)
        ' Inlet and outlet pressures share one unit list, so F_PUS converts both and converts
        ' results back.
        P_IN = CVal(DAT_PIN.Text) * F_PUS

        'Get Outlet Pressure
        P_OUT = CVal(DAT_POUT.Text) * F_PUS

        'Get Temp In
        T_US = UNIT_LST_TUS.Text
        ' Temperature is converted with Calc_T, which takes source and target units instead of a
        ' factor; validation below requires the converted value to be above zero.
        TEMP_IN = FNCT_CALCFACT.Calc_T(T_US, "R", CVal(DAT_TIN.Text))

        'Get Elevation
        Z1 = CVal(DAT_Z.Text)
        Z_US = UNIT_LST_ZUS.Text
        ' The raw Z1 is kept apart from the converted ELEV because atmospheric method 11 reads the
        ' same box as a pressure, not as a length.
        ELEV = Z1 * FNCT_CALCFACT.Calc_Fact("LUS", Z_US, 0)

        'Get Base Values
        If FNCT_GP.Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP_FILE, GP_PA_METHOD,
            Z_METHOD, 0) < 0 Then
            ' A negative return from the base value lookup stops the run before any pressure is
            ' adjusted, and focus moves to the Base Conditions button.
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BCOND.Focus()
            Exit Sub
        End If

        'Make Sure Base Condition & Current Calculation Pressure Are Same
        If FNCT_CALCFACT.Pus_Is_Abs(P_US) Then
            ' Absolute pressure units need no correction, so nothing is added to either pressure.
            PATM = 0
        Else
            ' Method 11 treats the elevation box as a direct atmospheric pressure in the units
            ' chosen beside it, for example 14.7 with a unit factor of 1 gives PATM 14.7. Every
            ' other method derives PATM from the converted elevation.
            If GP_PA_METHOD = 11 Then
                PATM = Z1 * FNCT_CALCFACT.Calc_Fact("PUS", Z_US, 0)
            Else
                PATM = FNCT_PATM.Calc_Patm(ELEV, ELEV, GP_PA_METHOD)
            End If
        End If

        'Add Atm To Calc Pressures
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        'Add Atm Pressure To Calculated Pressures
        P_IN = P_IN + PATM
        P_OUT = P_OUT + PATM

        'Get Valve Information
        If Q_CK_ONLY = 0 Then

            'Make Sure Calculation Item Is Selected
            Select Case CALC_ITEM
                ' CALC_ITEM values 1 to 4 match the Tag strings set on the four clickable labels.
                Case 1
                    DELP = "CV"
                Case 2
                    DELP = "Q"
                Case 3
                    DELP = "P1"
                Case 4
                    DELP = "P2"
                ' CALC_ITEM 0 means no label has been chosen, so there is nothing to solve.
                Case Else
                    MsgBox("No Item Selected For Calculation.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Sub
            End Select

            'Make Sure Values Are Good 
            If VALVE_FACTOR <= 0 And DELP <> "CV" Then
                MsgBox("Unacceptable Valve Factor.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_CGCALC.Focus()
                Exit Sub
            End If
            ' Inlet above outlet is enforced only when both pressures are inputs; when one is
            ' solved, its entered value is replaced anyway.
            If P_IN <= P_OUT Then
                If DELP <> "P1" And DELP <> "P2" Then
                    MsgBox("Unacceptable Pressure Value - Inlet Pressure Must Be Greater Than Outlet Pressure.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_PIN.Focus()
                    Exit Sub
                End If
            End If
            If TEMP_IN <= 0 Then
                MsgBox("Unacceptable Inlet Flowing Temperature Value.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_TIN.Focus()
                Exit Sub
            End If

            'Make Sure Base Properties Are OK
            If FNCT_GP.Ck_GP_Values(GP, 1, 1, 0) = 0 Then Exit Sub

            If PATM < 0 Then
                MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
                Exit Sub
            End If
        Else
            ' The check path skips every validation above and ignores CALC_ITEM: it always solves
            ' flow using the factor stored for the given valve index.
            VALVE_INDEX = Q_CK_ONLY
            VALVE_FACTOR = VLV(VALVE_INDEX).CV
            DELP = "Q"
        End If

        ' The display code below reads the solved item from the variable that matches DELP, so the
        ' variables passed here must stay the same ones used afterwards.
        If Not FNCT_VALVE.Calc_Valve(DELP, VALVE_INDEX, VALVE_FACTOR, FLOW, P_IN, P_OUT, TEMP_IN, SG, CPCV) Then
            MsgBox("Error Calculating Valve Values.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
            Exit Sub
        End If

        'Calculate Static Temperature
        TEMP_STATIC = TEMP_IN - ((P_IN - P_OUT) / PATM)
        TEMP_STATIC = FNCT_CALCFACT.Calc_T("R", T_US, TEMP_STATIC)

        'Check Flow Rate Call
        If Q_CK_ONLY Then
            ' The check path returns here with flow still in working units, before any text box,
            ' colour or flag is changed.
            CK_Q = FLOW
            Exit Sub
        End If

        'Update Display
        Select Case DELP
            Case "CV"
                ' DEC(40) was set to three decimals in Load, the same format used for the rated
                ' factor.
                DAT_CGCALC.Text = Format(VALVE_FACTOR, DEC(40).FORMAT_STR)
            Case "Q"
                DAT_Q.Text = Format(FLOW / F_QUS, DEC(6).FORMAT_STR)
            Case "P1"
                ' A zero absolute inlet pressure from the solver is shown as "Error" rather than
                ' being converted back to the display unit.
                If P_IN <> 0 Then
                    DAT_PIN.Text = Format((P_IN - PATM) / F_PUS, DEC(10).FORMAT_STR)
                Else
                    DAT_PIN.Text = "Error"
                End If
            Case "P2"
                ' Subtracting PATM turns the absolute result back to gauge: 54.7 - 14.7 = 40
                ' before unit conversion.
                DAT_POUT.Text = Format((P_OUT - PATM) / F_PUS, DEC(10).FORMAT_STR)
        End Select

        'Outlet Velocity Via Equivalent Pipe Dia
        VEL = FNCT_CALC.Calc_Velocity(FLOW, VLV(VALVE_INDEX).D * FNCT_CALCFACT.Calc_Fact("DUS", VLV(VALVE_INDEX).DUS, 0), PB, P_OUT, TEMP_IN, TB, 1, 1, 0)
        VEL_LIMIT = FNCT_CALC.Calc_Velocity_Limit(CPCV, TEMP_IN, SG, 0, 0)

        'Outlet Velocity
        DAT_VEL.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(VEL, VEL_LIMIT, 0))
        ' Converted from working units to the unit chosen in the velocity list.
        DAT_VEL.Text = Format(VEL / FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0), DEC(14).FORMAT_STR)

        'Pressure Drop
        DP = P_IN - P_OUT
        DAT_DP.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(DP_LIMIT, DP, 0))
        ' Both pressures carry the same PATM, so the drop equals the gauge difference: 64.7 - 54.7
        ' = 10. Unlike the other outputs, the unit text is appended here.
        DAT_DP.Text = Format(DP / F_PUS, DEC(10).FORMAT_STR) & " " & P_US

        DAT_RATIO.ForeColor = FNCT_COLOR.Set_VB_Color(-2147483640)
        'Ratio
        If RATED_FACTOR > 0 Then
            ' The required factor becomes a percentage of the rated one: 4.5 against 6 gives 75,
            ' shown as "75.00%" in the two-decimal DEC(35) format.
            VALVE_FACTOR = VALVE_FACTOR / RATED_FACTOR * 100

            ' The colour warning applies only when the factor itself was solved, flagging values
            ' below LO_VLV_CK or above HI_VLV_CK.
            If DELP = "CV" Then
                If VALVE_FACTOR < LO_VLV_CK Then
                    DAT_RATIO.ForeColor = FNCT_COLOR.Set_VB_Color(255)
                End If

                'Check For Greater Than 100%
                If VALVE_FACTOR > HI_VLV_CK Then
                    DAT_RATIO.ForeColor = FNCT_COLOR.Set_VB_Color(255)
                End If
            End If
            DAT_RATIO.Text = Format(VALVE_FACTOR, DEC(35).FORMAT_STR) & "%"
        Else
            ' Taken when the rated factor is not positive, for example when no valve is selected.
            DAT_RATIO.Text = " N/A"
        End If
        OK_LIST = TRUE
        CALC_DONE = 1
        ' Removes the asterisks that Clear_Form puts on the button, marking the results as
        ' current.
        CMD_CALC.Text = "Ca&lculate"

CALC_EXIT:
        On Error GoTo 0
        Exit Sub

' Any runtime error in the body lands here, including bad numbers in the boxes; Resume CALC_EXIT
' clears the handler before leaving.
ERROR_LABEL:

        'Set App As Active 
        FNCT_APP.Set_App_Wait(0)

        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
        Resume CALC_EXIT
    End Sub


    Private Sub DAT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.TextChanged, DAT_POUT.TextChanged, DAT_Z.TextChanged, DAT_PIN.TextChanged, DAT_TIN.TextChanged, DAT_CGCALC.TextChanged

    End Sub

    Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter, DAT_POUT.Enter, DAT_Z.Enter, DAT_PIN.Enter, DAT_TIN.Enter, DAT_CGCALC.Enter
        ' Shared focus handling for all six editable value boxes.
        FNCT_FORMS.Form_Got_Focus(eventSender)
    End Sub

    Private Sub Dat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress, DAT_POUT.KeyPress, DAT_Z.KeyPress, DAT_PIN.KeyPress, DAT_TIN.KeyPress, DAT_CGCALC.KeyPress
        ' Enter (13) runs CK_Calc: a new calculation once Calculate has been clicked since the
        ' last load, clear or open, and otherwise only clearing the results.
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' FORM_LOADING is raised first so that list filling and initialisation, which can change list
    ''' selections, do not clear results or turn off matching.
    ''' </summary>
    Private Sub CalcValve_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = 0
        ' Global flag set while this form is open and cleared again in FormClosed.
        BASE_BLOCK = 1
        ZF = 1

        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

        'Set Form Location
        FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        'Set Help Button
        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = 1

        'Load The Data Lists...
        FNCT_LIST.Make_List_Prop(DAT_LST_ST, "VALVE", TRUE)
        FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", TRUE)
        ' The same list is filled twice, first with TRUE and then with FALSE. Calculate later
        ' tests the selection with Pus_Is_Abs, so this list can hold gauge and absolute units
        ' together.
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", TRUE)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", FALSE)
        FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", TRUE)
        FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "LUS", TRUE)
        FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", TRUE)

        'Set Number Formats
        DEC(40).FORMAT_STR = FNCT_DEC.Set_Dec(3)
        DEC(35).FORMAT_STR = FNCT_DEC.Set_Dec(2)

        'Initialize Form Position...
        FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        'Set Form Colors
        DAT_CGRATE.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
        DAT_DP.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
        DAT_RATIO.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
        DAT_VEL.BackColor = FNCT_COLOR.Set_VB_Color(8454143)

        ' Lets the first Paint import shared data once the form is fully built.
        FIRST_PAINT = TRUE
        FORM_LOADING = 0

    End Sub


    ''' <summary>
    ''' On first paint only, and only when PREF(2) is nonzero, data from another screen is pulled
    ''' in. A result of 0 changes nothing and 2 lets Set_Shared_Form fill the whole form. Any other
    ''' result copies each nonempty field of SHARED_PIPE_DATA together with its unit.
    ''' </summary>
    Private Sub CalcValve_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        'Add Shared Data If Screen Is Activated

        If FIRST_PAINT Then

            If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE  'No Shared Data Or Form Not The Same As Current Form

                    Case SHARE_FORMNO.SAME  'Update The Form 
                        Set_Shared_Form(Me)
                    Case Else
                        With SHARED_PIPE_DATA
                            'Update The Form Data
                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                                FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)
                            End If

                            If .P1 <> "" Then
                                DAT_PIN.Text = .P1
                                FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                            End If

                            If .P2 <> "" Then
                                ' Outlet pressure has no unit of its own; it uses the pressure
                                ' unit already set alongside P1.
                                DAT_POUT.Text = .P2
                            End If

                            If .T1 <> "" Then
                                DAT_TIN.Text = .T1
                                FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                            End If

                            If .Z1 <> "" Then
                                DAT_Z.Text = .Z1
                                FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
                            End If

                            If .VELUS <> "" Then
                                FNCT_LIST.Set_List(UNIT_LST_VELUS, .VELUS)
                            End If

                        End With

                End Select

            End If


            FIRST_PAINT = FALSE
            CHANGED = 0
        End If


    End Sub


    ''' <summary>
    ''' Unless the form was cancelled, the current inputs are written to the form's ini file in the
    ''' same layout as a saved calculation. The form position is saved in either case.
    ''' </summary>
    Private Sub CalcValve_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim WFILE As String

        If CANCEL_OK = 0 Then
            WFILE = FRM_INI_PATH & Me.Name & ".ini"
            Save_Data(WFILE)
        End If

        FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0
    End Sub


    Private Sub DAT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_ST.KeyPress
        ' Enter inside the valve list recalculates or clears, the same as in the value boxes.
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Line order here is the file format that Get_GC60 reads back: header, program version, six
    ''' numbers, six list texts, CALC_ITEM, the base property block, four text fields and the notes.
    ''' Reordering any line breaks loading. A failing open or write shows a message and the file
    ''' is closed.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)

        Dim OUTFILE As Short

        On Error GoTo SAVE_ERROR
        OUTFILE = FreeFile()
        FileOpen(OUTFILE, FILE, OpenMode.Output)

        PrintLine(OUTFILE, VER_NO)
        PrintLine(OUTFILE, PRGM_VER)

        ' Numbers are written with WriteLine, which Input reads back as fields; list texts use
        ' PrintLine, which LineInput reads back.
        WriteLine(OUTFILE, CVal(DAT_CGCALC.Text))
        WriteLine(OUTFILE, CVal(DAT_Q.Text))
        WriteLine(OUTFILE, CVal(DAT_PIN.Text))
        WriteLine(OUTFILE, CVal(DAT_POUT.Text))
        WriteLine(OUTFILE, CVal(DAT_TIN.Text))
        WriteLine(OUTFILE, CVal(DAT_Z.Text))
        PrintLine(OUTFILE, DAT_LST_ST.Text)
        PrintLine(OUTFILE, UNIT_LST_QUS.Text)
        PrintLine(OUTFILE, UNIT_LST_PUS.Text)
        PrintLine(OUTFILE, UNIT_LST_TUS.Text)
        PrintLine(OUTFILE, UNIT_LST_ZUS.Text)
        PrintLine(OUTFILE, UNIT_LST_VELUS.Text)

        PrintLine(OUTFILE, CALC_ITEM)
        FNCT_GP.Write_GP(OUTFILE, GP)

        PrintLine(OUTFILE, LOCAL_TITLE)
        PrintLine(OUTFILE, LOCAL_PROJECT)
        PrintLine(OUTFILE, LOCAL_PREPARED)
        PrintLine(OUTFILE, LOCAL_REVIEWED)
        PrintLine(OUTFILE, LOCAL_NOTES)

        FileClose(OUTFILE)
        CHANGED = 0

        On Error GoTo 0
        Exit Sub

SAVE_ERROR:
        FileClose(OUTFILE)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    ''' <summary>
    ''' Reads the oldest layout. It skips a header and ten fields, reads the factor and operating
    ''' values, and reads units in the order flow, pressure, velocity, temperature, elevation.
    ''' Project, prepared and reviewed are blanked because this layout has none, and read errors are
    ''' ignored.
    ''' </summary>
    Sub Get_GC40(ByRef DATAFILE As String)
        Dim OUTFILE As Short
        Dim INDEX, CALC_TYPE As Short
        Dim LOCAL_DATA As String
        Dim LOCAL_DUMMY As Single
        Dim UNITS_P As String

        'Check For Version 4 Format Calculation File - Read & Set Data
        On Error Resume Next

        'Set App As Inactive
        CALC_OK = 0

        'Error Is OK, So Move Along...

        OUTFILE = FreeFile()
        FileOpen(OUTFILE, DATAFILE, OpenMode.Input)

        ' Consumes the header that File_Router has already matched.
        Input(OUTFILE, LOCAL_DATA)

        For INDEX = 0 To 9
            Input(OUTFILE, LOCAL_DATA)
        Next

        ' Two numbers follow; only the second one becomes the required factor.
        Input(OUTFILE, LOCAL_DUMMY)
        Input(OUTFILE, LOCAL_DUMMY)

        DAT_CGCALC.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_Q.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_PIN.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_POUT.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_TIN.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_Z.Text = Format(LOCAL_DUMMY, "0.##########")

        LOCAL_DATA = LineInput(OUTFILE)
        ' The valve code goes through MakeStr, while unit strings are mapped by
        ' Convert_Legacy_Units before matching list entries.
        FNCT_LIST.Set_List(DAT_LST_ST, FNCT_APP.MakeStr(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        LOCAL_DATA = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)
        FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        LOCAL_DATA = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)
        FNCT_LIST.Set_List(UNIT_LST_PUS, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        LOCAL_DATA = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        LOCAL_DATA = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)
        FNCT_LIST.Set_List(UNIT_LST_TUS, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        ' The elevation unit is held and only applied after the file is closed, just before
        ' Clear_Form.
        UNITS_P = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)

        ' In this layout the calculated item is counted from 0, so 0 picks the valve factor and 3
        ' the outlet pressure.
        Input(OUTFILE, CALC_TYPE)
        Select Case CALC_TYPE
            Case 0
                Calc_Click(CALC_LBL_CG, DAT_CGCALC)
            Case 1
                Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 2
                Calc_Click(CALC_LBL_PI, DAT_PIN)
            Case 3
                Calc_Click(CALC_LBL_PO, DAT_POUT)
        End Select

        LOCAL_TITLE = LineInput(OUTFILE)
        ' Notes_IO reads the remaining notes text from the still open file.
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(OUTFILE)

        FileClose(OUTFILE)

        'Restore Error Checking
        On Error GoTo 0

        'Set The Version 5 Elements...
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""

        'Set Elevation Units...
        FNCT_LIST.Set_List(UNIT_LST_ZUS, UNITS_P)

        'Clear Form & Re-set
        Clear_Form()
    End Sub


    Sub Turn_Off_Match()

        'Turn Off Match
        If FORM_LOADING Then Exit Sub
        ' Ignored while loading so list setup cannot clear the flag.
        OK_LIST = FALSE

    End Sub

    ''' <summary>
    ''' When focus leaves a form that was not cancelled and sharing is on, this form is registered
    ''' as the shared source. Its raw input texts and units are copied into SHARED_PIPE_DATA for
    ''' other screens' first paint.
    ''' </summary>
    Private Sub CalcValve_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        'Save Values For Use With Other Screens

        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)

        With SHARED_PIPE_DATA
            .Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .P1 = DAT_PIN.Text
            .PUS = UNIT_LST_PUS.Text
            .P2 = DAT_POUT.Text
            .PUS = UNIT_LST_PUS.Text
            .T1 = DAT_TIN.Text
            .TUS = UNIT_LST_TUS.Text
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .VELUS = UNIT_LST_VELUS.Text
        End With
    End Sub


    Public Sub Clear_Form()

        'Clear Current Form After Change Of Data Type

        CHANGED = 1
        ' CHANGED is set even while loading, but results are only wiped once loading is over.
        If FORM_LOADING Then Exit Sub

        DAT_DP.Text = ""
        DAT_RATIO.Text = ""
        DAT_VEL.Text = ""
        CALC_DONE = 0

        ' The asterisks mark the results as out of date until a calculation succeeds.
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

    ''' <summary>
    ''' Returns 1 with absolute P1 and P2 in working units, TF from Calc_T and the atmospheric
    ''' pressure in PATM. It returns 0 on a negative atmospheric value or any runtime error. The
    ''' PATM parameter hides the form field, so the field is left unchanged.
    ''' </summary>
    Public Function Get_Calc_Vars(ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef PATM As Single) As Short

        'Call To Get The Flow Data 

        On Error GoTo ERROR_LABEL

        Dim F_US As Single
        Dim STEST As Single
        Dim P_US As String
        Dim ELEV As Single
        Dim Z_US As String
        Dim Z As Single

        'Get Inlet Pressure
        P_US = UNIT_LST_PUS.Text
        F_US = FNCT_CALCFACT.Calc_Fact("PUS", P_US, 0)
        P1 = CVal(DAT_PIN.Text) * F_US

        'Get Outlet Pressure
        P2 = CVal(DAT_POUT.Text) * F_US

        'Get Temp In
        TF = FNCT_CALCFACT.Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_TIN.Text))

        'Get Elevation
        Z = CVal(DAT_Z.Text)
        Z_US = UNIT_LST_ZUS.Text
        ELEV = Z * FNCT_CALCFACT.Calc_Fact("LUS", Z_US, 0)

        'Get Atm Pressure
        Select Case GP.PATM_METHOD
            ' Unlike Calculate, the method is taken from GP.PATM_METHOD directly.
            Case 11

                PATM = Z * FNCT_CALCFACT.Calc_Fact("PUS", Z_US, 0)

            Case Else

                PATM = FNCT_PATM.Calc_Patm(ELEV, ELEV, GP.PATM_METHOD)

        End Select

        'Make Sure Base Condition & Current Calculation Pressure Are Same
        If FNCT_CALCFACT.Pus_Is_Abs(P_US) Then
            ' PATM is still returned for absolute units, but nothing is added: P1 of 60 absolute
            ' stays 60 while PATM comes back as 14.7.
            STEST = 0
        Else
            STEST = PATM
        End If
        If STEST < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
        Else
            'Return Off Memory - Add Atm To Calc Pressures
            P1 = P1 + STEST
            P2 = P2 + STEST
            Get_Calc_Vars = 1
        End If

LABEL1:
        On Error GoTo 0
        Exit Function

' Errors fall through to the exit, so the function returns its default 0 with no message.
ERROR_LABEL:
        Resume LABEL1

    End Function

    ''' <summary>
    ''' Reads the middle layout. Its header has a count of property fields and a status value that
    ''' decide how many fields are skipped. After that come the inputs, units in the order flow,
    ''' pressure, temperature, elevation, velocity, the 1-based CALC_ITEM, the base property block
    ''' and the text fields.
    ''' </summary>
    Sub Get_GC50(ByRef DATAFILE As String)
        Dim OUTFILE As Short
        Dim INDEX As Short
        Dim LOCAL_DATA As String

        'Check For Version 5 Format Calculation File - Read & Set Data
        On Error Resume Next

        'Set App As Inactive
        CALC_OK = 0

        'Error Is OK, So Move Along..
        OUTFILE = FreeFile()
        FileOpen(OUTFILE, DATAFILE, OpenMode.Input)

        Input(OUTFILE, LOCAL_DATA)
        LOCAL_DATA = LineInput(OUTFILE)

        Dim LOCAL_DUMMY As Single
        Dim NUMREC As Short
        Dim STATUS As Short

        Input(OUTFILE, STATUS)
        Input(OUTFILE, NUMREC)

        ' The loop includes both ends, so NUMREC 3 skips four fields.
        For INDEX = 0 To NUMREC

            'Get Properties..
            Input(OUTFILE, LOCAL_DATA)

        Next INDEX

        ' Skips STATUS - 99 fields: 102 skips three, and any value below 100 skips none.
        For INDEX = 100 To STATUS

            'Get Calculated Data
            Input(OUTFILE, LOCAL_DATA)

        Next INDEX

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_CGCALC.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_Q.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_PIN.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_POUT.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_TIN.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_Z.Text = Format(LOCAL_DUMMY, "0.##########")

        LOCAL_DATA = LineInput(OUTFILE)
        FNCT_LIST.Set_List(DAT_LST_ST, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        LOCAL_DATA = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)
        FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        LOCAL_DATA = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)
        FNCT_LIST.Set_List(UNIT_LST_PUS, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        LOCAL_DATA = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)
        FNCT_LIST.Set_List(UNIT_LST_TUS, Trim(LOCAL_DATA))

        Dim UNITS_P As String
        LOCAL_DATA = LineInput(OUTFILE)
        UNITS_P = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)

        'Velocity Units
        LOCAL_DATA = LineInput(OUTFILE)
        LOCAL_DATA = FNCT_UNITS.Convert_Legacy_Units(LOCAL_DATA)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(LOCAL_DATA))

        'Get Calculation Type
        Input(OUTFILE, CALC_ITEM)
        ' Calling Calc_Click outside loading may ask whether to reset the required factor to the
        ' rated value.
        Select Case CALC_ITEM
            Case 1
                Calc_Click(CALC_LBL_CG, DAT_CGCALC)
            Case 2
                Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 3
                Calc_Click(CALC_LBL_PI, DAT_PIN)
            Case 4
                Calc_Click(CALC_LBL_PO, DAT_POUT)
        End Select

        FNCT_GP.Read_GP_GC60(OUTFILE, GP, 0)
        ' Set_Patm rebuilds the elevation unit list, so the saved elevation unit can only be
        ' applied after it, at the end.
        Set_Patm(GP.PATM_METHOD)
        LOCAL_TITLE = LineInput(OUTFILE)
        LOCAL_PROJECT = LineInput(OUTFILE)
        LOCAL_PREPARED = LineInput(OUTFILE)
        LOCAL_REVIEWED = LineInput(OUTFILE)
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(OUTFILE)

        FileClose(OUTFILE)
        'Restore Error Checking
        On Error GoTo 0

        'Set Elevation Units...
        FNCT_LIST.Set_List(UNIT_LST_ZUS, UNITS_P)
        Clear_Form()

    End Sub
    ''' <summary>
    ''' Blanks the inputs, text fields and file name but keeps units, CALC_ITEM and base properties.
    ''' Because CALC_OK is zeroed first, the list handler called here only clears results instead of
    ''' recalculating.
    ''' </summary>
    Public Sub Clear_All()
        'Reset Values & Get Ready For New Data
        CALC_OK = 0
        DAT_CGCALC.Text = ""
        DAT_PIN.Text = ""
        DAT_POUT.Text = ""
        DAT_Q.Text = ""
        DAT_TIN.Text = ""
        DAT_Z.Text = ""
        'Reset The Rated Valve Factor...
        DAT_LST_SelectedIndexChanged(DAT_LST_ST, New System.EventArgs())

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Clear_Form()

        'Reset Form Caption
        FILENAME = ""
        Text = "Valve Values..."


    End Sub

    ''' <summary>
    ''' Shows the rated factor of the selected valve, or "Not Found" when the list index is -1.
    ''' </summary>
    Private Sub DAT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_ST.SelectedIndexChanged
        Dim Index As Short

        Index = FNCT_LIST.Get_List_Itemdata(DAT_LST_ST)
        If Index > -1 Then
            DAT_CGRATE.Text = Format(VLV(Index).CV, DEC(40).FORMAT_STR)
        Else
            DAT_CGRATE.Text = "Not Found"
        End If

        ' Any chosen calculated item, not only the valve factor, makes a valve change copy the
        ' rated factor into the required factor.
        If CALC_ITEM Then
            DAT_CGCALC.Text = DAT_CGRATE.Text
        End If
        ' Recalculates with the new valve if Calculate was clicked before, otherwise only clears
        ' results.
        CK_Calc()
    End Sub

    Private Sub UNIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged, UNIT_LST_VELUS.SelectedIndexChanged, UNIT_LST_ZUS.SelectedIndexChanged, UNIT_LST_TUS.SelectedIndexChanged
        ' The pressure unit list has its own handler because it also updates the unit label.
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress, UNIT_LST_QUS.KeyPress, UNIT_LST_VELUS.KeyPress, UNIT_LST_ZUS.KeyPress, UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Print page handler: the page is built through shared print helpers that advance PRINT_Y,
    ''' with e saved in PRINT_EVENT for them. Only one page is printed. On an error the user can
    ''' retry the failing statement or cancel.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim PRINT_ERROR As Short
        Dim VALVE_NO As Short
        Dim FORMAT_TYPE As Short = 1

        APP_CANCEL = 0
        PRINT_ERROR = 0
        SKIP_DATE = 0

        'Save Print Running Info
        PRINT_EVENT = e
        On Error GoTo PRINT_LABEL

        'Print Calc Notes Information
        Calc_Line_Height(PRINT_EVENT)

        'Print Item Title
        Do_Print_Title("Valve Values Calculation", LOCAL_TITLE, FORMAT_TYPE)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, FORMAT_TYPE)
        Do_Print_Filename(FILENAME, FORMAT_TYPE)

        'Print Calc Information
        Do_Print_Calc_Title(0, FORMAT_TYPE, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Valve Data...", 0, FORMAT_TYPE, 0)

        Do_One_Line("  Valve Size/Type Code", DAT_LST_ST.Text, FORMAT_TYPE, 0)
        Do_One_Line("  Rated Valve Factor", DAT_CGRATE.Text, FORMAT_TYPE, 0)
        Do_One_Line("  Required Valve Factor", DAT_CGCALC.Text, FORMAT_TYPE, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        'Print Notes
        Do_Print_Notes("Operating Data...", 0, FORMAT_TYPE, 0)
        Do_One_Line("  Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, FORMAT_TYPE, 0)
        Do_One_Line("  Inlet Pressure", DAT_PIN.Text & " " & UNIT_LST_PUS.Text, FORMAT_TYPE, 0)
        Do_One_Line("  Outlet Pressure", DAT_POUT.Text & " " & UNIT_LST_PUS.Text, FORMAT_TYPE, 0)
        Do_One_Line("  Inlet Temperature", DAT_TIN.Text & " " & UNIT_LST_TUS.Text, FORMAT_TYPE, 0)
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, FORMAT_TYPE)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, FORMAT_TYPE, 0)
        Do_One_Line("  Pressure Drop", DAT_DP.Text, FORMAT_TYPE, 0)
        Do_One_Line("  Outlet Velocity", DAT_VEL.Text & " " & UNIT_LST_VELUS.Text, FORMAT_TYPE, 0)
        Do_One_Line("  Ratio Of Required To Rated Valve Factors (Valve Factor Ratio)", DAT_RATIO.Text, FORMAT_TYPE, 0)

        ' Flags passed to Print_Base_Props: V, CPCV and HV are 0 and the rest are 1.
        Dim PROP_CK As BASE_PROP_OK
        PROP_CK.PB = 1
        PROP_CK.TB = 1
        PROP_CK.V = 0
        PROP_CK.SG = 1
        PROP_CK.CPCV = 0
        PROP_CK.HV = 0
        PROP_CK.PRP = 1
        PROP_CK.PATM = 1
        PROP_CK.PATM_METHOD = 1
        PROP_CK.ZF = 1
        PROP_CK.Z_METHOD = 1
        Print_Base_Props(GP, PROP_CK, PATM, ZF, FORMAT_TYPE, 1)

        Do_Print_Notes_Title(FORMAT_TYPE)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' The result note depends on CALC_DONE, so results left stale by an input change print as
        ' not completed.
        If CALC_DONE Then

            Select Case CALC_ITEM
                Case 1
                    Do_Print_Notes("The Required Valve Factor value was calculated.", 0, FORMAT_TYPE, 0)

                Case 2
                    Do_Print_Notes("The Flow Rate value was calculated.", 0, FORMAT_TYPE, 0)

                Case 3
                    Do_Print_Notes("The Inlet Pressure value was calculated.", 0, FORMAT_TYPE, 0)

                Case 4
                    Do_Print_Notes("The Outlet Pressure value was calculated.", 0, FORMAT_TYPE, 0)
            End Select
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Comments:", 0, FORMAT_TYPE, 0)
            Do_Print_Notes("The Outlet Velocity value is based on the Equivalent Diameter value for the selected valve.", 0.1, FORMAT_TYPE, 0)
        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0, FORMAT_TYPE, 0)
        End If

        'References
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("References:", 0, FORMAT_TYPE, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, FORMAT_TYPE, 0)
        Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, FORMAT_TYPE, 0)
        ' The references need a valid valve index; with -1 they are left out.
        VALVE_NO = FNCT_LIST.Get_List_Itemdata(DAT_LST_ST)
        If VALVE_NO > -1 Then Do_Print_Notes("Flow Equation - " & Get_Vlv_Eq_Ref(VLV(VALVE_NO).EQ), 0.1, FORMAT_TYPE, 0)
        If VALVE_NO > -1 Then Do_Print_Notes("Valve Data - " & MakeStr(VLV(VALVE_NO).REF), 0.1, FORMAT_TYPE, 0)

        'Note Information
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, FORMAT_TYPE, 0)
        Dim NOTES As String

        If VALVE_NO > -1 Then
            NOTES = MakeStr(VLV(VALVE_NO).DESC)
            If NOTES <> "" Then Do_Print_Notes("Valve Description - " & NOTES, 0.1, FORMAT_TYPE, 0)
        End If

        Do_Print_Notes(LOCAL_NOTES, 0.1, FORMAT_TYPE, 0)
        Do_Print_Prgm(-FORMAT_TYPE)

        Application.DoEvents()
        ' A cancel made while DoEvents pumps messages is reported as result -2.
        If APP_CANCEL = -1 Then
            PRINT_ERROR = -2
        End If

PRINT_DONE:

        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0

        'Set App As Active
        FNCT_APP.Set_App_Wait(0)

        'Show Print Result
        FNCT_PRINT.Do_Print_Msg(PRINT_ERROR)

        Exit Sub

PRINT_LABEL:
        ' Cancel ends with result -3; Retry falls through to Resume, which runs the failed
        ' statement again.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = TRUE
            PRINT_ERROR = -3
            Resume PRINT_DONE
        End If
        Resume
    End Sub

    ''' <summary>
    ''' Adapts the elevation row to the atmospheric pressure method. Method 0 disables it, and 11
    ''' turns it into an absolute atmospheric pressure entry with pressure units. Any other method
    ''' shows an elevation with length units. The row's unit list is rebuilt each time, so callers
    ''' must set the saved unit afterwards.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim UNITS_P As String
        UNITS_P = UNIT_LST_ZUS.Text

        Dim IS_ABS As Short
        IS_ABS = 0
        ' Relies on the label reading "Atm Pressure:" after a method 11 setup and "Elevation:"
        ' otherwise.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then IS_ABS = 1

        Select Case PA_METHOD

            Case 0

                LBL_Z.Enabled = FALSE
                DAT_Z.Enabled = FALSE
                UNIT_LST_ZUS.Enabled = FALSE

            Case 11

                'Local Atm Pressure
                'Changed From Ratio Type To Absolute Pressure Type - The Elevation Is Used To Calculate Local Pressure
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = TRUE
                DAT_Z.Enabled = TRUE
                UNIT_LST_ZUS.Enabled = TRUE
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

                ' An existing atmospheric pressure unit is kept; coming from elevation, the
                ' absolute counterpart of the current pressure unit is chosen.
                If IS_ABS Then
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, UNITS_P)
                Else
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If


            Case Else

                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = TRUE
                DAT_Z.Enabled = TRUE
                UNIT_LST_ZUS.Enabled = TRUE
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                FNCT_LIST.Set_List(UNIT_LST_ZUS, UNITS_P)


        End Select


    End Sub

    Public Sub CK_Calc()

        ' Only after Calculate has been clicked does a change lead to a new calculation; before
        ' that it only clears old results.
        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If

    End Sub

    ''' <summary>
    ''' Reads the current and previous layouts, which match Save_Data field for field. A verno above
    ''' 60 reads the base properties with flag 1 and 60 reads them with flag 0. Unit strings are
    ''' used as stored, without legacy conversion.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim OUTFILE As Short
        Dim LOCAL_DATA As String
        Dim LOCAL_DUMMY As Single
        Dim UNITS_P As String
        LOCAL_DATA = ""

        'Check For Version 6 Format Calculation File - Read & Set Data
        On Error Resume Next

        'Set App As Inactive
        CALC_OK = 0

        'Error Is OK, So Move Along..
        OUTFILE = FreeFile()
        FileOpen(OUTFILE, DATAFILE, OpenMode.Input)

        'DUMMY...
        Input(OUTFILE, LOCAL_DATA)

        LOCAL_DATA = LineInput(OUTFILE)

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_CGCALC.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_Q.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_PIN.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_POUT.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_TIN.Text = Format(LOCAL_DUMMY, "0.##########")

        Input(OUTFILE, LOCAL_DUMMY)
        DAT_Z.Text = Format(LOCAL_DUMMY, "0.##########")

        LOCAL_DATA = LineInput(OUTFILE)
        FNCT_LIST.Set_List(DAT_LST_ST, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        FNCT_LIST.Set_List(UNIT_LST_PUS, Trim(LOCAL_DATA))

        LOCAL_DATA = LineInput(OUTFILE)
        FNCT_LIST.Set_List(UNIT_LST_TUS, Trim(LOCAL_DATA))

        ' The elevation unit is held until after Set_Patm has rebuilt its list.
        UNITS_P = LineInput(OUTFILE)

        'Velocity Units
        LOCAL_DATA = LineInput(OUTFILE)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(LOCAL_DATA))

        'Get Calculation Type
        Input(OUTFILE, CALC_ITEM)
        Select Case CALC_ITEM
            Case 1
                Calc_Click(CALC_LBL_CG, DAT_CGCALC)
            Case 2
                Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 3
                Calc_Click(CALC_LBL_PI, DAT_PIN)
            Case 4
                Calc_Click(CALC_LBL_PO, DAT_POUT)
        End Select

        If verno > 60 Then
            ' Added Param 1 for New Base Props 
            FNCT_GP.Read_GP_GC60(OUTFILE, GP, 1)
        Else
            ' Added Param 0
            FNCT_GP.Read_GP_GC60(OUTFILE, GP, 0)

        End If
        Set_Patm(GP.PATM_METHOD)
        LOCAL_TITLE = LineInput(OUTFILE)
        LOCAL_PROJECT = LineInput(OUTFILE)
        LOCAL_PREPARED = LineInput(OUTFILE)
        LOCAL_REVIEWED = LineInput(OUTFILE)
        ' A missing or short file fails at the latest on the line above.
        If Err.Number <> 0 Then MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(OUTFILE)

        FileClose(OUTFILE)

        'Restore Error Checking
        On Error GoTo 0

        FNCT_LIST.Set_List(UNIT_LST_ZUS, UNITS_P)
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Makes the given label and box the calculated item. Leaving the valve factor mode outside of
    ''' loading first offers to reset the required factor to the rated value. All four items are
    ''' then reset before the chosen one is marked, so only one is ever marked.
    ''' </summary>
    Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As Object)

        If FORM_LOADING = 0 Then
            If CALC_ITEM = 1 And LBL.Tag <> 1 Then
                If MsgBox("Reset Required Valve Factor To Rated Value.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "LantaNia Message...") = MsgBoxResult.Yes Then
                    DAT_LST_SelectedIndexChanged(DAT_LST_ST, New System.EventArgs())
                End If
            End If
        End If
        Set_Font_Underline(CALC_LBL_CG, 0)
        Set_Font_Underline(CALC_LBL_PI, 0)
        Set_Font_Underline(CALC_LBL_PO, 0)
        Set_Font_Underline(CALC_LBL_Q, 0)
        Set_Calc_Tip_(CALC_LBL_CG, 0, TT)
        Set_Calc_Tip_(CALC_LBL_PI, 0, TT)
        Set_Calc_Tip_(CALC_LBL_PO, 0, TT)
        Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        Set_Calc(DAT_CGCALC, 0, 0, TT)
        Set_Calc(DAT_PIN, 0, 0, TT)
        Set_Calc(DAT_POUT, 0, 0, TT)
        Set_Calc(DAT_Q, 0, 0, TT)
        ' Tags set in the designer: "1" valve factor, "2" flow, "3" inlet pressure, "4" outlet
        ' pressure; Calculate and the print notes use the same numbers.
        CALC_ITEM = LBL.Tag
        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)
        ' Focus leaves the box that now holds a calculated value.
        If DAT.Focused Then SelectNextControl(DAT, True, True, True, True)
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        ' The label beside the outlet pressure mirrors the single pressure unit used by both
        ' pressures.
        UNITS_P.Text = UNIT_LST_PUS.Text
        Clear_Form()
    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BCOND.Click
        Dim ZERO_BASE As Short

        ' The base condition dialog is opened with ZERO_BASE still 0; the properties are read back
        ' only if it was not cancelled.
        Set_Base_Props(ZERO_BASE, GP)
        If APP_CANCEL = FALSE Then
            ZERO_BASE = FALSE
            Get_Base_Props(ZERO_BASE, GP)
            ' The method may have changed, so the elevation row is rebuilt and old results are
            ' cleared.
            Set_Patm(GP.PATM_METHOD)
            Clear_Form()
        End If

    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        Dim CALL_CK_Q As Short
        ' Results are cleared first, so a failed run leaves blank outputs and the starred button.
        Clear_Form()

        'Set App As Inactive
        CALC_OK = 1

        'Set Calc Temp
        CALL_CK_Q = FALSE

        ' A FALSE argument selects the full solve with validation and display.
        Calculate(CALL_CK_Q)

    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        'Save Changes Before Close...
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If

        ' Clearing the flag lets FormClosed write the ini file.
        CANCEL_OK = FALSE
        Close()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Close()
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub


    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub


    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' When a file is chosen, automatic recalculation is switched off and results cleared until
        ' Calculate is clicked again.
        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then

            CALC_OK = 0
            Clear_Form()
            CHANGED = 0

            'Set Caption...
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub


    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        SetPrint.ShowDialog()

        ' APP_CANCEL tells whether the print setup dialog was cancelled.
        If APP_CANCEL Then Exit Sub
        Print_Calc(Me)
    End Sub

    Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO.Click
        Dim Item_Index As Short

        Item_Index = FNCT_LIST.Get_List_Itemdata(DAT_LST_ST)
        If Item_Index <> -1 Then
            FNCT_APP.Show_Device(3, False, Item_Index, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If

    End Sub


    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

        ' Writes to FILENAME unless File_IO returns "CANCEL".
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then

            Save_Data(FILENAME)

            'Set Caption...
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub CALC_LBL_CG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_CG.Click
        Calc_Click(CALC_LBL_CG, DAT_CGCALC)
    End Sub


    Private Sub CALC_LBL_PI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_PI.Click
        Calc_Click(CALC_LBL_PI, DAT_PIN)
    End Sub


    Private Sub CALC_LBL_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_PO.Click
        Calc_Click(CALC_LBL_PO, DAT_POUT)
    End Sub


    Private Sub CALC_LBL_Q_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_Q.Click
        Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub

    Private Sub CalcValve_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        DAT_LST_ST.Focus()
    End Sub

    ''' <summary>
    ''' Picks the reader by file header: the current and GC60 headers share one reader with
    ''' different version numbers. It returns 1 after any reader, -1 for an unknown header and FALSE
    ''' for "CANCEL". Errors inside a reader do not change the result, because the readers use
    ''' Resume Next.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = FALSE

        Select Case ver_str

            Case VER_NO
                Get_GC60(filename, 61)

            Case "GC60_VLV"
                Get_GC60(filename, 60)

            Case "GC50_VLV"
                Get_GC50(filename)

            Case "GC40_VLV"
                Get_GC40(filename)

            Case "CANCEL"
                Exit Function

            Case Else
                Return -1

        End Select

        Return 1

    End Function

    Private Sub CMD_CON_MEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
        ' The constructor attaches the new form to the MDI parent before Open_Duplicate_Form
        ' receives it.
        Dim FRM_NEW As CalcValve = New CalcValve
        Open_Duplicate_Form(Me, FRM_NEW)
    End Sub
End Class
