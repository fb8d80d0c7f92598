Imports Microsoft.VisualBasic.Devices
Imports System.Math
Partial Friend Class CalcPDesign
    Inherits System.Windows.Forms.Form

    ' Solve codes held in CALC_ITEM, the Tag of each item label (CALC_LBL_OD 0, CALC_LBL_THICK 1,
    ' CALC_LBL_HDS 4, CALC_LBL_DP 5).
    Private Enum CalcSel As Short
        M_OD = 0
        M_T = 1
        M_S = 4
        M_P = 5
    End Enum

    ''' <summary>
    ''' Solves one unknown of the wall-thickness design formula, using the outside diameter, wall
    ''' thickness, hydrostatic design basis, design pressure and design factor entered on the form.
    ''' Each value is read and scaled into base units. The first failing check shows an error,
    ''' focuses that field and returns 0. Calc_API_T fills in the unknown, then code limits are
    ''' applied and only the solved field is written back. It returns 1 on success.
    ''' </summary>
    Private Function Calculate_DOT_T() As Short

        Dim OD As Single
        Dim DESIGN_TYPE As String
        Dim WALL_T As Single
        Dim DESIGN_DF As Single
        Dim ID As Single
        Dim ROUGH As Single

        Dim OD_STR As String
        Dim OD_UNITS As String
        Dim DP_UNITS As Single
        Dim HDS_UNITS As Single

        Dim OD_DIV As Single
        Dim ODW_DIV As Single
        Dim OD_DIMDIV As Single

        Dim P_MAX As Single

        OD = 0
        ID = 0
        WALL_T = 0

        Calculate_DOT_T = 0

        OD_UNITS = UNIT_LST_DUS.Text
        OD_DIV = Calc_Fact("DUS", OD_UNITS, 0)

        ' When Find_D reports no match for the diameter text, the typed diameter and wall are used
        ' instead, both scaled by the diameter unit factor. The wall shares that factor because
        ' its unit label follows the diameter unit.
        OD_STR = DAT_LST_OD.Text
        If Not Find_D(OD_STR, OD, WALL_T, ID, ROUGH, 0, 0) Then
            OD = CVal(OD_STR) * OD_DIV
            WALL_T = CVal(DAT_THICK.Text) * OD_DIV
        End If

        ' Pressure-type inputs are multiplied by their unit factor here and divided by the same
        ' factor on output, so the formula always works in one set of base units.
        ODW_DIV = Calc_Fact("PUS", (UNIT_LST_PUS.Text), 0)
        HDS_UNITS = CVal(DAT_HDS.Text) * ODW_DIV

        OD_DIMDIV = Calc_Fact("PUS", (UNIT_LST_DPUS.Text), 0)
        DP_UNITS = CVal(DAT_DP.Text) * OD_DIMDIV

        DESIGN_DF = CVal(DAT_LST_DF.Text)

        ' Each check exempts the item being solved, because its box may be blank or hold a stale
        ' value until the result is written.
        If (OD < 0) And (Not CALC_ITEM = CalcSel.M_OD) Then
            MsgBox("Unacceptable Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Function
        End If

        If (DP_UNITS <= 0) And (Not CALC_ITEM = CalcSel.M_P) Then
            MsgBox("Unacceptable Design Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_DP.Focus()
            Exit Function
        End If

        If (HDS_UNITS <= 0) And (Not CALC_ITEM = CalcSel.M_S) Then
            MsgBox("Unacceptable Hydrostatic Design Basis Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_HDS.Focus()
            Exit Function
        End If

        If (WALL_T <= 0) And (Not CALC_ITEM = CalcSel.M_T) Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Function
        End If

        ' A wall of half the diameter or more leaves no bore. For example, OD 1.05 with wall 0.6
        ' gives 1.2 >= 1.05 and is rejected.
        If (2 * WALL_T >= OD) And (Not CALC_ITEM = CalcSel.M_T) And (Not CALC_ITEM = CalcSel.M_OD) Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Function
        End If

        If DESIGN_DF <= 0 Then
            MsgBox("Unacceptable Design Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_DF.Focus()
            Exit Function
        End If

        ' CALC_ITEM is mapped to the one-letter code the formula routine switches on. With no item
        ' selected, the function returns 0 before any value is changed.
        Select Case CALC_ITEM

            Case CalcSel.M_OD
                DESIGN_TYPE = "D"

            Case CalcSel.M_T
                DESIGN_TYPE = "T"

            Case CalcSel.M_S
                DESIGN_TYPE = "S"

            Case CalcSel.M_P
                DESIGN_TYPE = "P"

            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Function

        End Select

        ' OD, WALL_T, HDS_UNITS and DP_UNITS are all passed in, and the solved one is read back
        ' from its variable afterward.
        Calc_API_T(DESIGN_TYPE, OD, WALL_T, HDS_UNITS, DP_UNITS, DESIGN_DF)

        If DESIGN_TYPE = "T" Then

            ' The wall minimum is compared in base units, before the result is divided back into
            ' display units.
            If WALL_T < 0.062 Then

                MsgBox("The Calculated Wall Thickness Is Less Than The Code Allowed Minimum. The Minimum Value Has Been Used.", MsgBoxStyle.Exclamation, "LantaNia Warning...")

                WALL_T = 0.062

            End If

        ElseIf DESIGN_TYPE = "P" Then

            ' The selected design-factor entry carries the pressure cap as its item data, set up
            ' in Make_List_DF_DOT. A negative value is treated as no valid list selection.
            P_MAX = Get_List_Itemdata(DAT_LST_DF)

            If P_MAX < 0 Then
                MsgBox("Invalid Design Factor - Select A Value From The List.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_LST_DF.Focus()
                Calculate_DOT_T = 0
                Exit Function
            End If

            ' For example, with the "0.32 - Polyethylene" entry (data 100), a computed 120 is
            ' replaced by 100 before display.
            If DP_UNITS > P_MAX Then
                MsgBox("The Calculated Design Pressure Is Greater Than The Maximum Allowed By Code. The Maximum Value Has Been Used. Depending On Size And Temperature, Additional Requirements And Considerations May Apply - Refer To The Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                DP_UNITS = P_MAX
            End If

        End If

        Select Case CALC_ITEM
            Case CalcSel.M_OD
                ' Results are divided by the same factor used on input, so the displayed value is
                ' back in the units the user selected.
                DAT_LST_OD.Text = Format(OD / OD_DIV, DEC(1).FORMAT_STR)

            Case CalcSel.M_T
                DAT_THICK.Text = Format(WALL_T / OD_DIV, DEC(1).FORMAT_STR)

            Case CalcSel.M_S
                DAT_HDS.Text = Format(HDS_UNITS / ODW_DIV, DEC(33).FORMAT_STR)

            Case CalcSel.M_P
                DAT_DP.Text = Format(DP_UNITS / OD_DIMDIV, DEC(10).FORMAT_STR)

        End Select

        Calculate_DOT_T = 1

    End Function

    ''' <summary>
    ''' Solves the dimension-ratio form of the design formula. The diameter box holds a unitless
    ''' dimension ratio here, so it is read without a unit factor. The design factor is the product
    ''' of the fluid service factor and the temperature service factor, both taken from list text.
    ''' It returns 1 on success and 0 when a check fails.
    ''' </summary>
    Private Function Calculate_API_DR() As Short

        Dim DESIGN_TYPE As String
        Dim OD As Single
        Dim DF As Single

        Dim DP_UNITS As Single
        Dim HDS_UNITS As Single

        Dim ODW_DIV As Single
        Dim OD_DIMDIV As Single

        Dim SSTR As String
        Dim SDIV As Short

        Dim FACT_D As Single
        Dim FACT_TS As Single

        Calculate_API_DR = 0

        OD = CVal(DAT_LST_OD.Text)

        ODW_DIV = Calc_Fact("PUS", (UNIT_LST_PUS.Text), 0)
        HDS_UNITS = CVal(DAT_HDS.Text) * ODW_DIV

        OD_DIMDIV = Calc_Fact("PUS", (UNIT_LST_DPUS.Text), 0)
        DP_UNITS = CVal(DAT_DP.Text) * OD_DIMDIV

        ' List entries start with a number followed by a space and a description. For example,
        ' "0.32 - Polyethylene" is cut to "0.32 " before conversion. Text with no space is
        ' converted whole.
        SSTR = DAT_LST_TSF.Text
        SDIV = InStr(1, SSTR, " ")
        If SDIV <> 0 Then SSTR = Strings.Left(SSTR, SDIV)
        FACT_TS = CVal(SSTR)

        SSTR = DAT_LST_DF.Text
        SDIV = InStr(1, SSTR, " ")
        If SDIV <> 0 Then SSTR = Strings.Left(SSTR, SDIV)
        FACT_D = CVal(SSTR)

        If (OD <= 0) And (Not CALC_ITEM = CalcSel.M_OD) Then
            MsgBox("Unacceptable Dimension Ratio Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Function
        End If

        If (DP_UNITS <= 0) And (Not CALC_ITEM = CalcSel.M_P) Then
            MsgBox("Unacceptable Design Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_DP.Focus()
            Exit Function
        End If

        If (HDS_UNITS <= 0) And (Not CALC_ITEM = CalcSel.M_S) Then
            MsgBox("Unacceptable Hydrostatic Strength Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_HDS.Focus()
            Exit Function
        End If

        If FACT_D <= 0 Then
            MsgBox("Unacceptable Fluid Service Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_DF.Focus()
            Exit Function
        End If

        If FACT_TS <= 0 Then
            MsgBox("Unacceptable Temperature Service Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_TSF.Focus()
            Exit Function
        End If

        Select Case CALC_ITEM

            Case CalcSel.M_OD
                DESIGN_TYPE = "D"

            Case CalcSel.M_T
                DESIGN_TYPE = "T"

            Case CalcSel.M_S
                DESIGN_TYPE = "S"

            Case CalcSel.M_P
                DESIGN_TYPE = "P"

            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Function

        End Select

        ' For example, a fluid factor of 0.32 and a temperature factor of 1.0 give DF = 0.32.
        DF = FACT_D * FACT_TS

        Calc_API_DR(DESIGN_TYPE, OD, HDS_UNITS, DP_UNITS, DF)

        ' Only the diameter (dimension ratio), design basis and pressure are written back. Because
        ' the ratio has no units, it is shown unscaled.
        Select Case CALC_ITEM
            Case CalcSel.M_OD
                DAT_LST_OD.Text = Format(OD, DEC(1).FORMAT_STR)

            Case CalcSel.M_S
                DAT_HDS.Text = Format(HDS_UNITS / ODW_DIV, DEC(33).FORMAT_STR)

            Case CalcSel.M_P
                DAT_DP.Text = Format(DP_UNITS / OD_DIMDIV, DEC(10).FORMAT_STR)

        End Select

        Calculate_API_DR = 1

    End Function

    ''' <summary>
    ''' Rearranges P = 2 * HDS * DF / (SDR - 1) to give the variable named by CALC_VAR, writing it
    ''' back through its ByRef argument. For example, HDS 1600, DF 0.32 and P 100 give SDR 10.24 + 1
    ''' = 11.24. With SDR 11.24 the "S" case returns 100 * 10.24 / 0.64 = 1600, and the "P" case
    ''' returns 3200 * 0.32 / 10.24 = 100. Any other code leaves every argument unchanged.
    ''' </summary>
    Private Sub Calc_API_DR(ByRef CALC_VAR As String, ByRef SDR As Single, ByRef HDS As Single, ByRef P As Single, ByRef DF As Single)

        Select Case CALC_VAR

            Case "D"
                ' A zero P or an SDR of 1 makes the divisor zero.
                SDR = 2 * HDS * DF / P + 1

            Case "S"
                HDS = P * (SDR - 1) / (2 * DF)

            Case "P"
                P = 2 * HDS * DF / (SDR - 1)

        End Select

    End Sub

    ''' <summary>
    ''' Solves the design formula under the method that uses a fixed 0.32 design factor. In this
    ''' mode the factor list selects a material type, read from the item data, instead of a factor.
    ''' Validation and unit scaling follow Calculate_DOT_T, and Calc_Design_T does the arithmetic.
    ''' After the result is displayed, a minimum wall or maximum pressure limit may overwrite it.
    ''' </summary>
    Private Function Calculate_B318() As Short

        Dim DESIGN_TYPE As String
        Dim OD As Single
        Dim DESIGN_DF As Single
        Dim WALL_T As Single
        Dim ID As Single
        Dim ROUGH As Single

        Dim OD_STR As String
        Dim OD_UNITS As String
        Dim DP_UNITS As Single
        Dim HDS_UNITS As Single

        Dim OD_DIV As Single
        Dim ODW_DIV As Single
        Dim OD_DIMDIV As Single

        Dim TMIN As Single
        Dim MAT_T As Short

        Calculate_B318 = 0

        OD_UNITS = UNIT_LST_DUS.Text
        OD_DIV = Calc_Fact("DUS", OD_UNITS, 0)

        OD_STR = DAT_LST_OD.Text
        If Not Find_D(OD_STR, OD, WALL_T, ID, ROUGH, 0, 0) Then
            OD = CVal(OD_STR) * OD_DIV
            WALL_T = CVal(DAT_THICK.Text) * OD_DIV
        End If

        ODW_DIV = Calc_Fact("PUS", (UNIT_LST_PUS.Text), 0)
        HDS_UNITS = CVal(DAT_HDS.Text) * ODW_DIV

        OD_DIMDIV = Calc_Fact("PUS", (UNIT_LST_DPUS.Text), 0)
        DP_UNITS = CVal(DAT_DP.Text) * OD_DIMDIV

        DESIGN_DF = 0.32
        ' A negative item data value means no material is selected and is rejected below, after
        ' the dimensional checks.
        MAT_T = Get_List_Itemdata(DAT_LST_DF)

        If (OD <= 0) And (Not CALC_ITEM = CalcSel.M_OD) Then
            MsgBox("Unacceptable Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Function
        End If

        If (DP_UNITS <= 0) And (Not CALC_ITEM = CalcSel.M_P) Then
            MsgBox("Unacceptable Design Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_DP.Focus()
            Exit Function
        End If

        If (HDS_UNITS <= 0) And (Not CALC_ITEM = CalcSel.M_S) Then
            MsgBox("Unacceptable Hydrostatic Strength Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_HDS.Focus()
            Exit Function
        End If

        If (WALL_T <= 0) And (Not CALC_ITEM = CalcSel.M_T) Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Function
        End If

        If (2 * WALL_T >= OD) And (Not CALC_ITEM = CalcSel.M_T) And (Not CALC_ITEM = CalcSel.M_OD) Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Function
        End If

        If MAT_T < 0 Then
            MsgBox("Unacceptable Material Type.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_DF.Focus()
            Exit Function
        End If

        Select Case CALC_ITEM

            Case CalcSel.M_OD
                DESIGN_TYPE = "D"

            Case CalcSel.M_T
                DESIGN_TYPE = "T"

            Case CalcSel.M_S
                DESIGN_TYPE = "S"

            Case CalcSel.M_P
                DESIGN_TYPE = "P"

            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Function

        End Select

        Calc_Design_T(DESIGN_TYPE, OD, WALL_T, HDS_UNITS, DP_UNITS, DESIGN_DF)

        ' The solved value is written here, before the limits below. Any limit that changes the
        ' value must therefore rewrite its text box.
        Select Case CALC_ITEM
            Case CalcSel.M_OD
                DAT_LST_OD.Text = Format(OD / OD_DIV, DEC(1).FORMAT_STR)

            Case CalcSel.M_T
                DAT_THICK.Text = Format(WALL_T / OD_DIV, DEC(1).FORMAT_STR)

            Case CalcSel.M_S
                DAT_HDS.Text = Format(HDS_UNITS / ODW_DIV, DEC(33).FORMAT_STR)

            Case CalcSel.M_P
                DAT_DP.Text = Format(DP_UNITS / OD_DIMDIV, DEC(10).FORMAT_STR)

        End Select

        If DESIGN_TYPE = "D" Then

        ElseIf DESIGN_TYPE = "T" Then

            ' Minimum wall is looked up by exact match on the base-unit outside diameter, with a
            ' separate table for material types 0 and 1. Diameters not listed fall to the Case
            ' Else value. Other material types leave TMIN at its initial value.
            Select Case MAT_T
                Case 0
                    Select Case OD
                        Case 1.05, 1.315, 1.66, 1.9
                            TMIN = 0.1
                        Case 2.375
                            TMIN = 0.124
                        Case 2.875
                            TMIN = 0.157
                        Case 3.5
                            TMIN = 0.217
                        Case 4
                            TMIN = 0.246
                        Case 4.5
                            TMIN = 0.281
                        Case 5.563
                            TMIN = 0
                        Case 6.625
                            TMIN = 0
                        Case Else
                            TMIN = 0.187
                    End Select

                Case 1
                    Select Case OD
                        Case 2.375
                            TMIN = 0.154
                        Case 3.5
                            TMIN = 0.227
                        Case 4.5
                            TMIN = 0.292
                        Case 6.625
                            TMIN = 0.43
                        Case Else
                            TMIN = 0.187
                    End Select
            End Select

            If WALL_T < TMIN Then
                WALL_T = TMIN
                DAT_THICK.Text = Format(WALL_T / OD_DIV, DEC(1).FORMAT_STR)
                MsgBox("The calculated Wall Thickness is less than the allowed minimum. The minimum value has been used. Check the selected Method for additional requirements.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
            End If

        ElseIf DESIGN_TYPE = "S" Then

            ' No check required


        ElseIf DESIGN_TYPE = "P" Then

            ' The pressure cap is compared in base units. The box is reformatted because the
            ' uncapped value was already displayed above.
            If DP_UNITS > 100 Then
                MsgBox("The calculated Design Pressure is greater than the maximum allowed by the selected Method. The maximum value has been used. Depending on size, material and temperature, additional requirements and considerations may apply - Refer to the documentation.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                DP_UNITS = 100
                DAT_DP.Text = Format(DP_UNITS / OD_DIMDIV, DEC(10).FORMAT_STR)
            End If

        End If


        Calculate_B318 = 1

    End Function

    ''' <summary>
    ''' Resets the form to an empty calculation: input text, report header fields and notes, the
    ''' loaded file name and the window title. Zeroing CALC_OK stops unit-list changes from
    ''' triggering a recalculation until a new calculation is run.
    ''' </summary>
    Public Sub Clear_All()

        CALC_OK = 0
        DAT_LST_OD.Text = ""
        DAT_LST_TSF.Text = ""
        DAT_LST_DF.Text = ""
        DAT_HDS.Text = ""
        DAT_THICK.Text = ""
        DAT_DP.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Clear_Form()
        ' Runs the design pressure label's click handler so that design pressure becomes the
        ' selected unknown after a reset.
        CALC_LBL_DP_Click(CALC_LBL_DP, New System.EventArgs())
        FILENAME = ""
        Me.Text = "Plastic Pipe Design Formula..."

    End Sub

    ''' <summary>
    ''' Called after any input or unit change. It recalculates only when a previous calculation
    ''' succeeded. Otherwise it clears the result display, so values are never shown for inputs they
    ''' were not computed from.
    ''' </summary>
    Public Sub CK_Calc()

        If CALC_OK <> 0 Then
            CMD_CALC_Click(Me.CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If

    End Sub

    Private Sub UNIT_LST_DPUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DPUS.SelectedIndexChanged

        CK_Calc()

    End Sub
    Private Sub UNIT_LST_DPUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DPUS.KeyPress

        ' A key code of 13 is Enter, so pressing Enter in a unit list recalculates in the same way
        ' as changing the selection.
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()

    End Sub
    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged

        ' The thickness unit label mirrors the diameter unit, because both values are scaled by
        ' the diameter unit factor.
        UNITS_THICK.Text = UNIT_LST_DUS.Text
        Set_Wall_T()
        CK_Calc()

    End Sub
    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged

        CK_Calc()

    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()

    End Sub

    ''' <summary>
    ''' Loads a saved calculation from DATAFILE. The read order must match the order the fields were
    ''' written: two header fields are discarded, then come the method, three numeric values, three
    ''' list texts, three unit selections, the solved item, four report lines and the notes. With On
    ''' Error Resume Next, a read failure does not stop the load, and the remaining steps run with
    ''' whatever has already been read.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String)

        Dim RESULT As Single
        Dim ITEM As String
        Dim SITEM As Short
        Dim DTYPE As Short

        ITEM = ""
        On Error Resume Next

        ' CALC_OK is zeroed first so that list changes made while loading do not start a
        ' recalculation.
        CALC_OK = 0

        DTYPE = FreeFile()
        FileOpen(DTYPE, DATAFILE, OpenMode.Input)

        Input(DTYPE, ITEM)
        ITEM = LineInput(DTYPE)
        Input(DTYPE, ITEM)
        Set_List(LST_METHOD, ITEM)
        SITEM = Get_List_Itemdata(LST_METHOD)

        Input(DTYPE, RESULT)
        DAT_THICK.Text = Format(RESULT, "0.##########")
        Input(DTYPE, RESULT)
        DAT_HDS.Text = Format(RESULT, "0.##########")
        Input(DTYPE, RESULT)
        DAT_DP.Text = Format(RESULT, "0.##########")

        Input(DTYPE, ITEM)
        DAT_LST_OD.Text = ITEM
        Input(DTYPE, ITEM)
        DAT_LST_TSF.Text = ITEM
        Input(DTYPE, ITEM)
        DAT_LST_DF.Text = ITEM

        Input(DTYPE, ITEM)
        Set_List(UNIT_LST_DUS, ITEM)
        Input(DTYPE, ITEM)
        Set_List(UNIT_LST_PUS, ITEM)
        Input(DTYPE, ITEM)
        Set_List(UNIT_LST_DPUS, ITEM)


        ' The solved item is read straight into CALC_ITEM, and the matching label's Calc_Click
        ' then updates the form to show which value is the unknown.
        Input(DTYPE, CALC_ITEM)

        Select Case CALC_ITEM

            Case CalcSel.M_OD
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)

            Case CalcSel.M_T
                Calc_Click(CALC_LBL_THICK, DAT_THICK)

            Case CalcSel.M_S
                Calc_Click(CALC_LBL_HDS, DAT_HDS)

            Case CalcSel.M_P
                Calc_Click(CALC_LBL_DP, DAT_DP)

        End Select

        LOCAL_TITLE = LineInput(DTYPE)
        LOCAL_PROJECT = LineInput(DTYPE)
        LOCAL_PREPARED = LineInput(DTYPE)
        LOCAL_REVIEWED = LineInput(DTYPE)

        LOCAL_NOTES = CalcNotes.Notes_IO(DTYPE)

        FileClose(DTYPE)
        On Error GoTo 0

        ' Set_Wall_T runs after the unit lists are restored, and Clear_Form leaves results blank
        ' until the user calculates again.
        Set_Wall_T()
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Fills the design-factor list for a regulatory code. Each entry's text begins with the design
    ''' factor, which is parsed from the text. Its item data is the maximum design pressure that
    ''' Calculate_DOT_T enforces. Code 1 adds two entries and code 3 adds six. Any other code leaves
    ''' the list empty.
    ''' </summary>
    Public Sub Make_List_DF_DOT(ByVal REG_CODE As Short)

        With DAT_LST_DF

            .Items.Clear()

            Select Case REG_CODE
                Case 1
                    .Items.Add(New FNCT_LIST.LISTITEM("0.32 - Polyethylene", 100))
                    .Items.Add(New FNCT_LIST.LISTITEM("0.40 - Polyamide 11", 200))

                Case 3
                    .Items.Add(New FNCT_LIST.LISTITEM("0.32 - PE Produced Before 7/14/04", 100))
                    .Items.Add(New FNCT_LIST.LISTITEM("0.32 - PE Produced Before 1/22/19", 125))
                    .Items.Add(New FNCT_LIST.LISTITEM("0.40 - PE Produced After 1/22/19", 125))
                    .Items.Add(New FNCT_LIST.LISTITEM("0.40 - PA11 Produced Before 1/22/19", 200))
                    .Items.Add(New FNCT_LIST.LISTITEM("0.40 - PA11 Produced After 1/22/19", 250))
                    .Items.Add(New FNCT_LIST.LISTITEM("0.40 - PA12", 250))

            End Select

        End With


    End Sub

    Private Sub CalcPDesign_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Focus is set here rather than at load time, because a control cannot take focus until
        ' the form is visible.
        LST_METHOD.Focus()

    End Sub

    ''' <summary>
    ''' Reconfigures the form for a method. Methods 0 and 6 use outside diameter and wall thickness,
    ''' while methods 1 and 7 use a dimension ratio with the thickness fields hidden. Methods 6 and
    ''' 7 use the longer design-factor list (code 3), and methods 0 and 1 use the shorter list (code
    ''' 1). Both layouts select the first factor and hide the temperature service factor.
    ''' </summary>
    Public Sub Setup_DOT(ByVal METHOD As Short)

        Dim OD_STR As String
        Dim UNITS_CHANGE As Short
        UNITS_CHANGE = 0

        OD_STR = MakeStr((DAT_LST_OD.Text))
        ' The current label tells whether the box holds a diameter (label starting with "O") or a
        ' dimension ratio. The previous entry is restored only when the new method uses the same
        ' kind of value, so a ratio is never reused as a diameter.
        If Strings.Left(UCase(CALC_LBL_OD.Text), 1) = "O" Then
            UNITS_CHANGE = 0
        Else
            UNITS_CHANGE = 1
        End If

        Select Case METHOD
            Case 0, 6
                CALC_LBL_OD.Text = "Outside Diameter:"
                Make_List_Prop(DAT_LST_OD, "PIPE", -1)
                If UNITS_CHANGE = 0 Then Set_List(DAT_LST_OD, OD_STR)

                UNIT_LST_DUS.Visible = True
                CALC_LBL_THICK.Visible = True
                DAT_THICK.Visible = True
                UNITS_THICK.Visible = True
                LBL_DF.Text = "Design Factor:"
                DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDownList
                TT.SetToolTip(DAT_LST_DF, "Select An Item From The List")
                If METHOD <> 0 Then
                    Make_List_DF_DOT(3)
                Else
                    Make_List_DF_DOT(1)
                End If
                DAT_LST_DF.SelectedIndex = 0

                CALC_LBL_HDS.Text = "Hydrostatic Design Basis:"
                SET_SELECT_STYLE = 11

            Case 1, 7
                CALC_LBL_OD.Text = "Dimension Ratio:"
                Make_List_Pipe(DAT_LST_OD, "DR", -1)
                If UNITS_CHANGE = 1 Then
                    Set_List(DAT_LST_OD, OD_STR)
                Else
                    ' When switching from diameter mode, the dimension ratio defaults to 11.
                    Set_List(DAT_LST_OD, "11")
                End If

                UNIT_LST_DUS.Visible = False
                CALC_LBL_THICK.Visible = False
                DAT_THICK.Visible = False
                UNITS_THICK.Visible = False
                LBL_DF.Text = "Design Factor:"
                DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDownList
                TT.SetToolTip(DAT_LST_DF, "Select An Item From The List")

                If METHOD <> 1 Then
                    Make_List_DF_DOT(3)
                Else
                    Make_List_DF_DOT(1)
                End If
                ' Index 0 always exists, because both list codes used here add at least one entry.
                DAT_LST_DF.SelectedIndex = 0

                CALC_LBL_HDS.Text = "Hydrostatic Design Basis:"
                SET_SELECT_STYLE = 11
                CMD_SEL_PIPE.Visible = False
                CMD_INFO.Visible = False

        End Select

        LBL_TSF.Visible = False
        DAT_LST_TSF.Visible = False

    End Sub

End Class
