Partial Friend Class CalcPipePurge
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LN_1 and LN_4 to LN_7 are PowerPacks line shapes drawn on the form; they only display lines
    ''' and take no part in the calculation.
    ''' </summary>
    Private WithEvents LN_5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' PowerPacks line shapes must be hosted in a ShapeContainer to be drawn on a form.
    ''' </summary>
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button

    ''' <summary>
    ''' Reads every input into base units, checks the inputs in a fixed order, picks the properties
    ''' of the two gases, and then runs either the set-velocity or the set-pressure purge
    ''' calculation. The first failing check shows a message, moves focus to the field at fault and
    ''' exits, so CALC_DONE is left untouched and no calculation runs.
    ''' </summary>
    Private Sub Calculate()

        Dim szUnits As String

        Dim DIAM_SEG As Single
        Dim LENGTH_SEG As Single
        Dim ROUGH_SEG As Single

        Dim DIAM_VENT As Single
        Dim LENGTH_VENT As Single
        Dim ROUGH_VENT As Single

        Dim P_OUT As Single
        Dim PSUP As Single

        ' Doubles that receive the outlet and inlet flows from the purge calculation.
        Dim Q_OUT_VB As Double
        Dim Q_IN_VB As Double

        Dim VEL As Single

        Dim NumVents As Short

        Dim EPIPE As Single
        ' Square brackets are needed because Event is a Visual Basic keyword.
        Dim [EVENT] As Single

        Dim GP_PB As Single
        Dim GP_TB As Single
        Dim GP_HV As Single

        Dim MU_GAS As Single
        Dim GAMMA_GAS As Single
        Dim DGAS As Single

        Dim MW_IN As Single
        Dim MU_IN As Single
        Dim GAMMA_IN As Single

        Dim MU_POUT As Single
        Dim GAMMA_POUT As Single
        Dim MW_POUT As Single

        Dim DEFF As Single

        Dim TM As Single
        Dim VSF As Single

        Dim VOLEX As Single
        Dim Z As Single
        Dim ELEV As Single

        Dim SLUG As Single

        Dim PUIN As Single

        Dim IND_METHOD As Short
        Dim IND_EQ As Short
        Dim PATM_METHOD As Short
        Dim GP_Z_METHOD As Short

        Dim DVENT As Single

        Dim szDVENT As String

        Dim IC As Short

        Dim STATUS As Short

        Dim BEAN As Single

        ' Receives the property file name from the global parameter lookup and hands it to the
        ' purge calculation.
        Dim PRP_FILE As String

        PRP_FILE = "" ' Clear the property file name

        ' IGNORED is reset before each run so that a value left by an earlier calculation is not
        ' carried into this one.
        IGNORED = 0

        ' Any runtime error from here on, such as a failed conversion of a text field, jumps to
        ' Calc_Error instead of escaping the event handler.
        On Error GoTo Calc_Error

        IND_METHOD = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        IND_EQ = FNCT_LIST.Get_List_Itemdata(LST_EQ)

        ' These are zeroed so that values left in place by Get_Comp_Values start from zero.
        DIAM_SEG = 0.0#
        LENGTH_SEG = 0.0#
        ROUGH_SEG = 0

        Call FNCT_COMP.Get_Comp_Values(COMP_SEG,
                                       IND_EQ,
                                       DIAM_SEG,
                                       LENGTH_SEG,
                                       ROUGH_SEG,
                                       0,
                                       0,
                                       0,
                                       0)

        ' The same pressure unit factor scales both P_OUT and PSUP, so the two pressures are
        ' compared in the same units.
        PUIN = Calc_Fact("PUS", UNIT_LST_PUS.Text, 0)
        P_OUT = CVal(DAT_POUT.Text) * PUIN
        Z = CVal(DAT_Z.Text)
        szUnits = UNIT_LST_ZUS.Text
        ' Elevation is the entered Z converted with the length factor; szUnits is kept because it
        ' is used again in the atmospheric pressure step.
        ELEV = Z * Calc_Fact("LUS", szUnits, 0)
        ' Temperature is converted to "R" before the check below, which rejects any result that is
        ' not above zero.
        TM = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_T.Text))

        Call FNCT_COMP.Get_Comp_Values(COMP_VENT,
                                       IND_EQ,
                                       DIAM_VENT,
                                       LENGTH_VENT,
                                       ROUGH_VENT,
                                       0,
                                       0,
                                       0,
                                       0)

        ' Pipe and vent efficiencies share the single unit list UNIT_LST_EUS, so both are scaled
        ' by the same factor.
        EPIPE = CVal(DAT_EPIPE.Text) * Calc_Fact("EUS", UNIT_LST_EUS.Text, 0)
        [EVENT] = CVal(DAT_EVENT.Text) * Calc_Fact("EUS", UNIT_LST_EUS.Text, 0)

        NumVents = CVal(DAT_NUM.Text)

        ' The displacement efficiency is entered as a percentage; an entry of 80 gives DEFF = 0.8.
        DEFF = CVal(DAT_DEFF.Text) / 100.0#

        ' VOLEX takes one of two inputs depending on the option chosen: DAT_VOLEX's count of
        ' volume exchanges used as entered, or DAT_TIME's time percentage, where 150 becomes
        ' 1.5. If neither option is checked, VOLEX stays 0.
        If (OPT_VOLEX.Checked = True) Then VOLEX = CVal(DAT_VOLEX.Text)
        If (OPT_TIME.Checked = True) Then VOLEX = CVal(DAT_TIME.Text) / 100.0# ' Use % time in calc

        SLUG = CVal(DAT_SLUG.Text) * Calc_Fact("LUS", UNIT_LST_LUS.Text, 0)

        ' Only the input that the chosen method needs is read. For every other method PSUP and VEL
        ' remain 0, and their checks further down are limited to the same method numbers.
        Select Case IND_METHOD

            Case 3

                PSUP = CVal(DAT_PSUP.Text) * PUIN

            Case 4

                VEL = CVal(DAT_VEL.Text) * Calc_Fact("VELUS", UNITS_VEL.Text, 0)

        End Select

        VSF = CVal(DAT_VSF.Text)

        ' Fills the base pressure and temperature, the gas properties, the property file name and
        ' the atmospheric and Z-factor methods from the global parameters GP. A negative return
        ' stops the run and sends the user to the base conditions button.
        If FNCT_GP.Get_GP_Calc_Values(GP, GP_PB, GP_TB, DGAS, MU_GAS, GAMMA_GAS, GP_HV, PRP_FILE, PATM_METHOD, GP_Z_METHOD, 0) < 0 Then ' Get required global parameters

            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            CMD_BASE.Focus()

            Exit Sub

        End If

        If PATM_METHOD = 11 Then ' Use defined atmospheric pressure

            PATM = Z * Calc_Fact("PUS", szUnits, 0)  ' In current pressure units

        Else ' Use US standard tables to calculate atmospheric pressure

            ' The elevation is passed as both of the first two arguments, and the method code
            ' comes from the base conditions.
            PATM = Calc_Patm(ELEV, ELEV, PATM_METHOD)

        End If

        ' Checks run in this order, and only the first failure is reported.
        If PATM < 0.0# Then

            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_Z.Focus()

            Exit Sub

        End If

        If NumVents <= 0 Then

            MsgBox("Unacceptable Vent Count Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_NUM.Focus()

            Exit Sub

        End If

        If P_OUT < 0.0# Then

            MsgBox("Unacceptable Outlet Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_POUT.Focus()

            Exit Sub

        End If

        ' A zero displacement efficiency is rejected, as are negative values. SLUG and VSF,
        ' checked below, accept zero and reject only negative values.
        If DEFF <= 0.0# Then

            MsgBox("Unacceptable Displacement Efficiency Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_DEFF.Focus()

            Exit Sub

        End If

        If TM <= 0.0# Then

            MsgBox("Unacceptable Temperature Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_T.Focus()

            Exit Sub

        End If

        If SLUG < 0.0# Then

            MsgBox("Unacceptable Inert Slug Length Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_SLUG.Focus()

            Exit Sub

        End If

        Select Case IND_METHOD

            Case 3

                If PSUP <= 0.0# Then

                    MsgBox("Unacceptable Supply Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

                    DAT_PSUP.Focus()

                    Exit Sub

                End If

                ' The supply pressure has to be strictly greater than the outlet pressure; equal
                ' values are rejected.
                If PSUP <= P_OUT Then

                    MsgBox("The Supply Pressure Must Be Greater Than The Outlet Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

                    DAT_PSUP.Focus()

                    Exit Sub

                End If

            Case 4

                If VEL <= 0.0# Then

                    MsgBox("Unacceptable Minimum Velocity Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

                    DAT_VEL.Focus()

                    Exit Sub

                End If

        End Select

        ' Volume exchanges must be positive, while the extended time in the other branch may be
        ' zero. Only a negative time is rejected.
        If OPT_VOLEX.Checked = True Then

            If VOLEX <= 0.0# Then

                MsgBox("Unacceptable Number Of Volume Exchanges Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

                DAT_VOLEX.Focus()

                Exit Sub

            End If

        Else

            If (VOLEX < 0.0#) Then

                MsgBox("Unacceptable Extended Time Duration Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

                DAT_TIME.Focus()

                Exit Sub

            End If

        End If

        If VSF < 0.0# Then

            MsgBox("Unacceptable Velocity Safety Factor Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_VSF.Focus()

            Exit Sub

        End If

        If EPIPE <= 0.0# Then

            MsgBox("Unacceptable Pipe Efficiency Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_EPIPE.Focus()

            Exit Sub

        End If

        If [EVENT] <= 0.0# Then

            MsgBox("Unacceptable Vent Efficiency Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_EVENT.Focus()

            Exit Sub

        End If

        If PATM < 0.0# Then

            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            DAT_Z.Focus()

            Exit Sub

        End If

        ' The segment list must give a positive diameter and length. An empty segment list
        ' therefore stops the run here.
        If (DIAM_SEG <= 0.0#) Then

            MsgBox("Unacceptable Segment Diameter Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            COMP_SEG.Focus()

            Exit Sub

        End If

        If (LENGTH_SEG <= 0.0#) Then

            MsgBox("Unacceptable Segment Length Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

            COMP_SEG.Focus()

            Exit Sub

        End If

        ' Vent values are checked only when the vent list has entries, so an empty vent list
        ' passes straight through to the calculation.
        If COMP_VENT.Items.Count <> 0 Then

            If DIAM_VENT <= 0.0# Then

                MsgBox("Unacceptable Vent Diameter Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

                COMP_VENT.Focus()

                Exit Sub

            End If

            If (LENGTH_VENT <= 0.0#) Then

                MsgBox("Unacceptable Vent Length Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

                COMP_VENT.Focus()

                Exit Sub

            End If

        End If

        ' Every component in each list is checked on its own. Any entry whose diameter from
        ' Get_Comp_D is exactly zero rejects the whole list, even when the combined values above
        ' passed.
        For IC = 0 To COMP_SEG.Items.Count - 1

            szDVENT = COMP_SEG.Items(IC).ToString

            DVENT = FNCT_COMP.Get_Comp_D(szDVENT)

            If (DVENT = 0.0#) Then

                MsgBox("Unacceptable Pipe Components.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

                COMP_SEG.Focus()

                Exit Sub

            End If

        Next

        For IC = 0 To COMP_VENT.Items.Count - 1

            szDVENT = COMP_VENT.Items(IC).ToString

            DVENT = FNCT_COMP.Get_Comp_D(szDVENT)

            If (DVENT = 0.0#) Then

                MsgBox("Unacceptable Vent Components.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

                COMP_VENT.Focus()

                Exit Sub

            End If

        Next

        ' Properties of the first gas come from the OPT_AIRP, OPT_GASP and OPT_NP options.
        ' Molecular weight is taken relative to air: 1.0 for air, DGAS for the gas option and
        ' 0.967 for the third option. Each If is tested separately, so a later checked option
        ' overrides an earlier one, and with none checked the values stay 0.
        If OPT_AIRP.Checked = True Then

            MW_IN = 1.0#
            MU_IN = 0.000012
            GAMMA_IN = 1.4

        End If

        If OPT_GASP.Checked = True Then

            MW_IN = DGAS
            MU_IN = MU_GAS
            GAMMA_IN = GAMMA_GAS

        End If

        If OPT_NP.Checked = True Then

            MW_IN = 0.967
            MU_IN = 0.000012
            GAMMA_IN = 1.4

        End If

        ' The second gas is chosen the same way through OPT_AIRI, OPT_GASI and OPT_NI, using the
        ' same three sets of values.
        If OPT_AIRI.Checked = True Then

            MW_POUT = 1.0#
            MU_POUT = 0.000012
            GAMMA_POUT = 1.4

        End If

        If OPT_GASI.Checked = True Then

            MW_POUT = DGAS
            MU_POUT = MU_GAS
            GAMMA_POUT = GAMMA_GAS

        End If

        If OPT_NI.Checked = True Then

            MW_POUT = 0.967
            MU_POUT = 0.000012
            GAMMA_POUT = 1.4

        End If

        ' Method 3 solves for a set supply pressure, and methods 0, 2, 4 and 5 solve for a set
        ' velocity. Any other method value calls neither routine but still reaches the lines that
        ' mark the calculation as done.
        Select Case IND_METHOD

            Case 0, 2, 4, 5

                ' Both routines take the same argument list except the last one, which is VEL here
                ' and PSUP in the pressure branch.
                STATUS = Calc_Purge_Bean_Set_Velocity(IND_METHOD,
                                             IND_EQ,
                                             DIAM_SEG,
                                             LENGTH_SEG,
                                             EPIPE,
                                             ROUGH_SEG,
                                             TM,
                                             ELEV,
                                             DIAM_VENT,
                                             LENGTH_VENT,
                                             [EVENT],
                                             ROUGH_VENT,
                                             GP_PB,
                                             GP_TB,
                                             MW_IN,
                                             MU_IN,
                                             GAMMA_IN,
                                             MW_POUT,
                                             MU_POUT,
                                             GAMMA_POUT,
                                             PATM,
                                             GP_Z_METHOD,
                                             PRP_FILE,
                                             P_OUT,
                                             Q_OUT_VB,
                                             Q_IN_VB,
                                             BEAN, IGNORED,
                                             NumVents,
                                             DEFF,
                                             VOLEX,
                                             SLUG,
                                             VSF,
                                             VEL)

                ' Statuses 0 and 2 finish without a message. Each listed negative code shows a
                ' single critical message, and any other value is passed over silently.
                Select Case STATUS

                    Case 0, 2

                    Case -1

                        MsgBox("Error Calculating Pipeline Flow.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -2

                        MsgBox("Error Calculating Vent Piping Flow.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -3

                        MsgBox("Required Minimum Velocity Could Not Be Met.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -4

                        MsgBox("The Pipe Flow Is Choked - Velocity Is Limited To Sonic Velocity. Pipe Velocity Requirements May Not Be Met.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -5

                        MsgBox("The Stack Flow Is Choked - Velocity Is Limited To Sonic Velocity. Pipe Velocity Requirements May Not Be Met.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -10

                        MsgBox("Unable To Calculate Solution.", vbCritical + vbOKOnly, "LantaNia Error...")

                End Select

            Case 3

                STATUS = Calc_Purge_Bean_Set_Pressure(IND_METHOD,
                                             IND_EQ,
                                             DIAM_SEG,
                                             LENGTH_SEG,
                                             EPIPE,
                                             ROUGH_SEG,
                                             TM,
                                             ELEV,
                                             DIAM_VENT,
                                             LENGTH_VENT,
                                             [EVENT],
                                             ROUGH_VENT,
                                             GP_PB,
                                             GP_TB,
                                             MW_IN,
                                             MU_IN,
                                             GAMMA_IN,
                                             MW_POUT,
                                             MU_POUT,
                                             GAMMA_POUT,
                                             PATM,
                                             GP_Z_METHOD,
                                             PRP_FILE,
                                             P_OUT,
                                             Q_OUT_VB,
                                             Q_IN_VB,
                                             BEAN, IGNORED,
                                             NumVents,
                                             DEFF,
                                             VOLEX,
                                             SLUG,
                                             VSF,
                                             PSUP)

                Select Case STATUS

                    Case 0, 2

                    Case -1

                        MsgBox("Error Calculating Pipeline Flow.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -2

                        MsgBox("Error Calculating Vent Piping Flow.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -3

                        MsgBox("Required Minimum Velocity Could Not Be Met.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -4

                        MsgBox("The Pipe Flow Is Choked - Velocity Is Limited To Sonic Velocity. Pipe Velocity Requirements May Not Be Met.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -5

                        MsgBox("The Stack Flow Is Choked - Velocity Is Limited To Sonic Velocity. Pipe Velocity Requirements May Not Be Met.", vbCritical + vbOKOnly, "LantaNia Error...")

                    Case -10

                        MsgBox("Unable To Calculate Solution.", vbCritical + vbOKOnly, "LantaNia Error...")

                End Select

        End Select

        ' This line is reached after any call to a calculation routine, including one whose status
        ' produced an error message. It is not reached after an early validation exit.
        CALC_DONE = 1 ' Calculation has been done

        CMD_CALC.Text = "Ca&lculate" ' Recalculate possible

Exit_Calc:

        On Error GoTo 0

        Exit Sub

' The error handler first calls Set_App_Wait(0) so that no wait state is left behind, then shows a
' general message about data and units.
Calc_Error:

        Call FNCT_APP.Set_App_Wait(0)

        MsgBox("Calculation Error - Check Data Values & Dimensional Units.",
                MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")

        ' Resume clears the pending error and continues at Exit_Calc, where error trapping is
        ' switched off before the sub returns.
        Resume Exit_Calc

    End Sub

    Private Sub cmd_Click(ByRef Index As Short)
        ' Nothing to do at the moment
    End Sub

    Private Sub Comp_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COMP_VENT.DoubleClick, COMP_SEG.DoubleClick ' Edit segment or vent pipeline component
        ' Whichever list raised the double click is passed to Comp_Edit. A zero return clears the
        ' calculated outputs so that results computed before the edit are not shown.
        Dim ret As Short = FNCT_COMP.Comp_Edit(eventSender, 1, 1) ' Edit the segment diameter and/or length (include whether to edit vent diameter and length...1=no,2=yes for both )

        If ret = 0 Then Clear_Form() ' Clear calculated values

    End Sub

    Private Sub CK_ATMOP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_ATMOP.CheckStateChanged ' Display Patm entry if checked
        ' CheckState 0 means unchecked, which leaves the outlet pressure open to user entry.
        ' Otherwise the outlet pressure is forced to zero, formatted with DEC(10), and made
        ' read-only.
        Select Case CK_ATMOP.CheckState
            Case 0
                Call FNCT_FORMS.Set_Calc(DAT_POUT, 0, 0, TT) ' Set user entry
            Case Else
                DAT_POUT.Text = Format(0, FNCT_DEC.DEC(10).FORMAT_STR)
                Call FNCT_FORMS.Set_Calc(DAT_POUT, 1, 0, TT) ' Set to read only
        End Select

        Clear_Form() ' Clear calculated values

    End Sub

    Private Sub CK_ATMOP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_ATMOP.KeyPress

        ' Form_Key_Press_Clear handles the key and returns it; only Enter goes on to start
        ' CK_Calc.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then

            CK_Calc()

        End If

    End Sub

    Private Sub CMD_ADD1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ADD1.Click ' Add pipe segment data
        Dim nComp_Added As Short

        ' A zero return from Comp_Add clears the outputs. The segment list passes 1, 0 and the
        ' vent list passes 1, 1.
        nComp_Added = FNCT_COMP.Comp_Add(COMP_SEG, 1, 0)

        If nComp_Added = 0 Then

            Clear_Form() ' Clear calculated values

        End If

    End Sub

    Private Sub CMD_ADD2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ADD2.Click ' Add vent pipe data
        Dim nComp_Added As Short

        nComp_Added = FNCT_COMP.Comp_Add(COMP_VENT, 1, 1)

        If nComp_Added = 0 Then

            Clear_Form() ' Clear calculated values

        End If

    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click ' Enter base conditions
        ' The base conditions dialog edits GP. When APP_CANCEL is 0, GP is read back, the
        ' atmospheric pressure display is refreshed with Set_Patm, and the outputs are cleared.
        Call FNCT_BASE.Set_Base_Props(0, GP) ' Get base condition properties

        If APP_CANCEL = 0 Then
            Call FNCT_BASE.Get_Base_Props(0, GP) ' Get inputs to form

            Set_Patm(GP.PATM_METHOD)

            Clear_Form() ' Clear calculated values
        End If

    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click ' Check data and calculate
        ' Outputs are cleared first, so a run that stops at a validation check leaves the result
        ' fields empty.
        Clear_Form() ' Clear calculated outputs

        CALC_OK = 1 ' Needed for auto calc during printout

        Calculate() ' Call calculation

    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click ' Quit calculation
        ' CANCEL_OK is set to 1 here, while CMD_CLOSE sets it to 0 before closing.
        CANCEL_OK = 1 'Calculation cancelled
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click ' Clear form
        Clear_All() ' Clear data and reset defaults
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click ' Close form
        Dim RTRN As Short ' Return from query

        ' The prompt appears only when a file name is set and CHANGED is nonzero; a calculation
        ' that was never saved closes without a prompt.
        If FILENAME <> "" And CHANGED <> 0 Then

            RTRN = MsgBox("Save Changes To Calculation File Before Closing.", vbQuestion + vbOKCancel + vbAbortRetryIgnore, "LantaNia Message...")

            ' A Cancel result keeps the form open and a Yes result saves to FILENAME (a failed
            ' write keeps it open too). Any other result closes without saving.
            Select Case RTRN

                Case vbCancel

                    Exit Sub

                Case vbYes

                    If Not Save_Data(FILENAME) Then Exit Sub ' Save data

            End Select

        End If

        CANCEL_OK = 0 ' Calculation not cancelled
        Me.Close()
    End Sub

    Private Sub CMD_CLR1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLR1.Click ' Reset defaults for pipe segment data

        ' Clearing the list empties every segment component, after which Calculate rejects the
        ' empty segment data.
        COMP_SEG.Items.Clear() ' Clear old pipe components

        Clear_Form() ' Clear calculated values

    End Sub

    Private Sub CMD_CLR2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLR2.Click ' Reset defaults for pipe vent data

        COMP_VENT.Items.Clear() ' Clear old pipe components

        Clear_Form() ' Clear calculated values

    End Sub

    Private Sub CMD_DEL1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DEL1.Click ' Delete selected pipe segment data
        Dim Deleted As Short

        ' Outputs are cleared only when Comp_Del returns 0.
        Deleted = FNCT_COMP.Comp_Del(COMP_SEG) ' Delete component

        If Deleted = 0 Then

            Clear_Form() ' Clear calculated values

        End If
    End Sub

    Private Sub CMD_DEL2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DEL2.Click ' Delete selected pipe vent data
        Dim Deleted As Short

        Deleted = FNCT_COMP.Comp_Del(COMP_VENT) ' Delete component

        If Deleted = 0 Then

            Clear_Form() ' Clear calculated values

        End If
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click ' Show Help
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_INS1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INS1.Click ' Insert pipe segment data
        Dim nComp_Added As Short

        ' A zero return from Comp_Insert clears the outputs.
        nComp_Added = FNCT_COMP.Comp_Insert(COMP_SEG, 1, 0) ' diameter ang length

        If nComp_Added = 0 Then

            Clear_Form() ' Clear calculated values

        End If

    End Sub

    Private Sub CMD_INS2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INS2.Click ' Insert vent pipe data
        Dim nComp_Added As Short

        nComp_Added = FNCT_COMP.Comp_Insert(COMP_VENT, 1, 0) ' Diameter and length

        If nComp_Added = 0 Then

            Clear_Form() ' Clear calculated values

        End If

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click ' Edit notes
        ' The title, project, preparer, reviewer and notes are held in the LOCAL_ fields and
        ' passed to Show_Notes together.
        Call FNCT_APP.Show_Notes(LOCAL_TITLE,
                                 LOCAL_PROJECT,
                                 LOCAL_PREPARED,
                                 LOCAL_REVIEWED,
                                 LOCAL_NOTES)

    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click ' Open an existing calculation file
        ' When Get_File succeeds, CALC_OK is reset, the old outputs are cleared and the caption
        ' shows the file name in lower case. For example, "Main.DAT" gives "Pipe Purging &
        ' Clearing - main.dat...".
        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then

            CALC_OK = 0 ' Calculation not done

            Call Clear_Form() ' Clear any calculated values

            Me.Text = "Pipe Purging & Clearing - " & LCase(FILENAME) & "..."

        End If

    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click ' Print report

        ' APP_CANCEL is read after the print setup dialog closes, and any nonzero value skips the
        ' print.
        SetPrint.ShowDialog()

        If APP_CANCEL Then GoTo CMD_PRINT_Exit ' Exit from this point if cancelled

        Call FNCT_PRINT.Print_Calc(Me) ' Print report

CMD_PRINT_Exit:

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click ' Save calculation data

        Dim szAnswer As String

        ' File_IO returns "CANCEL" when the save is abandoned. Any other answer saves to FILENAME
        ' and, once written, updates the caption.
        szAnswer = File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1)

        If szAnswer <> "CANCEL" Then

            If Not Save_Data(FILENAME) Then Exit Sub

            Me.Text = "Pipe Purging & Clearing - " & LCase(FILENAME) & "..."

        End If

    End Sub

    Private Sub COMP_SEG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_SEG.KeyPress

        ' Pressing Enter in either component list starts CK_Calc, the same as in the check box
        ' handler.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then

            CK_Calc()

        End If

    End Sub

    Private Sub COMP_VENT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_VENT.KeyPress

        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then

            CK_Calc()

        End If

    End Sub

    Private Sub DAT_DEFF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DEFF.Enter
        ' Form_Got_Focus is called with the displacement efficiency field each time that field
        ' gains focus.
        Call FNCT_FORMS.Form_Got_Focus(DAT_DEFF)
    End Sub

End Class
