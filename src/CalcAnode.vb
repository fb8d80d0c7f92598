Option Strict Off
Option Explicit On

Partial Friend Class CalcAnode
    Inherits System.Windows.Forms.Form

    Public WithEvents CMD_ANO_INFO As System.Windows.Forms.Button
    Public WithEvents UNITS_I As System.Windows.Forms.Label
    ''' <summary>
    ''' Receives the anode current output at the end of Calculate, as LZ times 1000 scaled by ER
    ''' into the unit chosen in UNIT_LST_IUS2.
    ''' </summary>
    Public WithEvents DAT_IOUT As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents CMD_SEL_RSOIL As System.Windows.Forms.Button
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button

    ''' <summary>
    ''' Reads every input, converts it to one working unit per quantity (meters for pipe size,
    ''' centimeters for anode size and spacing, kilograms for weight, hours for life, ohm-cm for
    ''' resistivity) and rejects a bad value by showing a message, focusing its box and exiting. A
    ''' loop then either solves pipe length for a given anode count or raises the count until anode
    ''' output covers the pipe's demand. Finally it solves life or utilization. Any early exit
    ''' leaves CALC_DONE and the button text unchanged.
    ''' </summary>
    Private Sub Calculate()
        '----------------------------------------------------------------------------------
        'Provided Input Data- Pipe Geometry, Pipe Coating Information, Anode Geometry,
        '                     Anode Construction Data, Soil Resistivity.
        'Calculated Results - Anode Capacity (Based On Selected Anode Type And Specified
        '                     Pipe Conditions), Resistance To Ground, Anode Life.
        '----------------------------------------------------------------------------------

        Dim LV, I As Single
        Dim NANODE As Integer
        Dim DV, DF, PIPE_WT, PIPE_ID, LZ, PIPE_ROUGH, LF, XX As Single
        Dim UF As Single
        Dim RIV, ROV, ROS As Single
        Dim SL, SRF, LZF, RF, ISF, RN, RP, EN, TW As Single
        Dim UF_YR, TY, TYF As Single
        Dim ANI, AEF, ADV, ALV, AWTV, ER As Single
        Dim KL, rHo, KA, RO, RK As Single
        Dim D_STR, UNIT_STR As String
        Dim ITEM, ORIENT As Short

        ' Any runtime error raised in the body jumps to DataERR, which resumes at CALC_EXIT.
        ' Results already written to the form before the error are left in place.
        On Error GoTo DataERR

        'Check Orientation And If None Display Message And Exit Sub.
        ORIENT = Get_List_Itemdata(LST_ORIENT)
        ' A negative item value means nothing is selected. Later, zero takes the non-linear branch
        ' and any other value takes the linear one.
        If ORIENT < 0 Then
            MsgBox("No Orientation Selected.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
            LST_ORIENT.Focus()
            Exit Sub
        End If

        'Get Pipe Diameter Conversion Factor For Unit Selected In UNIT_LST_DUS1.
        DF = Calc_Fact("DUS", (UNIT_LST_DUS1.Text), 0)

        'Set Pipe Outside Diameter Value (Convert Input Diameter To Inches).
        D_STR = DAT_LST_OD.Text
        ' When Find_D returns true, DV holds whatever it set and DF is not applied. Otherwise the
        ' text is parsed as a number and scaled by DF, so DF must be read before this line.
        If Not Find_D(D_STR, DV, PIPE_WT, PIPE_ID, PIPE_ROUGH, 0, 0) Then
            'D_TBL Value NOT Found.
            DV = CVal(D_STR) * DF
        End If

        'Get Diameter Value In Meters.
        ROV = DV / Calc_Fact("DUS", "M", 0)

        'Check Pipe Outer Diameter Value And If Unacceptable Display Message And Exit Sub
        If ROV <= 0 Then
            MsgBox("Unacceptable Pipe Outside Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Sub
        End If


        'Get Pipe Length Conversion Factor For Unit Selected In UNIT_LST_LUS1.
        LF = Calc_Fact("LUS", (UNIT_LST_LUS1.Text), 0)

        ' With CALC_ITEM 1 the pipe length is the result, so its box is not read and LV stays zero
        ' until the loop computes it.
        If CALC_ITEM <> Calculation_Type.Pipe_Length Then

            'Set Pipe Length Value In Meters.
            LV = CVal(DAT_LPIPE.Text) * LF / Calc_Fact("LUS", "M", 0)

            'Check Pipe Length Value And If Unacceptable Display Message And Exit Sub
            If LV <= 0 Then
                MsgBox("Unacceptable Pipe Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_LPIPE.Focus()
                Exit Sub
            End If

        End If

        'Get Coating Efficiency Conversion Factor For Unit Selected In UNIT_LST_EUS1.
        XX = Calc_Fact("EUS", (UNIT_LST_EUS1.Text), 0)

        'Set Pipe Coating Efficiency Value (Convert Input Efficiency To Fractional Percentage).
        SL = CVal(DAT_COAT.Text) * XX

        'Check Coating Efficiency Value And If Unacceptable Display Message And Exit Sub
        If SL <= 0 Or SL >= 1 Then
            ' The fraction must lie strictly between 0 and 1. At 1 the uncoated share (1 - SL)
            ' would be zero, giving no current demand and a zero divisor in the length formula.
            MsgBox("Unacceptable Pipe Coating Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_COAT.Focus()
            Exit Sub
        End If

        'Set Anode Type & Properties Values.
        ITEM = Get_List_Itemdata(LST_TYPE)

        'If List Box Item Not Selected Display Message And Exit.
        If ITEM < 1 Then
            MsgBox("You Must Select An Anode Type From The List To Proceed.", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_TYPE.Focus()
            Exit Sub
        End If

        ' Items 10001 to 10005 use fixed values. Any other item reads the ANODE table. SRF is the
        ' driving potential divided by resistance at the current step. ANI and AEF are combined
        ' into UF below.
        Select Case ITEM
            Case 10001
                SRF = 0.26
                ANI = 2977
                AEF = 87
            Case 10002
                SRF = 0.65
                ANI = 2205
                AEF = 50
            Case 10003
                SRF = 0.9
                ANI = 2205
                AEF = 50
            Case 10004
                SRF = 0.21
                ANI = 860
                AEF = 90
            Case 10005
                SRF = 0.25
                ANI = 816
                AEF = 90
            Case Else
                ' The driving potential is the anode potential's magnitude less the 0.85 volt
                ' requirement. For example, VDP of -1.10 gives SRF 0.25, and VDP of -0.80 gives
                ' -0.05, which is rejected.
                SRF = Math.Abs(ANODE(ITEM).VDP) - 0.85
                'Check Anode Potential Value And If Unacceptable Display Message And Exit Sub
                If SRF <= 0 Then
                    MsgBox("Unacceptable Anode Potential Value - Check Anode Property Table.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Sub
                End If

                'Check Anode Current Value And If Unacceptable Display Message And Exit Sub
                If ANODE(ITEM).I = 0 Then
                    MsgBox("Unacceptable Anode Current Capacity Value - Check Anode Property Table.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Sub
                End If

                'Get Anode Current Value In Kilograms.
                If InStr(1, ANODE(ITEM).IUS, "lb") Then
                    ANI = ANODE(ITEM).I * Calc_Fact("WTUS", "KILOGRAMS", 0)
                Else
                    ANI = ANODE(ITEM).I
                End If

                'Set Anode Efficiency Factor.
                AEF = ANODE(ITEM).EFF
        End Select

        ' Worked example: ANI 2205 with AEF 50 gives UF 1102.5. UF feeds both the life and
        ' utilization formulas.
        UF = Math.Abs(ANI * AEF / 100)

        'Get Anode Diameter Conversion Factor For Unit Selected In UNIT_LST_DUS2.
        ADV = Calc_Fact("DUS", (UNIT_LST_DUS2.Text), 0)

        'Set Anode Diameter Value In Centimeters.
        KA = CVal(DAT_DANODE.Text) * ADV / Calc_Fact("DUS", "CM", 0)

        'Check Anode Diameter Value And If Unacceptable Display Message And Exit Sub
        If KA <= 0 Then
            MsgBox("Unacceptable Anode Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_DANODE.Focus()
            Exit Sub
        End If

        'Get Anode Length Conversion Factor For Unit Selected In UNIT_LST_LUS2.
        ALV = Calc_Fact("LUS", (UNIT_LST_LUS2.Text), 0)

        'Set Anode Length Value In Centimeters.
        KL = CVal(DAT_LANODE.Text) * ALV / Calc_Fact("LUS", "CM", 0)

        'Check Anode Length Value And If Unacceptable Display Message And Exit Sub
        If KL <= 0 Then
            MsgBox("Unacceptable Anode Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LANODE.Focus()
            Exit Sub
        End If

        'Get Anode Weight Value Conversion Factor For Unit Selected In UNIT_LST_WTUS.
        AWTV = Calc_Fact("WTUS", (UNIT_LST_WTUS.Text), 0)

        'Set Anode Weight Value In Kilograms.
        rHo = CVal(DAT_WEIGHT.Text) * AWTV / Calc_Fact("WTUS", "KILOGRAMS", 0)

        'Check Anode Weight Value And If Unacceptable Display Message And Exit Sub
        If rHo <= 0 Then
            MsgBox("Unacceptable Anode Weight Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_WEIGHT.Focus()
            Exit Sub
        End If

        ' A nonzero CALC_ITEM means the anode count is an input. Otherwise the count starts at
        ' zero and the loop adds anodes one at a time.
        If CALC_ITEM Then

            NANODE = CVal(DAT_LST_NANODE.Text)
            If NANODE <= 0 Then
                MsgBox("Calculation Requires At Least One Anode.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_LST_NANODE.Focus()
                Exit Sub
            End If

        Else

            NANODE = 0
            RK = 0

        End If


        'Get Spacing Value Conversion Factor For Unit Selected In UNIT_LST_LUS3.
        I = Calc_Fact("LUS", (UNIT_LST_LUS3.Text), 0)

        ' In the linear branch, spacing is read only when the count is an input, and blank or zero
        ' passes when there is one anode. In the non-linear branch, the entered depth is doubled
        ' before use: 150 cm gives RK 300.
        If ORIENT Then

            'Anode Is Linear.

            If CALC_ITEM Then

                'Set Anode Spacing Value In Centimeters.
                RK = CVal(DAT_SPACE.Text) * I / Calc_Fact("LUS", "CM", 0)

                'Check Anode Spacing Value, Allow Blank If Only One Anode Used.
                If NANODE > 1 And RK <= 0 Then
                    MsgBox("Unacceptable Spacing Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_SPACE.Focus()
                    Exit Sub
                End If
            End If

        Else

            'Anode Is Non-Linear.

            'Set Anode Depth Value In Centimeters.
            RK = 2 * CVal(DAT_SPACE.Text) * I / Calc_Fact("LUS", "CM", 0)

            'Check Anode Depth Value And If Unacceptable Display Message And Exit Sub
            If RK <= 0 Then
                MsgBox("Unacceptable Depth Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_SPACE.Focus()
                Exit Sub
            End If

        End If


        'Get Anode Utilization Factor Conversion Factor For Unit Selected In UNIT_LST_EUS2.
        LZF = Calc_Fact("EUS", (UNIT_LST_EUS2.Text), 0)

        ' CALC_ITEM_2 4 makes utilization the result and 5 makes life the result. The field being
        ' solved is skipped here, and the other one must be positive.
        If CALC_ITEM_2 <> Calculation_Type.Utilization_Factor Then

            'Set Anode Utilization Factor (Conversion Not Really Necessary, Required Due To Fractional Nature).
            UF_YR = CVal(DAT_UFACT.Text) * LZF
            'Check Utilization Factor Value And If Unacceptable Display Message And Exit Sub
            If UF_YR <= 0 Then
                MsgBox("Unacceptable Anode Utilization Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_UFACT.Focus()
                Exit Sub
            End If

        End If

        'Get Anode Life Value Conversion Factor For Unit Selected In UNIT_LST_TIMEUS.
        TYF = Calc_Fact("TIMEUS", (UNIT_LST_TIMEUS.Text), 0)

        If CALC_ITEM_2 <> Calculation_Type.Anode_Life Then

            'Set Anode Life Value In Hours.
            TY = CVal(DAT_LIFE.Text) * TYF / Calc_Fact("TIMEUS", "HOUR", 0)

            'Check Anode Life Value And If Unacceptable Display Message And Exit Sub
            If TY <= 0 Then
                MsgBox("Unacceptable Anode Life Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_LIFE.Focus()
                Exit Sub
            End If

        End If

        'Get Soil Resistivity Value Conversion Factor For Unit Selected In UNIT_LST_RUS.
        RF = Calc_Fact("RESIST", UNIT_LST_RUS.Text, 0)

        'Set Soil Resistivity Value (Convert Input Resistivity To Ohm-Cm).
        RN = CVal(DAT_RSOIL.Text) * RF

        'Soil Resistivity Value Must Be Non-Zero, Warn If Above 10000 ohm-cm.
        If RN <= 0 Then
            ' A value of zero or below is rejected. Above 10000 ohm-cm the user is asked to
            ' confirm, and No is the default button.
            MsgBox("Unacceptable Soil Resistivity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_RSOIL.Focus()
            Exit Sub
        ElseIf RN > 10000 Then
            If MsgBox("The Soil Resistivity Is Greater Than The Maximum Recommended Value " & _
                    "For Using Anodes (10000 ohm-cm) - Continue...", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "LantaNia Warning...") <> MsgBoxResult.Yes Then
                DAT_RSOIL.Focus()
                ' Declining leaves through CALC_EXIT, so no results are written and CALC_DONE is
                ' not set.
                GoTo CALC_EXIT
            End If
        End If

        'Get Soil Current Conversion Factor.  Current Required To Make Pipe Reference To Native Soil 0.85 Volts (Cathodic Protection Requirement).
        Select Case Get_List_Itemdata(UNIT_LST_IUS1)
            ' If the unit index matches none of these cases, RP stays zero, ISF becomes zero and
            ' the check below rejects the input.
            Case 0
                'FT_SQ
                RP = 10763.889
            Case 1
                'M_SQ
                RP = 1000
            Case 2
                'DM_SQ
                RP = 10.763889
            Case 3
                'CM_SQ
                RP = 1
        End Select

        'Set Soil Current Requirement Value (Convert Input Current To Milliamps).
        ISF = CVal(DAT_ISOIL.Text) * RP

        'ISOIL Value Must Be Non-Zero.
        If ISF <= 0 Then
            MsgBox("Unacceptable Soil Current Requirement Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ISOIL.Focus()
            Exit Sub
        End If

        ' With CALC_ITEM 1 the loop runs once. With CALC_ITEM 0 each pass tries one more anode
        ' until its output meets the demand or a limit is hit.
        Do

            If CALC_ITEM = Calculation_Type.Anode_Count Then
                NANODE += 1
                If NANODE > 1 Then
                    ' Anodes are spread evenly along the pipe, with LV in meters and RK in
                    ' centimeters. For example, 1000 m with 4 anodes gives RK 25000 cm.
                    If ORIENT <> 0 Then RK = LV / NANODE * 100.0
                    ' The search stops once spacing falls below 609.6 cm or the count passes 999.
                    ' The stale count and spacing boxes are cleared before exiting.
                    If (ORIENT <> 0 And RK < 609.6) Or NANODE > 999 Then
                        Set_App_Wait(0)
                        MsgBox("The Selected Anode Has Insufficient Driving Potential & " & _
                               "Cannot Provide Adequate Cathodic Protection " & _
                               "Under The Specified Conditions.", _
                                MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                        DAT_LST_NANODE.Text = ""
                        DAT_SPACE.Text = ""
                        GoTo CALC_EXIT
                    End If
                ElseIf ORIENT <> 0 Then
                    RK = 0
                End If
            End If

            'Split Calculation Into Resistance To Ground Of Pipe Coating (RG) And
            'Resistance To Ground Of Anode (RA) Using Modified Dwight's Equations.
            'RT = (RG * RA) / (RG + RA).

            'Get Resistance To Ground Of The Pipe - Dwight's Equation.
            RO = 0
            ' Resistance depends on orientation, anode count, soil resistivity, anode length and
            ' diameter, and the spacing or doubled depth held in RK. RO is fixed at zero, so RIV
            ' equals ROS.
            ROS = Calc_Resist(ORIENT, NANODE, RN, KL, KA, RK)

            'Get Total Resistance - This Is Actually RA, Not RT As It Assumes RA>>RG
            RIV = RO + ROS

            'Get Anode Current Output From Driving Potential And Resistance To Ground.
            LZ = SRF / RIV

            If CALC_ITEM = Calculation_Type.Pipe_Length Then
                'Based On Current Number Of Anodes And Spacing Specified Determine Required Length.
                EN = LZ * 1000.0
                ' Pipe surface is pi times diameter times length, and demand is ISF times the
                ' uncoated share. For example, EN 500, ROV 0.2, ISF 10 and SL 0.9 give LV = 500 /
                ' (pi x 0.2 x 10 x 0.1), about 795.8 m.
                LV = EN / (3.141592654 * ROV * ISF * (1.0 - SL))
                ' Reverses the meter conversion used when length is read, so the result appears in
                ' the unit chosen in UNIT_LST_LUS1.
                DAT_LPIPE.Text = Format(LV * Calc_Fact("LUS", "M", 0) / LF, FNCT_DEC.DEC(9).FORMAT_STR)
                Exit Do
            Else
                'Based On Current Pipe Length Determine Current Capacity For Current Number Of Anodes.
                TW = LV * ROV * 3.141592654
                ' EN is the pipe's required current on the same milliamp basis as LZ times 1000.
                ' It is reused for DAT_IREQ after the loop.
                EN = TW * ISF * (1.0 - SL)

                ' The first count whose output reaches the demand ends the search. That count and
                ' its spacing for a linear layout, converted back to the UNIT_LST_LUS3 unit, are
                ' written to the form.
                If Not (EN > LZ * 1000.0) Then
                    DAT_LST_NANODE.Text = Format(NANODE, "")
                    If ORIENT <> 0 Then DAT_SPACE.Text = Format(RK * Calc_Fact("LUS", "CM", 0) / I, FNCT_DEC.DEC(9).FORMAT_STR)
                    Exit Do
                End If
            End If

        Loop

        'Calculate Anode Life Based On Consumption Rate Of Selected Anode Type.

        Select Case CALC_ITEM_2

            ' For example, TY 374850, LZ 0.05, two anodes, rHo 10 and UF 1102.5 give a utilization
            ' of 0.85. That value is then divided by LZF for display.
            Case Calculation_Type.Utilization_Factor
                'Calculate Utilization Factor (As A Percentage).
                UF_YR = TY * LZ / (NANODE * rHo * UF)
                'Set Anode Utilization Factor (Percentage) (Do Not Change This Line - Results Verify Computation).
                DAT_UFACT.Text = Format(UF_YR / LZF, FNCT_DEC.DEC(2).FORMAT_STR)
            ' This is the inverse of case 4: 1102.5 x 2 x 10 x 0.85 / 0.05 gives TY 374850 hours.
            ' If CALC_ITEM_2 is neither 4 nor 5, neither value is computed.
            Case Calculation_Type.Anode_Life
                'Calculate Anode Life In Hours.
                TY = UF * NANODE * rHo * UF_YR / LZ
                'Set Anode Life Value.
                DAT_LIFE.Text = Format(TY * Calc_Fact("TIMEUS", "HOUR", 0) / TYF, FNCT_DEC.DEC(34).FORMAT_STR)
        End Select


        'Get Anode Current Conversion Factor For Unit Selected In UNIT_LST_IUS2 Relative To Milliamps.
        UNIT_STR = UNIT_LST_IUS2.Text
        ' ER is the ratio of the chosen current unit's factor to the milliamp factor. It scales
        ' both the required current and the output current shown below.
        ER = Calc_Fact("IUS", UNIT_STR, 0) / Calc_Fact("IUS", "MILLIAMPS", 0)

        'Set Required Anode Current Output Value To Current Required To Complete Cathodic Protection.
        DAT_IREQ.Text = Format(EN * ER, FNCT_DEC.DEC(46).FORMAT_STR)

        'Set Anode Current Output Value To Anode Current Calculated Using New Resistance To Ground.
        DAT_IOUT.Text = Format(LZ * 1000.0 * ER, FNCT_DEC.DEC(46).FORMAT_STR)

        ' This line is reached only when every check passed and results were written.
        CALC_DONE = 1

        'Reset Calculate Command Button If Previously Set To Recalculate.
        CMD_CALC.Text = "Ca&lculate"

' The normal end, a declined warning, the anode-limit stop and the error handler all meet here.
' The error handler is switched off before leaving.
CALC_EXIT:
        On Error GoTo 0
        Exit Sub

' Clears the wait state before the message box is shown. Resume also clears the pending error.
DataERR:
        'Data Input Error - Exit Sub.
        Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume CALC_EXIT

    End Sub

    ''' <summary>
    ''' Switches which field of a pair is computed. Tag 0 or 1 selects between pipe length and anode
    ''' count, stored in CALC_ITEM. Tag 4 or 5 selects between life and utilization, stored in
    ''' CALC_ITEM_2. Both fields of the pair are first reset, then the clicked label and box are
    ''' marked, and earlier results are cleared.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)

        Dim ITEM As Short
        ' Stays 0 except when the anode count becomes the result; it is then passed as 1 to
        ' Set_Calc for the chosen box.
        Dim CALL_STR As Object = 0

        ' With Option Strict Off, the late-bound Tag is converted implicitly to Short.
        ITEM = LBL.Tag

        Select Case ITEM

            Case 0, 1

                'Calculate Pipe Length.
                'Calculate # Of Anodes.

                Set_Font_Underline(CALC_LBL_LPIPE, 0)
                Set_Font_Underline(CALC_LBL_NANODE, 0)

                Set_Calc_Tip_(CALC_LBL_LPIPE, 0, TT)
                Set_Calc(DAT_LPIPE, 0, 0, TT)

                Set_Calc_Tip_(CALC_LBL_NANODE, 0, TT)
                Set_Calc(DAT_LST_NANODE, 0, 1, TT)

                CALC_ITEM = ITEM

                ' When length is the result, spacing becomes an ordinary input and the count box's
                ' change handler is run directly to update the dependent controls.
                If CALC_ITEM Then
                    Set_Calc(DAT_SPACE, 0, 0, TT)
                    DAT_LST_NANODE_SelectedIndexChanged(DAT_LST_NANODE, New System.EventArgs())
                Else
                    LBL_SPACE.Enabled = True
                    DAT_SPACE.Enabled = True
                    UNIT_LST_LUS3.Enabled = True
                    ' For a linear layout the loop writes the spacing, so spacing is marked as a
                    ' computed box as well. Focus is moved off it if it held focus.
                    If Get_List_Itemdata(LST_ORIENT) Then
                        Set_Calc(DAT_SPACE, 1, 0, TT)
                        If DAT_SPACE.Focused Then Call Me.SelectNextControl(DAT, True, True, True, True)
                    End If
                    CALL_STR = 1
                End If

            Case 4, 5

                'Calculate Utilization Factor.
                'Calculate Life.

                Set_Font_Underline(CALC_LBL_LIFE, 0)
                Set_Font_Underline(CALC_LBL_UFACT, 0)

                Set_Calc_Tip_(CALC_LBL_LIFE, 0, TT)
                Set_Calc(DAT_LIFE, 0, 0, TT)

                Set_Calc_Tip_(CALC_LBL_UFACT, 0, TT)
                Set_Calc(DAT_UFACT, 0, 0, TT)

                CALC_ITEM_2 = ITEM

        End Select

        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, CALL_STR, TT)

        ' Moves focus off the box that has just become read-only as a result.
        If DAT.Focused Then Call Me.SelectNextControl(DAT, True, True, True, True)
        ' Clearing here keeps results from a previous mode from being shown as if they matched the
        ' new choice.
        Clear_Form()

    End Sub

    Private Sub CALC_LBL_LIFE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_LIFE.Click
        ' Each label handler passes the label together with the text box it controls.
        Calc_Click(CALC_LBL_LIFE, DAT_LIFE)
    End Sub

    Private Sub CALC_LBL_LPIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_LPIPE.Click
        Calc_Click(CALC_LBL_LPIPE, DAT_LPIPE)
    End Sub

    Private Sub CALC_LBL_NANODE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_NANODE.Click
        Calc_Click(CALC_LBL_NANODE, DAT_LST_NANODE)
    End Sub

    Private Sub CALC_LBL_UFACT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_UFACT.Click
        Calc_Click(CALC_LBL_UFACT, DAT_UFACT)
    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Old results are cleared before the new run, so a run that fails validation leaves the
        ' result boxes empty.
        Clear_Form()
        CALC_OK = 1
        Calculate()

    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' CANCEL_OK 1 marks a close without accepting results, unlike CMD_CLOSE, which sets it to
        ' 0.
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

        Clear_All()

    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        'Return To Previous Form.

        If FILENAME <> "" And CHANGED Then
            ' The prompt appears only for a named file with changes. Cancel keeps the form open,
            ' Yes saves before closing, and No closes without saving.
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If

        CANCEL_OK = 0
        Me.Close()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

        Show_Help_PDF(Me.Name)

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        ' Passes this form's local title, project, prepared, reviewed and notes values to the
        ' notes dialog.
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        ' When a file is loaded, CALC_OK is reset and the old results are cleared so they are not
        ' mixed with the loaded inputs. The window title then shows the file name in lower case.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            Me.Text = "Sacrificial Anodes - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()

        ' APP_CANCEL is read after the print dialog closes, so printing starts only if the dialog
        ' was not cancelled.
        If APP_CANCEL Then Exit Sub
        Call Print_Calc(Me)

    End Sub

End Class
