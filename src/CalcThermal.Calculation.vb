Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcThermal
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_TMAX As TextBox
    Public WithEvents LBL_TMAX As Label
    Public WithEvents UNITS_TMAX As Label
    Public WithEvents DAT_DLMAX As TextBox
    Public WithEvents UNITS_L As Label
    Public WithEvents CALC_LBL_DL As Label
    Public WithEvents LBL_DLCALC As Label
    Public WithEvents DAT_DLMINCALC As TextBox
    Public WithEvents LBL_STRESSMAX As Label
    Public WithEvents DAT_STRESSMAX As TextBox
    Public WithEvents LBL_STRESSMIN As Label
    Public WithEvents DAT_STRESSMIN As TextBox
    Public WithEvents FRM_CALCULATEDVALUES As GroupBox
    Public WithEvents CALC_LBL_TCK As Label
    Public WithEvents LBL_TMIN As Label
    Protected Friend WithEvents LBL_DLMAX As Label
    Public WithEvents OPT_MINTEMP As RadioButton
    Public WithEvents OPT_MAXTEMP As RadioButton
    Public WithEvents DAT_DLMAXCALC As TextBox
    Public WithEvents CMD_CON_MEN As Button

    ''' <summary>
    ''' Runs in a fixed order: it converts every input to internal units, picks the unknown from
    ''' CALC_ITEM, validates, solves through Eq_X, writes the solved values back in display units,
    ''' and then derives SMYS or percent SMYS from the governing stress. Any validation failure
    ''' shows a message, focuses the offending box and exits before any output is written.
    ''' </summary>
    Private Sub Calculate()

        On Error GoTo ERR_CALCULATE

        'PURPOSE: This routines calculates pipe stress given the change in length, the change in temperature, the modulus of elasticity,
        '         and user selected pipe unit of length. NOTE: The program determines the maximum stress caused by the change in temperature. 
        '         As can be seen from the program formula, the sign of ChgT is ignored. Therefore, the stress value is only the magnitude of
        '         the maximum value.

        '         Maximum Stress is a function of the Modulus Of Elasticity and the Maximum Coefficient of Expansion, the ChgT Value and Length Units.

        Dim SIGMA, SIGMA_A, Alowtemp As Single
        ' Each Fact_ value multiplies a display value into internal units, and the matching
        ' division on output converts it back, so the same factor must be used both ways.
        Dim Fact_PUS, Fact_LUS, Fact_SUS, Fact_XUS, FACT_XLUS As Single
        Dim L, XL, EL, E, X As Single
        Dim TI, T1, Max_T As Single
        Dim CALC_VARIABLE As String
        Dim LUS, TUS As String

        '-----------------------------------------------------------------------------------------
        'Set miscellaneous variables
        '-----------------------------------------------------------------------------------------
        Dim SMYS, PSMYS As Single

        ' The pipe length uses the first length unit list, while both changes in length use the
        ' second list, so the two may be in different units.
        Fact_LUS = Calc_Fact("LUS", UNIT_LST_LUS1.Text, 0)
        L = CVal(DAT_OL.Text) * Fact_LUS

        LUS = UNIT_LST_LUS2.Text
        FACT_XLUS = Calc_Fact("LUS", LUS, 0)
        XL = CVal(DAT_DLMIN.Text) * FACT_XLUS 'CONVERT change in length TO INCHES
        EL = CVal(DAT_DLMAX.Text) * FACT_XLUS 'CONVERT change in length TO INCHES

        Fact_XUS = Calc_Fact("XUS", UNIT_LST_XUS.Text, 0)
        X = CVal(DAT_XCOEFF.Text) * Fact_XUS 'CONVERT DELTA/length TO PER INCH

        TUS = UNIT_LST_TUS.Text

        ' Calc_T is called here with the temperature unit and "R", and on output with the
        ' arguments swapped to convert back.
        TI = Calc_T(TUS, "R", CVal(DAT_TI.Text)) 'CONVERT Temps to Rankine
        T1 = Calc_T(TUS, "R", CVal(DAT_TMIN.Text)) 'CONVERT Temps to Rankine
        Max_T = Calc_T(TUS, "R", CVal(DAT_TMAX.Text)) 'CONVERT Temps to Rankine

        Fact_PUS = Calc_Fact("PUS", UNIT_LST_SUS1.Text, 0)
        SMYS = CVal(DAT_SMYS.Text) * Fact_PUS
        ' The percentage is entered as a percent and kept as a fraction, so 72 becomes 0.72.
        PSMYS = CVal(DAT_PSMYS.Text) / 100
        ' E uses its own unit list (SUS2), separate from the SMYS and stress unit list (SUS1).
        Fact_SUS = Calc_Fact("PUS", UNIT_LST_SUS2.Text, 0)
        E = CVal(DAT_MOE.Text) * Fact_SUS 'CONVERT E TO PSI

        '-----------------------------------------------------------------------------------------
        'Check for data errors
        '-----------------------------------------------------------------------------------------
        Select Case CALC_ITEM
            ' Only values 0, 1, 3 and 4 select an unknown; any other value of CALC_ITEM reaches
            ' Case Else and stops.
            Case 0
                CALC_VARIABLE = "L"
            Case 1
                CALC_VARIABLE = "XL"
            Case 3
                CALC_VARIABLE = "T1"
            Case 4
                CALC_VARIABLE = "T2"
            Case Else
                MsgBox("No Item Selected For Calculation.", vbCritical + vbOKOnly, "LantaNia Error...")
                Exit Sub
        End Select

        If X <= 0 Then
            MsgBox("Unacceptable Expansion Coefficient Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_XCOEFF.Focus()
            Exit Sub
        ElseIf L <= 0 And CALC_VARIABLE <> "L" Then
            MsgBox("Unacceptable Length Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_OL.Focus()
            Exit Sub
        ElseIf XL = 0 And CALC_VARIABLE <> "XL" Then
            MsgBox("Unacceptable Change In Length Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_DLMIN.Focus()
            Exit Sub
        ElseIf EL = 0 And CALC_VARIABLE <> "XL" Then
                MsgBox("Unacceptable Change In Length Value.", vbCritical + vbOKOnly, "LantaNia Error...")
                DAT_DLMAX.Focus()
                Exit Sub
        ElseIf TI < 0 And CALC_VARIABLE <> "T1" Then
            MsgBox("Unacceptable Installation Temperature Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_TI.Focus()
            Exit Sub
        ElseIf T1 < 0 And CALC_VARIABLE <> "T2" Then
            MsgBox("Unacceptable Check Condition Temperature Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_TMIN.Focus()
            Exit Sub
        ElseIf Max_T < 0 And CALC_VARIABLE <> "T2" Then
                MsgBox("Unacceptable Check Condition Temperature Value.", vbCritical + vbOKOnly, "LantaNia Error...")
                DAT_TMAX.Focus()
                Exit Sub
        ElseIf SMYS <= 0 And CALC_ITEM_2 <> 5 Then
            MsgBox("Unacceptable SMYS Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_SMYS.Focus()
            Exit Sub
        ElseIf PSMYS <= 0 And CALC_ITEM_2 <> 6 Then
            MsgBox("Unacceptable Percent SMYS Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_PSMYS.Focus()
            Exit Sub
        ElseIf E <= 0 Then
            MsgBox("Unacceptable Modulus Of Elasticity Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_MOE.Focus()
            Exit Sub
        End If

        ' Equal installation and minimum check temperatures are rejected unless a temperature is
        ' the unknown.
        If T1 - TI = 0 Then
            If CALC_VARIABLE <> "T1" AndAlso CALC_VARIABLE <> "T2" Then
                MsgBox("Unacceptable Temperature Difference.", vbCritical + vbOKOnly, "LantaNia Error...")
                DAT_TI.Focus()
                Exit Sub
            End If
        End If

        If T1 > Max_T Or (T1 = Max_T And CALC_VARIABLE = "L") Then
            If CALC_VARIABLE <> "T1" AndAlso CALC_VARIABLE <> "T2" Then
                MsgBox("Maximum Check Temperature Must Be Greater Than Minimum Temperature.", vbCritical + vbOKOnly, "LantaNia Error...")
                DAT_TMAX.Focus()
                Exit Sub
            End If
        End If

        ' Solving for length requires a positive change in length, which is stricter than the
        ' nonzero test above.
        If XL <= 0 And CALC_VARIABLE = "L" Then
            MsgBox("Change In Length Must Be Greater Than Zero.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_DLMIN.Focus()
            Exit Sub
        ElseIf (XL > EL And CALC_VARIABLE = "T2") Then
            MsgBox("Maximum Change In Length Must Be Greater Than Minimum Change In Length.", vbCritical + vbOKOnly, "LantaNia Error...")
            DAT_DLMIN.Focus()
            Exit Sub
        End If

        If CALC_VARIABLE <> "L" Then
            If CALC_VARIABLE <> "T1" Then 'CALCULATE Change In Length Or Check Temperatures
                ' The first call pairs the minimum change XL with the minimum check temperature T1
                ' and writes SIGMA. The second pairs EL with Max_T and writes SIGMA_A.
                Eq_X(CALC_VARIABLE, L, XL, X, TI, T1, SIGMA, E)
                Eq_X(CALC_VARIABLE, L, EL, X, TI, Max_T, SIGMA_A, E)
            Else 'CALCULATE Installation Temperature
                ' TI is passed in Eq_X's T1 slot, so solving "T1" overwrites the installation
                ' temperature. EL is zeroed so only one change counts, and SIGMA_A stays 0.
                Eq_X(CALC_VARIABLE, L, XL, X, TI, T1, SIGMA, E)
                EL = 0
            End If
        Else 'CALCULATE Heated Pipe Length
            ' Length comes from XL spread over Max_T minus T1, and (XL) is passed as a copy so the
            ' ByRef parameter cannot write back. The two "XL" calls then recompute both changes
            ' from TI using the new length, the second with the expression L - XL.
            Eq_X(CALC_VARIABLE, L, (XL), X, T1, Max_T, SIGMA, E) 'CALCULATE L
            Eq_X("XL", L, XL, X, TI, T1, SIGMA, E)
            Eq_X("XL", L - XL, EL, X, TI, Max_T, SIGMA_A, E)
        End If

        '-----------------------------------------------------------------------------------------
        'Calculate the results
        '-----------------------------------------------------------------------------------------
        'DISPLAY RESULTS
        If CALC_VARIABLE <> "L" Then
            If CALC_VARIABLE = "XL" Then
                DAT_DLMIN.Text = VB.Format(XL / FACT_XLUS, DEC(1).FORMAT_STR)
                DAT_DLMAX.Text = VB.Format(EL / FACT_XLUS, DEC(1).FORMAT_STR)
                ' The reported total is the full swing, for example XL = -0.3 and EL = 0.5 give
                ' 0.8.
                DAT_DLMINCALC.Text = VB.Format((Math.Abs(XL) + EL) / FACT_XLUS, DEC(1).FORMAT_STR) & " " & UNIT_LST_LUS2.Text
            ElseIf CALC_VARIABLE = "T1" Then
                DAT_TI.Text = VB.Format(Calc_T("R", TUS, TI), DEC(13).FORMAT_STR) 'Installation temp.
                DAT_DLMINCALC.Text = VB.Format(Math.Abs(XL) / FACT_XLUS, DEC(1).FORMAT_STR) & " " & UNIT_LST_LUS2.Text
            ElseIf CALC_VARIABLE = "T2" Then
                    DAT_TMIN.Text = VB.Format(Calc_T("R", TUS, T1), DEC(13).FORMAT_STR) 'MINIMUM CHECK TEMPERATURE
                    DAT_TMAX.Text = VB.Format(Calc_T("R", TUS, Max_T), DEC(13).FORMAT_STR) 'MAXIMUM CHECK TEMPERATURE
                    DAT_DLMINCALC.Text = VB.Format((Math.Abs(XL) + EL) / FACT_XLUS, DEC(1).FORMAT_STR) & " " & UNIT_LST_LUS2.Text
            End If
        Else
            DAT_OL.Text = VB.Format(L / Fact_LUS, DEC(9).FORMAT_STR)
            DAT_DLMAXCALC.Text = VB.Format(EL / FACT_XLUS, DEC(1).FORMAT_STR) & " " & UNIT_LST_LUS2.Text
            DAT_DLMINCALC.Text = VB.Format(XL / FACT_XLUS, DEC(1).FORMAT_STR) & " " & UNIT_LST_LUS2.Text
        End If

        'Calculate stress
        Alowtemp = SIGMA
        ' The larger of the two stresses governs only while the maximum stress box is visible;
        ' otherwise SIGMA alone is used.
        If DAT_STRESSMAX.Visible Then If SIGMA_A > SIGMA Then Alowtemp = SIGMA_A

        Select Case CALC_ITEM_2
            Case 5
                If PSMYS > 0 Then
                    ' Alowtemp is in internal units, so dividing by Fact_PUS as well gives SMYS in
                    ' display units. For example, 18850 psi at 0.72 gives about 26181.
                    SMYS = Alowtemp / (PSMYS * Fact_PUS)
                    DAT_SMYS.Text = VB.Format(SMYS, DEC(33).FORMAT_STR)
                Else
                    DAT_SMYS.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
                End If
            Case 6
                ' The color is reset first so the placeholder paths do not keep the previous
                ' result's coloring.
                DAT_PSMYS.ForeColor = Set_VB_Color(WINDOW_TEXT)
                If SMYS > 0 Then
                    If Alowtemp <> 0 Then
                        ' Both operands are in internal units, for example 18850 / 35000 * 100 ≈
                        ' 53.86.
                        PSMYS = Alowtemp / SMYS * 100
                        DAT_PSMYS.ForeColor = Set_VB_Color(Set_Calc_Color(PSMYS, 72, 0))
                        DAT_PSMYS.Text = VB.Format(PSMYS, DEC(35).FORMAT_STR)
                    Else
                        DAT_PSMYS.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
                    End If
                Else
                    DAT_PSMYS.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
                End If
        End Select

        ' A stress of exactly zero, such as SIGMA_A after solving the installation temperature,
        ' shows the placeholder text instead of a number.
        If SIGMA_A <> 0 Then
            DAT_STRESSMAX.Text = VB.Format(SIGMA_A / Fact_PUS, DEC(33).FORMAT_STR) & " " & UNIT_LST_SUS1.Text
        Else
            DAT_STRESSMAX.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        If SIGMA <> 0 Then
            DAT_STRESSMIN.Text = VB.Format(SIGMA / Fact_PUS, DEC(33).FORMAT_STR) & " " & UNIT_LST_SUS1.Text
        Else
            DAT_STRESSMIN.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
        End If

        ' CALC_DONE is set only when every step above succeeded.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"
        '-----------------------------------------------------------------------------------------
        'Finished with calculations - FRMCalcThermal process
        '-----------------------------------------------------------------------------------------

EXIT_CALCULATE:
        On Error GoTo 0
        Exit Sub
        '-----------------------------------------------------------------------------------------
        'Error routines
        '-----------------------------------------------------------------------------------------
ERR_CALCULATE:
        ' Any runtime error in the body lands here, shows one generic message and leaves through
        ' EXIT_CALCULATE without setting CALC_DONE.
        Call Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", vbCritical + vbOKOnly, "LantaNia Error...")
        Resume EXIT_CALCULATE

    End Sub

    Private Sub CMD_CALC_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CALC.Click

        ' The form is cleared before every calculation, so results from a failed run are not left
        ' on screen.
        Call Clear_Form()

        CALC_OK = 1

        Call Calculate() 'CALCULATE RESULTS

    End Sub

    Private Sub CMD_CANCEL_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CANCEL.Click

        ' In apply mode (opened from Total Pipe Stress) the waiting caller is released, as Close does.
        If CMD_CLOSE.Text = "&Apply..." Then THERMAL_OPEN = 0
        ' The flag is set before closing so that the Deactivate handler skips pipe data sharing.
        CANCEL_OK = 1
        Me.Close()

    End Sub

    Private Sub CMD_CLEAR_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CLEAR.Click

        Call Clear_All()

    End Sub

    ''' <summary>
    ''' Every argument is ByRef, so whichever variable the caller binds to the unknown receives the
    ''' answer. The stress is then always taken from the possibly updated XL and L. For example, X =
    ''' 6.5e-6, a 100 degree rise and L = 1200 give XL = 0.78; with E = 29e6 this gives S = 18850.
    ''' </summary>
    Private Sub Eq_X(ByRef CALC_VAR As String, ByRef L As Single, ByRef XL As Single, ByRef X As Single, ByRef T1 As Single, ByRef T2 As Single, ByRef S As Single, ByRef E As Single)
        Select Case CALC_VAR
            Case "L"
                L = XL / (X * (T2 - T1))
            Case "XL"
                XL = X * (T2 - T1) * L
            Case "T1"
                T1 = T2 - (XL / (X * L)) 'FIRST EQ. FOR TEMP.
            Case "T2"
                T2 = (XL / (X * L)) + T1 'SECOND EQ. FOR TEMP.
        End Select

        ' The absolute value makes heating and cooling give the same positive stress.
        S = Math.Abs(E * XL / L) ' Stress Equation

    End Sub

    Private Sub CalcThermal_Deactivate(eventSender As Object, eventArgs As EventArgs) Handles Me.Deactivate

        If CANCEL_OK = 0 Then

            ' Sharing runs only when the form was not cancelled and PREF(2) is nonzero.
            If PREF(PREF_IDX_SHARE_DATA) <> 0 Then 'Perform Pipe Data Sharing Only If Selected

                SHARED_FORMNO = FORMNO

                SHARED_FORM = Me

                ' FORMNO is used both for SHARED_FORMNO and for the style passed to
                ' Clear_Share, so the two must stay in step.
                Call Clear_Share(APPFORM(FORMNO).STYLE)

                With SHARED_PIPE_DATA
                    .L = DAT_OL.Text
                    .LUS = UNIT_LST_LUS1.Text

                    ' The installation temperature is shared as T1 and the minimum check
                    ' temperature as T2, copied as the raw box text in the displayed units.
                    .T1 = DAT_TI.Text
                    .TUS = UNIT_LST_TUS.Text
                    .T2 = DAT_TMIN.Text

                    .SMYS = DAT_SMYS.Text
                    .SUS = UNIT_LST_SUS1.Text
                    .PSMYS = DAT_PSMYS.Text

                    .MOE = DAT_MOE.Text
                    .MUS = UNIT_LST_SUS2.Text

                End With

            End If

        End If

    End Sub

End Class
