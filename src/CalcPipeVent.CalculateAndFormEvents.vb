Option Strict Off
Option Explicit On
Partial Friend Class CalcPipeVent
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Private WithEvents LN_4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region

    'FLAGS TO PREVENT CONTROL CHANGE FROM RECALCULATING

    'BASE GAS CONDITIONS STRUCTURE

    'CHECK APPLICATION VERSION
    Private Const VER_NO As String = "GC61_PVENT"

    ''' <summary>
    ''' Reads every entry, converts it to default units, validates it, then asks Calc_Vent for
    ''' either the final pressure (CALC_ITEM 5) or the elapsed time (CALC_ITEM 8), and writes the
    ''' result plus the initial, final and released volumes back in display units. Any runtime error
    ''' jumps to CALC_ERR, which shows one generic message instead of leaving the form half updated.
    ''' </summary>
    Private Sub Calculate()

        Dim D_SEG As Single, L_SEG As Single, R_SEG As Single
        Dim D_VENT As Single, L_VENT As Single, R_VENT As Single
        Dim PB As Single, TB As Single, SG As Single, MU As Single, CPCV As Single, HV As Single
        Dim PA_METHOD As Short, Z_METHOD As Short
        Dim VOL_IN As Double, VOL_FIN As Double
        Dim POUT As Single, VOL_FACT As Single, TF As Single, ELEV As Single, PIN As Single, PF As Single
        Dim EQ As Short
        Dim E As Single, ETIME As Single
        Dim CALC_VAR As String
        Dim NVENTS As Short
        Dim Z_UNIT_NAME As String, Z_ENTRY As Single, P_UNIT_NAME As String
        Dim P_UNITS As Single, COMP_D As Single
        Dim PRP_FILE As String

        ' Starts empty so Get_GP_Calc_Values fills it and Calc_Vent receives it.
        PRP_FILE = ""

        'SET IGNORED VALUES FLAG TO FALSE
        IGNORED = 0

        'CHECK FOR VBMATH ERRORS
        On Error GoTo CALC_ERR

        'UPDATE PIPE COMP NAME STRING
        Call GET_COMP_VALUES(COMP_PIPE, 97, D_SEG, L_SEG, R_SEG, 0, 0, 0, 0)

        P_UNIT_NAME = UNIT_LST_PUS.Text
        ' One factor serves all three pressures: POUT, PIN and PF are typed in the same unit list,
        ' so they share it.
        P_UNITS = CALC_FACT("PUS", P_UNIT_NAME, 0)

        'GET POUT INTO DEFAULT UNITS
        POUT = CVal(DAT_POUT.Text) * P_UNITS

        'GET ZIN INTO DEFAULT UNITS
        Z_ENTRY = CVal(DAT_Z.Text)
        Z_UNIT_NAME = UNIT_LST_ZUS.Text
        ' Elevation uses the length factor for the unit chosen in the elevation list, giving ELEV in
        ' default length units.
        ELEV = Z_ENTRY * CALC_FACT("LUS", Z_UNIT_NAME, 0)

        'GET TIN INTO DEFAULT UNITS
        TF = CALC_T(UNIT_LST_TUS.Text, "R", CVal(DAT_T.Text))

        'GET PIN INTO DEFAULT UNITS
        PIN = CVal(DAT_PIN.Text) * P_UNITS

        'GET PF INTO DEFAULT UNITS
        PF = CVal(DAT_PF.Text) * P_UNITS

        ' The selected equation's item data also picks which values GET_COMP_VALUES reads from the
        ' vent components.
        EQ = Get_List_Itemdata(DAT_LST_EQ)

        'UPDATE VENT COMP NAME STRING
        Call GET_COMP_VALUES(COMP_VENT, EQ, D_VENT, L_VENT, R_VENT, 0, 0, 0, 0)

        'CALCULATE VENT EFFICIENCY UNITS CALCULATION FACTOR
        E = CVal(DAT_E.Text) * CALC_FACT("EUS", UNIT_LST_EUS.Text, 0)

        'GET NUMBER OF VENTS
        NVENTS = CVal(DAT_N.Text)

        ' Read even when elapsed time is the target; validation below skips its check when
        ' CALC_ITEM is 8.
        ETIME = CVal(DAT_TIME.Text) * CALC_FACT("TIMESUS", UNIT_LST_TIMEUS.Text, 0)

        'CALCULATE DISPLAY UNITS CONVERSION FACTOR
        VOL_FACT = CALC_FACT("VOLUS", UNIT_LST_VOLUS.Text, 0)

        ' A negative return means the base gas conditions could not produce properties, so the
        ' user is sent to the base button before any flow math runs.
        If Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP_FILE, PA_METHOD, Z_METHOD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' The target is fixed here, before the inputs are checked, so CALC_VAR tells Calc_Vent
        ' which value to solve for.
        Select Case CALC_ITEM
            Case 5
                CALC_VAR = "PF"
            Case 8
                CALC_VAR = "ET"
            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                Exit Sub
        End Select

        'GET ATMOSPHERIC PRESSURE
        If PA_METHOD = 11 Then
            ' With atmospheric method 11, the number in the elevation box is taken as the
            ' atmospheric pressure itself, scaled by the pressure factor for the unit shown in the
            ' elevation list.
            PATM = Z_ENTRY * CALC_FACT("PUS", Z_UNIT_NAME, 0)
        Else
            ' Otherwise atmospheric pressure is derived from the converted elevation ELEV.
            PATM = Calc_Patm(ELEV, ELEV, PA_METHOD)
        End If

        ' Checks run in order and stop at the first failure, focusing the offending box. PF is
        ' checked only when it is an input (CALC_ITEM not 5), and ETIME only when it is not the
        ' target (CALC_ITEM not 8).
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        ElseIf NVENTS <= 0 Then
            MsgBox("Unacceptable Vent Count Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_N.Focus()
            Exit Sub
        ElseIf POUT < 0 Then
            MsgBox("Unacceptable Outlet Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_POUT.Focus()
            Exit Sub
        ElseIf PIN < 0 Then
            MsgBox("Unacceptable Initial Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_PIN.Focus()
            Exit Sub
        ElseIf PF < 0 And CALC_ITEM <> 5 Then
            MsgBox("Unacceptable Final Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_PF.Focus()
            Exit Sub
        ElseIf TF <= 0 Then
            MsgBox("Unacceptable Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_T.Focus()
            Exit Sub
        ElseIf E <= 0 Then
            MsgBox("Unacceptable Vent Efficiency Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_E.Focus()
            Exit Sub
        ElseIf PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        ElseIf ETIME <= 0 And CALC_ITEM <> 8 Then
            MsgBox("Unacceptable Elapsed Time Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            DAT_TIME.Focus()
            Exit Sub
        ElseIf D_SEG <= 0 Then
            MsgBox("Unacceptable Segment Diameter Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            COMP_PIPE.Focus()
            Exit Sub
        ElseIf L_SEG <= 0 Then
            MsgBox("Unacceptable Segment Length Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            COMP_PIPE.Focus()
            Exit Sub
        ElseIf D_VENT <= 0 Then
            MsgBox("Unacceptable Vent Diameter Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            COMP_VENT.Focus()
            Exit Sub
        ElseIf L_VENT <= 0 Then
            MsgBox("Unacceptable Vent Length Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            COMP_VENT.Focus()
            Exit Sub
        ElseIf Z_METHOD = 11 Then
            MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation" & " Routine - Select Another & Try Again.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            Exit Sub
        End If

        Dim I As Short
        ' Every pipe component string must yield a nonzero diameter, not only the one summarised
        ' by GET_COMP_VALUES; an empty list skips the loop, but D_SEG was already checked above.
        For I = 0 To COMP_PIPE.Items.Count - 1
            COMP_D = GET_COMP_D(COMP_PIPE.Items(I).ToString)
            If COMP_D = 0 Then
                MsgBox("Unacceptable Pipe Components.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                COMP_PIPE.Focus()
                Exit Sub
            End If
        Next I

        ' Applies the same per-item diameter check to the vent components.
        For I = 0 To COMP_VENT.Items.Count - 1
            COMP_D = GET_COMP_D(COMP_VENT.Items(I).ToString)
            If COMP_D = 0 Then
                MsgBox("Unacceptable Vent Components.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                COMP_VENT.Focus()
                Exit Sub
            End If
        Next I

        ' Calc_Vent fills PF or ETIME, depending on CALC_VAR, along with VOL_IN and VOL_FIN. It
        ' returns 0 on success and -1, -2 or -3 for flow, time or volume failures; any other code
        ' falls through silently and leaves the display unchanged.
        Select Case Calc_Vent(CALC_VAR, EQ, D_SEG, L_SEG, TF, ELEV, D_VENT, L_VENT, E, R_VENT, PB, TB, SG, MU, CPCV, PATM, Z_METHOD, PRP_FILE, POUT, PIN, PF, VOL_IN, VOL_FIN, ETIME, IGNORED, NVENTS)
            Case 0
                'DISPLAY CALCULATED PIPE VENT VALUES
                Select Case CALC_ITEM
                    Case 5
                        ' Converts from default units back to display units by dividing by the
                        ' factor of the unit shown in the UNITS_PF label.
                        DAT_PF.Text = Format(PF / CALC_FACT("PUS", UNITS_PF.Text, 0), DEC(10).FORMAT_STR)
                    Case 8
                        DAT_TIME.Text = Format(ETIME / CALC_FACT("TIMESUS", UNIT_LST_TIMEUS.Text, 0), DEC(34).FORMAT_STR)
                End Select
                ' Volumes are divided by the display factor. For example, VOL_IN 1000 with
                ' VOL_FACT 10 shows 100.
                DAT_VOLIN.Text = Format(VOL_IN / VOL_FACT, DEC(16).FORMAT_STR)
                DAT_VOLF.Text = Format(VOL_FIN / VOL_FACT, DEC(16).FORMAT_STR)
                ' Released volume is initial minus final, converted in the same way; for example,
                ' 1000 and 400 with factor 10 shows 60.
                DAT_DVOL.Text = Format((VOL_IN - VOL_FIN) / VOL_FACT, DEC(16).FORMAT_STR)
                CALC_DONE = 1 'SET VALUES CALCULATED FLAG
                ' Dropping the asterisks that Load added marks the results as current.
                CMD_CALC.Text = "Ca&lculate"
                'ENABLE PLOT RESULTS IF VALUES FILE EXISTS
                If File_Ck(INI_PATH & "calcpipevent.log", 0) Then CMD_PLOT.Enabled = True
            Case -1
                MsgBox("Error Calculating Vent Flow Rate.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            Case -2
                MsgBox("Error Calculating Elapsed Vent Time Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            Case -3
                MsgBox("Error Calculating Initial Volume Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
        End Select

EXIT_SUB:
        ' The normal exit clears the error handler before leaving.
        On Error GoTo 0
        Exit Sub
CALC_ERR:
        ' Clears the wait state before the message, so an error raised mid-calculation does not
        ' leave it set.
        Call Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
        ' Resuming at EXIT_SUB reuses the normal exit path, which clears the handler.
        Resume EXIT_SUB
    End Sub

    'UPGRADE_WARNING: Event CalcPipeVent.Deactivate may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub CalcPipeVent_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        ' On losing focus, copies the raw text of the entries and unit lists into SHARED_PIPE_DATA
        ' and registers this form as number FORMNO, so another form can pick them up. Nothing is
        ' shared when CANCEL_OK is set or PREF(2) is zero.
        Dim I As Short
        If CANCEL_OK <> 0 Then GoTo EXIT_SUB
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then GoTo EXIT_SUB

        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me

        ' Clears any earlier shared record before the fields below are written.
        Call Clear_Share(APPFORM(FORMNO).STYLE)

        With SHARED_PIPE_DATA
            .EQ = Get_List_Itemdata(DAT_LST_EQ)
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            ' The atmospheric method comes from GP rather than from a control, so Paint can
            ' restore it with Set_Patm.
            .PA_METHOD = GP.PATM_METHOD
            .T1 = DAT_T.Text
            .TUS = UNIT_LST_TUS.Text
            .P1 = DAT_PIN.Text
            .P2 = DAT_POUT.Text
            .PUS = UNIT_LST_PUS.Text
            .V_EFF = DAT_E.Text
            .EUS = UNIT_LST_EUS.Text
            .VENTS = DAT_N.Text
            .TIME = DAT_TIME.Text
            .TIMEUS = UNIT_LST_TIMEUS.Text
            .VOLUS = UNIT_LST_VOLUS.Text
            ' Slot 0 holds the item count as text and slots 1 to count hold the items; for
            ' example, two pipe components fill COMP_0(0) with "2" and COMP_0(1) and COMP_0(2)
            ' with the strings. Paint reads this same layout back.
            .COMP_0(0) = Format(COMP_PIPE.Items.Count, "")
            For I = 1 To COMP_PIPE.Items.Count
                .COMP_0(I) = COMP_PIPE.Items(I - 1).ToString
            Next I
            .COMP_1(0) = Format(COMP_VENT.Items.Count, "")
            For I = 1 To COMP_VENT.Items.Count
                .COMP_1(I) = COMP_VENT.Items(I - 1).ToString
            Next I
        End With
EXIT_SUB:
    End Sub

    'UPGRADE_WARNING: Event CalcPipeVent.Load may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub CalcPipeVent_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Flags and defaults are set before the lists are built, so change handlers that run while
        ' the lists fill can see FORM_LOADING as 1.
        CALC_OK = 0

        ' Held at 1 while this form is open; FormClosed sets it back to 0.
        BASE_BLOCK = 1

        ZB = 1

        ZF1 = 1

        ZF2 = 1

        FORM_LOADING = 1

        'SET CALC VALUES FLAG TO FALSE
        CALC_DONE = 0

        'SET CALC RUN TEXT TO DEFAULT VALUE
        CMD_CALC.Text = "*** Ca&lculate ***"

        ' Plotting stays off until a calculation succeeds and the log file exists.
        CMD_PLOT.Enabled = False

        Call PLACE_FORM(Me, FORMNO, 0.5, 0.5, 1, 0)

        Call Enable_Help_CMD(Me.Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = 1

        'MAKE DISPLAY UNITS LIST BOXES
        Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)

        Make_List_Units(UNIT_LST_TUS, "TUS", -1)

        Make_List_Units(UNIT_LST_PUS, "PUS", -1)

        Make_List_Units(UNIT_LST_EUS, "EUS", -1)

        Make_List_Units(UNIT_LST_TIMEUS, "TIMESUS", -1)

        Make_List_Units(UNIT_LST_VOLUS, "VOLUS", -1)

        'MAKE LOOKUP LIST COMBO BOXES
        Make_List("EQ", DAT_LST_EQ, 1)

        'INITIALIZE FORMAT STRINGS
        DEC(34).FORMAT_STR = Set_Dec(2)

        ' Restores saved entries under the version key; this runs after the unit and equation
        ' lists exist, so saved selections have lists to match against.
        Form_Initialize(Me, "GC61_PVENT", FRM_INI_PATH)

        ' The three volume result boxes get their own background color to set them apart from the
        ' input boxes.
        DAT_DVOL.BackColor = Set_VB_Color(8454143)
        DAT_VOLF.BackColor = Set_VB_Color(8454143)
        DAT_VOLIN.BackColor = Set_VB_Color(8454143)

        FIRST_PAINT = True

        ' Cleared last, so control changes made after loading are treated as user edits.
        FORM_LOADING = 0

    End Sub


    'UPGRADE_WARNING: Event CalcPipeVent.Paint may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub CalcPipeVent_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim I As Single

        If FIRST_PAINT Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Call Set_Shared_Form(Me)
                    Case Else
                        With SHARED_PIPE_DATA
                            If .EQ <> 0 Then Call Set_List_Itemdata(DAT_LST_EQ, .EQ)
                            If .P1 <> "" Then
                                DAT_PIN.Text = .P1
                                Call Set_List(UNIT_LST_PUS, .PUS)
                                ' The pressure unit handler is called directly so that whatever
                                ' depends on the new unit is updated before POUT is set.
                                Call UNIT_LST_PUS_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
                                ' Outlet pressure is overwritten only when CK_POUT is unchecked,
                                ' and it falls back to the shared initial pressure when no outlet
                                ' value was shared.
                                If CK_POUT.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                                    If .P2 <> "" Then
                                        DAT_POUT.Text = .P2
                                    Else
                                        DAT_POUT.Text = .P1
                                    End If
                                End If
                            End If
                            If .Z1 <> "" Then
                                ' The atmospheric method is restored before the elevation text,
                                ' since the meaning of that box depends on the method.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z1
                                Call Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .T1 <> "" Then
                                DAT_T.Text = .T1
                                Call Set_List(UNIT_LST_TUS, .TUS)
                            End If
                            If .V_EFF <> "" Then
                                DAT_E.Text = .V_EFF
                                Call Set_List(UNIT_LST_EUS, .EUS)
                            End If
                            If .TIMEUS <> "" Then Call Set_List(UNIT_LST_TIMEUS, .TIMEUS)
                            If .VOLUS <> "" Then Call Set_List(UNIT_LST_VOLUS, .VOLUS)
                            If .VENTS <> "" Then DAT_N.Text = .VENTS
                            ' Existing components are replaced only when the shared count is
                            ' nonzero, so an empty share keeps the current lists.
                            If Val(.COMP_0(0)) <> 0 Then
                                COMP_PIPE.Items.Clear()
                                For I = 1 To Val(.COMP_0(0))
                                    COMP_PIPE.Items.Add(.COMP_0(I))
                                Next I
                            End If
                            If Val(.COMP_1(0)) <> 0 Then
                                COMP_VENT.Items.Clear()
                                For I = 1 To Val(.COMP_1(0))
                                    COMP_VENT.Items.Add(.COMP_1(I))
                                Next I
                            End If
                        End With
                End Select
            End If

            ' Later repaints skip the import, so user edits are never overwritten again.
            FIRST_PAINT = False
            CHANGED = False
        End If

    End Sub




    'UPGRADE_WARNING: Event CalcPipeVent.FormClosed may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub CalcPipeVent_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Entries are saved unless the form was cancelled, but the form itself is always saved
        ' through Save_Form.
        If CANCEL_OK = 0 Then Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        Call Save_Form(Me, FORMNO, 0, 1)
        ' Releases the hold that Load set.
        BASE_BLOCK = 0
    End Sub
End Class
