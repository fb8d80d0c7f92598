Partial Class CalcBendStress
    Inherits System.Windows.Forms.Form

    Public WithEvents LBL_CONTENT As Label
    Public WithEvents LST_CONTENT As ComboBox
    Public WithEvents LBL_CONTWT As Label
    Public WithEvents DAT_CONTWT As TextBox
    Public WithEvents CMD_CON_MEN As Button

    ' USED TO TRACK WHICH VALUES
    ' 0 = DATA ENTRY OR LOAD DATA VALUES
    ' 1 = CALCULATE ENTIRE BEND STRESS DATA VALUES.

    Private Sub Calculate()

        ' Stays empty if the load units match none of the cases below; it is appended to the
        ' maximum moment text.
        Dim MOM_UNITS As String = ""

        ' Any runtime error from here on jumps to CALC_ERROR, which clears the wait cursor and
        ' shows one general message instead of stopping the form.
        On Error GoTo CALC_ERROR

        Dim XITEM As String
        Dim PIPE_OD As Single
        Dim PIPE_WT As Single
        Dim PIPE_DIA As Single
        Dim PIPE_ROUGH As Single
        Dim TEMP_STR As String
        Dim LEN_FACT As Single
        Dim LOAD_FACT As Single
        Dim DEN_FACT As Single
        Dim STRESS_FACT As Single
        Dim MOM_FACT As Single
        Dim MOD_FACT As Single
        Dim PIPELEN As Single
        Dim CALCPTLD As Single
        Dim E, SYIELD As Single
        Dim SMYS_PERCENT As Single
        Dim CALCSMYS As Single
        Dim REACTA As Single
        Dim REACTB, CONT_WT, BEND_STRESS As Single
        Dim MOMENTA, MOMENTB As Single
        Dim DEFLECTION As Single
        Dim MAX_MOMENT As Single
        Dim MOMENT_FACTOR As Single
        Dim WTLUS_FACT As Single
        Dim TOTAL_LOAD, PIPE_LOAD, CALC_PIPE_LOAD As Single
        Dim END_A, END_B As Int16
        Dim UNITS_LEN As String
        Dim DENSITY As Single
        Dim PIPE_AREA As Single
        Dim PIPE_WEIGHT As Single
        Dim CONT_INDEX As Int16
        Dim PTLOCATION As Single
        Dim VALID_PLOC As Int16
        TEMP_STR = "DUS"
        ' The DUS factor scales both the typed outside diameter and the wall thickness, so they
        ' share one length unit.
        LEN_FACT = FNCT_CALCFACT.Calc_Fact(TEMP_STR, UNIT_LST_DUS.Text, 0)
        TEMP_STR = DAT_LST_OD.Text
        ' Find_D tries the text as a listed pipe size and fills OD, wall and inside diameter; only
        ' when that fails is the text read as a number, e.g. OD 10 and wall 0.5 give an inside
        ' diameter of 10 - 0.5 - 0.5 = 9.
        If FNCT_PROP.Find_D(TEMP_STR, PIPE_OD, PIPE_WT, PIPE_DIA, PIPE_ROUGH, 0, 0) = False Then
            PIPE_OD = FNCT_CVAL.CVal(TEMP_STR) * LEN_FACT
            ' Get Pipe Wall Thickness.
            PIPE_WT = FNCT_CVAL.CVal(DAT_THICK.Text) * LEN_FACT
            ' Calculate Pipe Diameter.
            PIPE_DIA = PIPE_OD - PIPE_WT - PIPE_WT
        End If
        ' Get Pipe Length & Convert To Inches
        TEMP_STR = "LUS"
        ' A length factor despite its name: the LUS factor times 12. It scales length and load
        ' location alike, so the two can be compared below, and it divides the solved length back
        ' at the end; e.g. factor 1 and 20 entered give PIPELEN 240.
        LOAD_FACT = FNCT_CALCFACT.Calc_Fact(TEMP_STR, UNIT_LST_LUS.Text, 0) * 12
        PIPELEN = FNCT_CVAL.CVal(DAT_L.Text) * LOAD_FACT
        TEMP_STR = "DENSITY_WT"
        DEN_FACT = FNCT_CALCFACT.Calc_Fact(TEMP_STR, UNIT_LST_DENUS.Text, 0)
        ' Compute Density.
        DENSITY = FNCT_CVAL.CVal(DAT_DEN.Text) * DEN_FACT
        ' Evaluate Content Weight Units Used By User. Kilograms Is KG.
        UNITS_LEN = UNIT_LST_WTLUS.Text
        ' This factor converts only the uniform load; the point load, reactions and weight totals
        ' use MOMENT_FACTOR instead.
        WTLUS_FACT = FNCT_CALCFACT.Calc_Fact("WT/LUS", UCase(UNITS_LEN), 0)
        ' Factor To Convert KIP To Pounds If Needed.
        Select Case UCase(UNITS_LEN)
            ' MOMENT_FACTOR converts forces to the kip basis that KIP/FT and KIP/IN leave
            ' unchanged, and MOM_FACT converts moments. For per-foot units MOM_FACT is
            ' MOMENT_FACTOR times 12, e.g. 0.001 becomes 0.012 and 1 becomes 12. Units are
            ' compared in upper case; an unmatched unit leaves both factors at zero.
            Case "LBF/FT"
                MOMENT_FACTOR = 0.001!
                MOM_FACT = 0.012!
                MOM_UNITS = "Ft-Lbf"
            Case "KIP/FT"
                MOMENT_FACTOR = 1
                MOM_FACT = 12
                MOM_UNITS = "Ft-Kip"
            Case "KIP/IN"
                MOMENT_FACTOR = 1
                MOM_FACT = 1
                MOM_UNITS = "In-Kip"
            Case "KNEWTON/M", "KN/M"
                MOMENT_FACTOR = 0.22480892!
                MOM_FACT = 8.850727!
                MOM_UNITS = "kN-m"
            Case "NEWTON/M", "N/M"
                MOMENT_FACTOR = 0.00022480893!
                MOM_FACT = 0.008850727!
                MOM_UNITS = "N-m"
            Case "KGF/M"
                MOMENT_FACTOR = 0.0022046!
                MOM_FACT = 0.08679598!
                MOM_UNITS = "Kgf-m"
        End Select
        ' Get Uniform Load Value & Convert If Needed To Pounds.
        TOTAL_LOAD = FNCT_CVAL.CVal(DAT_LOAD.Text) * WTLUS_FACT
        ' Get Partial Load Value & Convert If Needed To Pounds.
        PIPE_LOAD = FNCT_CVAL.CVal(DAT_PTLD.Text) * MOMENT_FACTOR
        ' Get Load Location & Convert If Needed Feet.
        PTLOCATION = FNCT_CVAL.CVal(DAT_LOC.Text) * LOAD_FACT
        ' CONVERT E & SMYS Values To Unit Of measures For Computation Purposes.
        ' Convert Unit Of Measure To PSI if Needed.
        TEMP_STR = "PUS"
        ' Dividing by 1000 keeps modulus and stresses in thousands of the converted unit. The same
        ' STRESS_FACT later turns results back into the user's stress unit.
        MOD_FACT = FNCT_CALCFACT.Calc_Fact(TEMP_STR, UNIT_LST_MUS.Text, 0) / 1000
        E = FNCT_CVAL.CVal(DAT_MOD.Text) * MOD_FACT
        ' Convert Unit Of Measure To PSI if Needed.
        TEMP_STR = "PUS"
        STRESS_FACT = FNCT_CALCFACT.Calc_Fact(TEMP_STR, UNIT_LST_SUS.Text, 0) / 1000
        SYIELD = FNCT_CVAL.CVal(DAT_SMYS.Text) * STRESS_FACT
        ' Get SMYS PERCENT. Divide by 100 to get Decimal Value.
        SMYS_PERCENT = (FNCT_CVAL.CVal(DAT_PSMYS.Text)) / 100
        ' Set Calculated Bend Stress Value.
        BEND_STRESS = FNCT_CVAL.CVal(DAT_BSTRESS.Text) * STRESS_FACT
        ' PIPE AREA.
        PIPE_AREA = 3.141592654 * ((PIPE_OD ^ 2 - PIPE_DIA ^ 2) / 144) / 4
        ' Compute The Weight Of The Pipe.
        PIPE_WEIGHT = PIPE_AREA * DENSITY / 12000
        TOTAL_LOAD = TOTAL_LOAD + PIPE_WEIGHT
        END_A = FNCT_LIST.Get_List_Itemdata(DAT_LST_ENDA)
        END_B = FNCT_LIST.Get_List_Itemdata(DAT_LST_ENDB)
        ' Based On Contents List Item Data.
        CONT_WT = 0
        ' Index 0 leaves contents out of the load. Index 1 uses the inside-diameter area with a
        ' fixed density of 62.37 and the same /12000 scaling as the pipe weight.
        CONT_INDEX = FNCT_LIST.Get_List_Itemdata(LST_CONTENT)
        Select Case CONT_INDEX
            Case 0
                CONT_WT = 0
            Case 1
                CONT_WT = 3.141592654 * (PIPE_DIA ^ 2 / 144) / 4 * 62.37 / 12000
        End Select
        TOTAL_LOAD = TOTAL_LOAD + CONT_WT
        ' XITEM carries the solve target into the checks and the Calc_ routines. The checks below
        ' stop at the first bad field and move focus to it.
        Select Case CALC_ITEM
            Case 2
                XITEM = "L"
            Case 3
                XITEM = "W"
            Case 4
                XITEM = "P"
            Case 10
                XITEM = "S"
            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
        End Select
        ' VALIDATE COMMON VALUES.
        ' MOD OF ELASTICITY.
        If (E <= 0) Then
            MsgBox("Unacceptable Modulus Of Elasticity Value.", vbCritical, "LantaNia Error...")
            DAT_MOD.Focus()
            Exit Sub
        End If
        ' OUTSIDE DIAMETER.
        If (PIPE_OD <= 0) Then
            MsgBox("Unacceptable Outside Diameter Value.", vbCritical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Sub
        End If
        '  IF LENGTH TO BE SOLVED. DON'T CHECK FOR VALID LENGTH VALUE.
        ' PIPE LENGTH.
        If ((PIPELEN <= 0) And XITEM <> "L") Then
            MsgBox("Unacceptable Length Value.", vbCritical, "LantaNia Error...")
            DAT_L.Focus()
            Exit Sub
        End If
        ' SUPPORTED PIPE.
        ' PIPE LENGTH.
        If ((PIPELEN <= 0) And XITEM = "W") Then
            MsgBox("Unacceptable Length Value.", vbCritical, "LantaNia Error...")
            DAT_L.Focus()
            Exit Sub
        End If
        ' TOTAL LOAD. REQUIRED WHEN LENGTH IS TO BE SOLVED.
        If ((TOTAL_LOAD = 0) And XITEM = "L") Then
            MsgBox("Unacceptable Pipe Weight Or Uniform Load Value.", vbCritical, "LantaNia Error...")
            DAT_LOAD.Focus()
            Exit Sub
        End If
        ' END A.
        If (END_A < 0) Then
            MsgBox("Unacceptable Condition For End 'A'.", vbCritical, "LantaNia Error...")
            DAT_LST_ENDA.Focus()
            Exit Sub
        End If
        ' END B.
        If (END_B < 0) Then
            MsgBox("Unacceptable Condition For End 'B'.", vbCritical, "LantaNia Error...")
            DAT_LST_ENDB.Focus()
            Exit Sub
        End If
        ' CHECK BOTH END INDICIES FOR VALID SELECTION OF END CONDITION COMBINATIONS.
        VALID_PLOC = 0
        ' End codes are 0 fixed, 1 free and 2 pinned. A free End A needs a fixed End B, a pinned
        ' End A needs a fixed or pinned End B, and a fixed End A accepts anything.
        Select Case END_A
            Case 0
                ' FIXED - ANY END CONDITION IS VALID.
            Case 1
                ' FREE END. OTHER END MUST BE FIXED.
                Select Case END_B
                    Case 0 ' FREE - FIXED.
                    Case Else
                        VALID_PLOC = 1
                End Select
            Case 2
                ' PINNED-PINNED.
                Select Case END_B
                    Case 0
                        ' PINNED - FIXED
                    Case 2
                        ' PINNED-PINNED
                    Case Else
                        VALID_PLOC = 1
                End Select

        End Select
        ' IF ERROR DETECTED DISPLAY MESSAGE AND EXIT ROUTINE.
        If (VALID_PLOC = 1) Then
            MsgBox("Unacceptable End Conditions. One End Must Be Fixed Or Both Ends Must Be Supported.", vbCritical, "LantaNia Error...")
            DAT_LST_ENDA.Focus()
            Exit Sub
        End If
        ' DENSITY.
        If (DENSITY <= 0) Then
            MsgBox("Unacceptable Material Density Value.", vbCritical, "LantaNia Error...")
            DAT_DEN.Focus()
            Exit Sub
        End If
        ' PARTIAL LOAD VALUE.
        ' PTLOCATION.
        If ((PTLOCATION > PIPELEN) And (XITEM <> "L")) Then
            MsgBox("Unacceptable Location Value.", vbCritical, "LantaNia Error...")
            DAT_LOC.Focus()
            Exit Sub
        End If
        ' IF REG LENGTH CHECK THEN MAKE SURE PARTIAL LOAD IS NOT AT END OF PIPES.
        ' SINCE ACTUAL ALLOWABLE VALUE FOR LENGTH IS UNKNOWN.
        If XITEM = "P" Then
            ' CHECK END A - FIXED ENDS ARE OK.
            If END_A <> 1 Then
                'FIXED OR PINNED.
                If PTLOCATION <= 0 Then
                    ' When solving for point load, a location of 0 at a non-free End A, or exactly
                    ' the span at a non-free End B, is rejected. For example, span 240 with End B
                    ' pinned rejects location 240.
                    MsgBox("Unacceptable Location Value.", vbCritical, "LantaNia Error...")
                    DAT_LOC.Focus()
                    Exit Sub
                End If
            End If
            ' CHECK END B - FIXED ENDS ARE OK.
            If END_B <> 1 Then
                'FIXED OR PINNED.
                If PTLOCATION = PIPELEN Then
                    MsgBox("Unacceptable Location Value.", vbCritical, "LantaNia Error...")
                    DAT_LOC.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' SET HOUR GLASS.
        FNCT_APP.Set_App_Wait(-1)
        ' BEND STRESS SET POINT. CONVERT SMYS PERCENT TO BEND STRESS VALUE.
        If CALC_ITEM_2 = 10 Then
            ' This overrides the bend stress read from DAT_BSTRESS. E.g. SMYS 60 with 50 percent
            ' (0.5) gives 30, in the thousand-based units above.
            BEND_STRESS = SYIELD * SMYS_PERCENT
        End If
        ' ASSUME NO ERROR HAS BEEN DETECTED.
        VALID_PLOC = 0
        ' Each end pair maps to one solver. The second argument is -1 when End A is the fixed end
        ' and 0 when End B is. Moments, reactions, deflection and the solved item are read back
        ' from the passed variables afterwards. Only the pinned solvers return a status into
        ' VALID_PLOC.
        Select Case END_A
            Case 0
                ' FIXED.
                Select Case END_B
                    Case 0
                        ' Both ends fixed.
                        Calc_Fixed_Fixed(XITEM, PIPE_OD, PIPE_WT, PIPELEN, TOTAL_LOAD, PIPE_LOAD, PTLOCATION, E, BEND_STRESS, MOMENTA, MOMENTB, REACTA, REACTB, MAX_MOMENT, DEFLECTION)
                    Case 1
                        Calc_Cantilever(XITEM, -1, PIPE_OD, PIPE_WT, PIPELEN, TOTAL_LOAD, PIPE_LOAD, PTLOCATION, E, BEND_STRESS, MOMENTA, MOMENTB, REACTA, REACTB, MAX_MOMENT, DEFLECTION)
                    Case 2
                        VALID_PLOC = Calc_Pinned_Fixed(XITEM, -1, PIPE_OD, PIPE_WT, PIPELEN, TOTAL_LOAD, PIPE_LOAD, PTLOCATION, E, BEND_STRESS, MOMENTA, MOMENTB, REACTA, REACTB, MAX_MOMENT, DEFLECTION)
                End Select
            ' Free End A reaches only the free-fixed cantilever, as validation already required
            ' End B to be fixed.
            Case 1
                Select Case END_B
                    Case 0 ' FREE - FIXED.
                        Calc_Cantilever(XITEM, 0, PIPE_OD, PIPE_WT, PIPELEN, TOTAL_LOAD, PIPE_LOAD, PTLOCATION, E, BEND_STRESS, MOMENTA, MOMENTB, REACTA, REACTB, MAX_MOMENT, DEFLECTION)
                End Select
            Case 2
                Select Case END_B
                    Case 0
                        ' SUPPORTED - FIXED.
                        VALID_PLOC = Calc_Pinned_Fixed(XITEM, 0, PIPE_OD, PIPE_WT, PIPELEN, TOTAL_LOAD, PIPE_LOAD, PTLOCATION, E, BEND_STRESS, MOMENTA, MOMENTB, REACTA, REACTB, MAX_MOMENT, DEFLECTION)
                    Case 1
                        ' SUPPORTED - FREE
                    Case 2
                        ' SUPPORTED - SUPPORTED.
                        VALID_PLOC = Calc_Pinned_Pinned(XITEM, PIPE_OD, PIPE_WT, PIPELEN, TOTAL_LOAD, PIPE_LOAD, PTLOCATION, E, BEND_STRESS, MOMENTA, MOMENTB, REACTA, REACTB, MAX_MOMENT, DEFLECTION)
                End Select
        End Select
        ' UPDATE TEXT FIELDS BASED ON ITEM BEING CALCULATED.
        Select Case XITEM
            ' A negative status from a pinned solver marks the solved field "Error". Otherwise the
            ' value is divided back by the input factor, e.g. 240 / 12 = 20.
            Case "L"
                If (VALID_PLOC < 0) Then
                    DAT_L.Text = "Error"
                Else
                    DAT_L.Text = Format(PIPELEN / LOAD_FACT, DEC(9).FORMAT_STR)
                End If
            Case "P"
                If (VALID_PLOC < 0) Then
                    DAT_PTLD.Text = "Error"
                Else
                    ' The point load returns to the user's force unit through the same
                    ' MOMENT_FACTOR used to read it.
                    DAT_PTLD.Text = Format(PIPE_LOAD / MOMENT_FACTOR, DEC(10).FORMAT_STR)
                End If
            Case "S"
                DAT_BSTRESS.Text = Format(BEND_STRESS / STRESS_FACT, DEC(33).FORMAT_STR)
            Case "W"
                DAT_LOAD.Text = Format((TOTAL_LOAD - PIPE_WEIGHT - CONT_WT) / WTLUS_FACT, DEC(17).FORMAT_STR)

        End Select
        ' IF SMYS IS CALCULATED DISPLAY AS WELL.
        Select Case CALC_ITEM_2
            ' Divides by STRESS_FACT as well, so SMYS shows in the selected stress unit. E.g. bend
            ' stress 30 with percent 0.5 and factor 1 gives 60.
            Case 9
                If (SMYS_PERCENT > 0) Then
                    CALCSMYS = BEND_STRESS / (SMYS_PERCENT * STRESS_FACT)
                    DAT_SMYS.Text = Format(CALCSMYS, DEC(33).FORMAT_STR)
                Else
                    DAT_SMYS.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
                End If
            Case 10
                DAT_BSTRESS.Text = Format(BEND_STRESS / STRESS_FACT, DEC(33).FORMAT_STR)
            Case 11
                DAT_PSMYS.ForeColor = FNCT_COLOR.Set_VB_Color(-2147483640)
                ' Both stresses are in internal units here, so their ratio needs no further
                ' conversion before it is scaled to percent.
                CALCSMYS = FNCT_CVAL.CVal(DAT_SMYS.Text) * STRESS_FACT
                If (CALCSMYS > 0) Then
                    SMYS_PERCENT = (BEND_STRESS / CALCSMYS) * 100
                    DAT_PSMYS.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(SMYS_PERCENT, 72!, 0))
                    DAT_PSMYS.Text = Format(SMYS_PERCENT, DEC(35).FORMAT_STR)
                Else
                    DAT_PSMYS.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
                End If
        End Select
        ' These are shown on every completed pass, not just for the solved item. Reactions use
        ' MOMENT_FACTOR and moments use MOM_FACT.
        DAT_RA.Text = Format(REACTA / MOMENT_FACTOR, DEC(17).FORMAT_STR)
        DAT_RB.Text = Format(REACTB / MOMENT_FACTOR, DEC(17).FORMAT_STR)
        DAT_MA.Text = Format(MOMENTA / MOM_FACT, DEC(17).FORMAT_STR)
        DAT_MB.Text = Format(MOMENTB / MOM_FACT, DEC(17).FORMAT_STR)
        ' Deflection uses the plain LUS factor for the chosen display unit, without the ×12
        ' applied to span length.
        DAT_MAXDEF.Text = Format(DEFLECTION / FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_MAXUS.Text, 0), DEC(1).FORMAT_STR)
        DAT_MAXMOM.Text = Format(MAX_MOMENT / MOM_FACT, DEC(17).FORMAT_STR) & " " & MOM_UNITS
        ' The larger end reaction is divided by the area converted back to square inches, then by
        ' STRESS_FACT. When the reactions are equal, REACTB is used.
        If (REACTA > REACTB) Then
            DAT_MAXS.Text = Format(REACTA / (PIPE_AREA * 144) / STRESS_FACT, DEC(33).FORMAT_STR) & " " & UNIT_LST_SUS.Text
        Else
            DAT_MAXS.Text = Format(REACTB / (PIPE_AREA * 144) / STRESS_FACT, DEC(33).FORMAT_STR) & " " & UNIT_LST_SUS.Text
        End If
        ' OUTPUT Of PIPE WEIGHT IS CALCULATED.
        ' DISPLAY BOTH LB/SFT AND LBS.
        CALCPTLD = PIPE_WEIGHT / FNCT_CALCFACT.Calc_Fact("WT/LUS", UNIT_LST_WTLUS.Text, 0)
        ' Multiplying the per-length weight by the span gives the total over the span in the
        ' point-load unit. The per-length figure in the chosen load unit is shown after it.
        CALC_PIPE_LOAD = PIPE_WEIGHT * PIPELEN / MOMENT_FACTOR
        DAT_PIPEWT.Text = Format(CALC_PIPE_LOAD, DEC(17).FORMAT_STR) & " " & UNITS_PTLD.Text & " - " & Format(CALCPTLD, DEC(17).FORMAT_STR) & " " & UNIT_LST_WTLUS.Text
        ' O/P CONTENT WT IF CALCULATED.
        Select Case CONT_INDEX
            Case 0
                DAT_CONTWT.Text = "N/A - Ignored In Calculation"
            Case Else
                '  CALCULATE WEIGHT.
                CALCPTLD = CONT_WT / FNCT_CALCFACT.Calc_Fact("WT/LUS", UNIT_LST_WTLUS.Text, 0)
                ' Same pair of figures as the pipe weight, built from the content weight per
                ' length.
                CALC_PIPE_LOAD = CONT_WT * PIPELEN / MOMENT_FACTOR
                DAT_CONTWT.Text = Format(CALC_PIPE_LOAD, DEC(17).FORMAT_STR) & " " & UNITS_PTLD.Text & " - " & Format(CALCPTLD, DEC(17).FORMAT_STR) & " " & UNIT_LST_WTLUS.Text
        End Select
        ' SET HOUR GLASS.
        FNCT_APP.Set_App_Wait(0)
        ' Check For Invalid Length Given Loads Entered.
        If (VALID_PLOC < 0) Then
            ' Outputs have already been written by this point, so this message goes with the
            ' "Error" text in the solved field.
            MsgBox("Error Calculating Underlined Value - Check For Valid Data Values.", 16, "LantaNia Error...")
        End If
        ' SET THAT A CALCULATION HAS BEEN COMPLETED.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"
' Normal exit point, also reached through Resume from the error handler; On Error GoTo 0 drops the
' handler before leaving.
CALC_EXIT:
        On Error GoTo 0
        Exit Sub
' The wait cursor is cleared here because an error can occur after it was set. Validation exits
' happen before it is set, so they return without resetting it.
CALC_ERROR:
        ' SET HOUR GLASS.
        FNCT_APP.Set_App_Wait(0)

        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", vbCritical, "LantaNia Error...")
        ' Resume clears the error state and leaves through CALC_EXIT, skipping CALC_DONE, so a
        ' failed pass never counts as completed.
        Resume CALC_EXIT

    End Sub


End Class
