Partial Friend Class CalcPDesign
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the form to a dimension-ratio layout. The thickness inputs are hidden, the
    ''' temperature and environmental factor lists are rebuilt with defaults of "1.0", and the
    ''' pipe-select and info buttons are hidden.
    ''' </summary>
    Public Sub Setup_PPI()
        Dim TEMP As String
        Dim TEMP_NUM As Short

        ' The old entry is captured before the list is rebuilt. It is restored only if the list
        ' already held dimension ratios.
        TEMP = FNCT_APP.MakeStr((DAT_LST_OD.Text))
        ' The label's first letter shows what the list held: "Outside Diameter:" starts with O and
        ' means diameters, and anything else means ratios. For example, switching from a diameter
        ' layout gives TEMP_NUM 0, so the ratio list falls back to "11".
        If UCase(Strings.Left(CALC_LBL_OD.Text, 1)) = "O" Then
            TEMP_NUM = 0
        Else
            TEMP_NUM = 1
        End If

        CALC_LBL_OD.Text = "Dimension Ratio:"
        FNCT_LIST.Make_List_Pipe(DAT_LST_OD, "DR", -1)

        If TEMP_NUM = 1 Then
            FNCT_LIST.Set_List(DAT_LST_OD, TEMP)
        Else
            FNCT_LIST.Set_List(DAT_LST_OD, "11")
        End If

        UNIT_LST_DUS.Visible = False
        CALC_LBL_THICK.Visible = False
        DAT_THICK.Visible = False
        UNITS_THICK.Visible = False

        LBL_TSF.Text = "Temperature Factor:"
        LBL_TSF.Visible = True
        DAT_LST_TSF.Visible = True
        FNCT_LIST.Make_List_Pipe(DAT_LST_TSF, "PPI_FT", -1)
        FNCT_LIST.Set_List(DAT_LST_TSF, "1.0")

        LBL_DF.Text = "Environmental Factor:"
        ' DropDown allows a typed factor as well as a listed one, which the tooltip tells the
        ' user.
        DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDown
        TT.SetToolTip(DAT_LST_DF, "Type A Value Or Select An Item From The List")
        FNCT_LIST.Make_List_Pipe(DAT_LST_DF, "PPI_AF", -1)
        FNCT_LIST.Set_List(DAT_LST_DF, "1.0")

        CALC_LBL_HDS.Text = "Hydrostatic Design Stress:"
        ' Layouts keyed to hydrostatic design stress set 8 here, while Setup_B318 and the CSA
        ' layouts set 11 or 12.
        SET_SELECT_STYLE = 8
        CMD_SEL_PIPE.Visible = False
        CMD_INFO.Visible = False
    End Sub
    ''' <summary>
    ''' METHOD 3 gives an outside-diameter and wall-thickness layout. METHOD 4 gives a
    ''' dimension-ratio layout. The temperature and service factor lists, with defaults of "1.0",
    ''' are rebuilt for both.
    ''' </summary>
    Public Sub Setup_API(ByVal METHOD As Short)
        Dim TEMP As String
        Dim TEMP_NUM As Short

        TEMP = FNCT_APP.MakeStr((DAT_LST_OD.Text))
        If UCase(Strings.Left(CALC_LBL_OD.Text, 1)) = "O" Then
            TEMP_NUM = 0
        Else
            TEMP_NUM = 1
        End If


        Select Case METHOD
            Case 3
                CALC_LBL_OD.Text = "Outside Diameter:"
                FNCT_LIST.Make_List_Prop(DAT_LST_OD, "PIPE", -1)
                ' A previous diameter is carried over only when the list already held diameters
                ' (TEMP_NUM 0). Otherwise the rebuilt pipe list keeps whatever Make_List_Prop left
                ' selected.
                If TEMP_NUM = 0 Then FNCT_LIST.Set_List(DAT_LST_OD, TEMP)
                UNIT_LST_DUS.Visible = True
                CALC_LBL_THICK.Visible = True
                DAT_THICK.Visible = True
                UNITS_THICK.Visible = True
                CMD_SEL_PIPE.Visible = True
                CMD_INFO.Visible = True
            Case 4
                CALC_LBL_OD.Text = "Dimension Ratio:"
                FNCT_LIST.Make_List_Pipe(DAT_LST_OD, "DR", -1)

                If TEMP_NUM = 1 Then
                    FNCT_LIST.Set_List(DAT_LST_OD, TEMP)
                Else
                    FNCT_LIST.Set_List(DAT_LST_OD, "11")
                End If

                UNIT_LST_DUS.Visible = False
                CALC_LBL_THICK.Visible = False
                DAT_THICK.Visible = False
                UNITS_THICK.Visible = False
                CMD_SEL_PIPE.Visible = False
                CMD_INFO.Visible = False
        End Select

        LBL_TSF.Text = "Temperature Factor:"
        LBL_TSF.Visible = True
        DAT_LST_TSF.Visible = True
        FNCT_LIST.Make_List_Pipe(DAT_LST_TSF, "API_TSF", -1)
        FNCT_LIST.Set_List(DAT_LST_TSF, "1.0")

        LBL_DF.Text = "Service Factor:"
        DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDown
        TT.SetToolTip(DAT_LST_DF, "Type A Value Or Select An Item From The List")
        FNCT_LIST.Make_List_Pipe(DAT_LST_DF, "API_FSF", -1)
        FNCT_LIST.Set_List(DAT_LST_DF, "1.0")

        CALC_LBL_HDS.Text = "Hydrostatic Design Stress:"
        SET_SELECT_STYLE = 8
    End Sub

    ''' <summary>
    ''' Sets up a diameter and thickness layout with no temperature factor. The factor box becomes a
    ''' fixed material-type list, and the stress field is relabelled as long-term hydrostatic
    ''' strength.
    ''' </summary>
    Public Sub Setup_B318()
        Dim TEMP As String
        Dim TEMP_NUM As Short

        TEMP = FNCT_APP.MakeStr((DAT_LST_OD.Text))
        If UCase(Strings.Left(CALC_LBL_OD.Text, 1)) = "O" Then
            TEMP_NUM = 0
        Else
            TEMP_NUM = 1
        End If

        CALC_LBL_OD.Text = "Outside Diameter:"
        FNCT_LIST.Make_List_Prop(DAT_LST_OD, "PIPE", -1)

        If TEMP_NUM = 0 Then FNCT_LIST.Set_List(DAT_LST_OD, TEMP)

        UNIT_LST_DUS.Visible = True
        CALC_LBL_THICK.Visible = True
        DAT_THICK.Visible = True
        UNITS_THICK.Visible = True
        LBL_TSF.Visible = False
        DAT_LST_TSF.Visible = False

        LBL_DF.Text = "Material Type:"
        ' DropDownList blocks typed values, so the material type always comes from the list.
        ' Setting SelectedIndex to 0 needs the rebuilt list to hold at least one item.
        DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDownList
        TT.SetToolTip(DAT_LST_DF, "Select An Item From The List")
        FNCT_LIST.Make_List_Pipe(DAT_LST_DF, "B318_PTYPE", -1)
        DAT_LST_DF.SelectedIndex = 0

        CALC_LBL_HDS.Text = "LT Hydrostatic Strength:"
        SET_SELECT_STYLE = 12
    End Sub

    ''' <summary>
    ''' Method codes map to layouts: 3 and 4 go to Setup_API, 5 to Setup_B318, 8 to 11 to
    ''' Setup_CSA_Dist, 0, 1, 6 and 7 to Setup_DOT, and 2 to Setup_PPI. A code not listed changes no
    ''' layout, but the form is still cleared.
    ''' </summary>
    Private Sub LST_METHOD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Dim METHOD As Short

        CALC_OK = 0

        METHOD = CShort(FNCT_LIST.Get_List_Itemdata(LST_METHOD))
        ' Both buttons are shown first, so layouts that never hide them keep them visible after a
        ' ratio layout hid them.
        CMD_SEL_PIPE.Visible = True
        CMD_INFO.Visible = True
        LBL_DF.Visible = True
        DAT_LST_DF.Visible = True

        Select Case METHOD
            Case 3, 4 : Setup_API(METHOD)
            Case 5 : Setup_B318()
            Case 8, 9, 10, 11 : Setup_CSA_Dist(METHOD)
            Case 0, 1, 6, 7 : Setup_DOT(METHOD)
            Case 2 : Setup_PPI()
        End Select

        ' Clearing runs after the layout is built, so results from the previous method never
        ' remain beside the new inputs.
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Even codes (8, 10) give a dimension-ratio layout and odd codes (9, 11) give a diameter and
    ''' thickness layout. Codes 8 and 9 add a design factor choice, while 10 and 11 hide it. METHOD
    ''' is an Object, so the numeric comparisons below are resolved at run time.
    ''' </summary>
    Sub Setup_CSA_Dist(ByVal METHOD As Object)
        Dim TEMP As String
        Dim TEMP_NUM As Short

        TEMP = FNCT_APP.MakeStr((DAT_LST_OD.Text))
        If UCase(Strings.Left(CALC_LBL_OD.Text, 1)) = "O" Then
            TEMP_NUM = 0
        Else
            TEMP_NUM = 1
        End If

        If METHOD = 8 OrElse METHOD = 10 Then
            CALC_LBL_OD.Text = "Dimension Ratio:"
            FNCT_LIST.Make_List_Pipe(DAT_LST_OD, "DR", -1)

            If TEMP_NUM = 1 Then
                FNCT_LIST.Set_List(DAT_LST_OD, TEMP)
            Else
                FNCT_LIST.Set_List(DAT_LST_OD, "11")
            End If

            UNIT_LST_DUS.Visible = False
            CALC_LBL_THICK.Visible = False
            DAT_THICK.Visible = False
            UNITS_THICK.Visible = False
            CMD_SEL_PIPE.Visible = False
            CMD_INFO.Visible = False
        ElseIf METHOD = 9 OrElse METHOD = 11 Then
            CALC_LBL_OD.Text = "Outside Diameter:"
            FNCT_LIST.Make_List_Prop(DAT_LST_OD, "PIPE", -1)
            If TEMP_NUM = 0 Then FNCT_LIST.Set_List(DAT_LST_OD, TEMP)

            UNIT_LST_DUS.Visible = True
            CALC_LBL_THICK.Visible = True
            DAT_THICK.Visible = True
            UNITS_THICK.Visible = True
            CMD_SEL_PIPE.Visible = True
            CMD_INFO.Visible = True
        End If


        ' The item text starts with the factor value. Calculate_CSA_DR and Calculate_CSA_WT read
        ' DAT_LST_DF.Text through CVal for methods 8 and 9.
        If METHOD = 8 OrElse METHOD = 9 Then
            LBL_DF.Text = "Design Factor:"
            DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDownList
            TT.SetToolTip(DAT_LST_DF, "Select An Item From The List")
            With DAT_LST_DF
                .Items.Clear()
                .Items.Add("0.40 - Standard PE")
                .Items.Add("0.45 - PLUS Performance PE")
                .SelectedIndex = 0
            End With

            CALC_LBL_HDS.Text = "Hydrostatic Design Basis:"
            SET_SELECT_STYLE = 11
        ElseIf METHOD = 10 OrElse METHOD = 11 Then
            ' For methods 10 and 11 the calculations use a fixed 0.5 instead of this list, so the
            ' list is hidden.
            LBL_DF.Visible = False
            DAT_LST_DF.Visible = False

            CALC_LBL_HDS.Text = "Categorized Required Strength:"
            SET_SELECT_STYLE = 12
        End If

        LBL_TSF.Text = "Chemical Design Factor:"
        LBL_TSF.Visible = True
        DAT_LST_TSF.Visible = True
        FNCT_LIST.Make_List_Pipe(DAT_LST_TSF, "CSA_FC", -1)
        ' Picking the first item ensures the chemical factor is never blank when the calculation
        ' reads it.
        DAT_LST_TSF.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Sets up a dimension-ratio layout with temperature and service fluid factor lists, each
    ''' starting at its first item. LBL_TSF is shown with whatever text it already had.
    ''' </summary>
    Sub Setup_CSA_Gath()
        Dim TEMP As String
        Dim TEMP_NUM As Short

        TEMP = FNCT_APP.MakeStr((DAT_LST_OD.Text))
        If UCase(Strings.Left(CALC_LBL_OD.Text, 1)) = "O" Then
            TEMP_NUM = 0
        Else
            TEMP_NUM = 1
        End If

        CALC_LBL_OD.Text = "Dimension Ratio:"
        FNCT_LIST.Make_List_Pipe(DAT_LST_OD, "DR", -1)

        If TEMP_NUM = 1 Then
            FNCT_LIST.Set_List(DAT_LST_OD, TEMP)
        Else
            FNCT_LIST.Set_List(DAT_LST_OD, "11")
        End If

        UNIT_LST_DUS.Visible = False
        CALC_LBL_THICK.Visible = False
        DAT_THICK.Visible = False
        UNITS_THICK.Visible = False
        LBL_TSF.Visible = True
        DAT_LST_TSF.Visible = True
        FNCT_LIST.Make_List_Pipe(DAT_LST_TSF, "CSA_TF", -1)
        DAT_LST_TSF.SelectedIndex = 0
        LBL_DF.Text = "Service Fluid Factor:"
        DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDown
        TT.SetToolTip(DAT_LST_DF, "Type A Value Or Select An Item From The List")
        FNCT_LIST.Make_List_Pipe(DAT_LST_DF, "CSA_SF", -1)
        DAT_LST_DF.SelectedIndex = 0

        CALC_LBL_HDS.Text = "Hydrostatic Design Stress:"
        SET_SELECT_STYLE = 8
        CMD_SEL_PIPE.Visible = False
        CMD_INFO.Visible = False
    End Sub

    ''' <summary>
    ''' Solves a dimension-ratio case. Pressures are scaled by their unit factors, every input
    ''' except the unknown is checked, and Calc_Design_DR is called with a code letter. The variable
    ''' matching CALC_ITEM is then formatted back into its field in the user's units. The function
    ''' returns 1 on success and 0 when a check fails or no item is selected.
    ''' </summary>
    Private Function Calculate_CSA_DR(ByVal METHOD As Short) As Short
        Dim ITM_CALC As String
        Dim HDS_U, dp_u, K_HDS1, OD, F_TF, K_TSF As Single
        Dim HS_LB As String
        Dim K_DP As Single

        Calculate_CSA_DR = 0
        OD = CVal(DAT_LST_OD.Text)

        HS_LB = UNIT_LST_PUS.Text
        ' The unit factor is multiplied by a fixed constant to get HDS_U. Dividing by the same
        ' K_HDS1 when writing the result back restores the units shown in UNIT_LST_PUS.
        K_HDS1 = FNCT_CALCFACT.Calc_Fact("PUS", HS_LB, 0) * 0.006894757
        HDS_U = CVal(DAT_HDS.Text) * K_HDS1


        HS_LB = UNIT_LST_DPUS.Text
        K_DP = FNCT_CALCFACT.Calc_Fact("PUS", HS_LB, 0) * 0.006894757
        dp_u = CVal(DAT_DP.Text) * K_DP

        K_TSF = CVal(DAT_LST_TSF.Text)

        ' For method 8 the factor is the chosen design factor times the chemical factor, for
        ' example 0.40 × 1.0 = 0.40. For other methods it is 0.5 times the chemical factor, for
        ' example 0.5 × 0.9 = 0.45.
        If METHOD = 8 Then
            F_TF = CVal(DAT_LST_DF.Text) * K_TSF
        Else
            F_TF = 0.5 * K_TSF
        End If

        ' Each positivity check is skipped for the item being solved, so that field may be empty
        ' or zero. Only the first failing check is reported, and its field gets the focus. The
        ' combined factor is always checked.
        If OD <= 0 And CALC_ITEM <> CalcSel.M_OD Then
            MsgBox("Unacceptable Dimensional Ratio Value.", vbCritical, "LantaNia Error...")
            DAT_LST_OD.Focus()
        ElseIf dp_u <= 0 And CALC_ITEM <> CalcSel.M_P Then
            MsgBox("Unacceptable Design Pressure Value.", vbCritical, "LantaNia Error...")
            DAT_DP.Focus()
        ElseIf HDS_U <= 0 And CALC_ITEM <> CalcSel.M_S Then
            MsgBox("Unacceptable " & CALC_LBL_HDS.Text & " Value.", vbCritical, "LantaNia Error...")
            DAT_HDS.Focus()
        ElseIf F_TF <= 0 Then
            MsgBox("Invalid Design Factor - Select A Value From The List.", vbCritical, "LantaNia Error...")
            DAT_LST_DF.Focus()
        Else
            Select Case CALC_ITEM
                Case CalcSel.M_OD : ITM_CALC = "DR"
                Case CalcSel.M_S : ITM_CALC = "S"
                Case CalcSel.M_P : ITM_CALC = "P"
                Case Else
                    MsgBox("No Item Selected For Calculation.", vbCritical, "LantaNia Error...")
                    Exit Function
            End Select
            Call Calc_Design_DR(ITM_CALC, OD, HDS_U, dp_u, F_TF)

            ' Only the solved field is rewritten, so the user's other inputs stay as typed.
            Select Case CALC_ITEM
                Case CalcSel.M_OD : DAT_LST_OD.Text = Format(OD, DEC(1).FORMAT_STR)
                Case CalcSel.M_S : DAT_HDS.Text = Format(HDS_U / K_HDS1, DEC(33).FORMAT_STR)
                Case CalcSel.M_P : DAT_DP.Text = Format(dp_u / K_DP, DEC(10).FORMAT_STR)
            End Select
            Calculate_CSA_DR = 1
        End If
    End Function

    ''' <summary>
    ''' Solves a diameter and wall-thickness case. It follows the same path as Calculate_CSA_DR,
    ''' adds thickness checks and calls Calc_API_T with OD and THICK. It returns 1 on success and 0
    ''' otherwise.
    ''' </summary>
    Private Function Calculate_CSA_WT(ByVal METHOD As Short) As Short
        Dim ITM_CALC As String
        Dim HDS_U, dp_u, K_HDS1, OD, K_TSF As Single
        Dim HS_LB, TEMP As String
        Dim K_DP, THICK, UNIT_HDS, T_DF As Single
        Dim PIPE_ID, PIPE_ROUGH As Single

        Calculate_CSA_WT = 0

        HS_LB = UNIT_LST_DUS.Text
        ' Lengths are scaled by the selected unit's factor divided by the factor for "MM".
        ' Multiplying converts inputs, and dividing converts the solved diameter or thickness back
        ' for display.
        UNIT_HDS = FNCT_CALCFACT.Calc_Fact("DUS", HS_LB, 0) / FNCT_CALCFACT.Calc_Fact("DUS", "MM", 0)

        TEMP = DAT_LST_OD.Text
        ' When Find_D recognises the list text, OD and THICK come from it and UNIT_HDS is not
        ' applied to them. Only typed sizes are parsed from the boxes and scaled.
        If Not FNCT_PROP.Find_D(TEMP, OD, THICK, PIPE_ID, PIPE_ROUGH, 0, 0) Then
            OD = CVal(TEMP) * UNIT_HDS
            THICK = CVal(DAT_THICK.Text) * UNIT_HDS
        End If

        K_HDS1 = FNCT_CALCFACT.Calc_Fact("PUS", (UNIT_LST_PUS.Text), 0) * 0.006894757
        HDS_U = CVal(DAT_HDS.Text) * K_HDS1

        K_DP = FNCT_CALCFACT.Calc_Fact("PUS", (UNIT_LST_DPUS.Text), 0) * 0.006894757
        dp_u = CVal(DAT_DP.Text) * K_DP

        K_TSF = CVal(DAT_LST_TSF.Text)

        If METHOD = 9 Then
            T_DF = CVal(DAT_LST_DF.Text) * K_TSF
        Else
            T_DF = 0.5 * K_TSF
        End If

        ' This diameter check rejects zero and negative values.
        If OD <= 0 And CALC_ITEM <> CalcSel.M_OD Then
            MsgBox("Unacceptable Diameter Value.", vbCritical, "LantaNia Error...")
            DAT_LST_OD.Focus()
        ElseIf dp_u <= 0 And CALC_ITEM <> CalcSel.M_P Then
            MsgBox("Unacceptable Design Pressure Value.", vbCritical, "LantaNia Error...")
            DAT_DP.Focus()
        ElseIf HDS_U <= 0 And CALC_ITEM <> CalcSel.M_S Then
            MsgBox("Unacceptable " & CALC_LBL_HDS.Text & " Value.", vbCritical, "LantaNia Error...")
            DAT_HDS.Focus()
        ElseIf THICK <= 0 And CALC_ITEM <> CalcSel.M_T Then
            MsgBox("Unacceptable Wall Thickness Value.", vbCritical, "LantaNia Error...")
            DAT_THICK.Focus()
        ElseIf 2 * THICK >= OD And CALC_ITEM <> CalcSel.M_T And CALC_ITEM <> CalcSel.M_OD Then
            MsgBox("Unacceptable Wall Thickness Value.", vbCritical, "LantaNia Error...")
            DAT_THICK.Focus()
        ElseIf T_DF <= 0 Then
            MsgBox("Invalid Design Factor - Select A Value From The List.", vbCritical, "LantaNia Error...")
            DAT_LST_DF.Focus()
        Else
            Select Case CALC_ITEM
                Case CalcSel.M_OD : ITM_CALC = "D"
                Case CalcSel.M_T : ITM_CALC = "T"
                Case CalcSel.M_S : ITM_CALC = "S"
                Case CalcSel.M_P : ITM_CALC = "P"
                Case Else
                    MsgBox("No Item Selected For Calculation.", vbCritical, "LantaNia Error...")
                    Exit Function
            End Select
            Call Calc_API_T(ITM_CALC, OD, THICK, HDS_U, dp_u, T_DF)

            Select Case CALC_ITEM
                Case CalcSel.M_OD : DAT_LST_OD.Text = Format(OD / UNIT_HDS, DEC(1).FORMAT_STR)
                Case CalcSel.M_T : DAT_THICK.Text = Format(THICK / UNIT_HDS, DEC(1).FORMAT_STR)
                Case CalcSel.M_S : DAT_HDS.Text = Format(HDS_U / K_HDS1, DEC(33).FORMAT_STR)
                Case CalcSel.M_P : DAT_DP.Text = Format(dp_u / K_DP, DEC(10).FORMAT_STR)
            End Select
            Calculate_CSA_WT = 1
        End If
    End Function

    ''' <summary>
    ''' A new size refreshes the thickness first, then clears the form so stale results are removed.
    ''' </summary>
    Private Sub DAT_LST_OD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
        Call Set_Wall_T()
        Clear_Form()
    End Sub
    ''' <summary>
    ''' When thickness is being solved its box is left alone. When the diameter is the unknown, the
    ''' thickness box is passed to Set_Calc. In every other case, Set_Dat_Lst_OD fills it from the
    ''' selected size and length unit.
    ''' </summary>
    Sub Set_Wall_T()
        Select Case CALC_ITEM
            Case CalcSel.M_T '  do nothing
            Case CalcSel.M_OD : Call Set_Calc(DAT_THICK, 0, 0, TT)
            Case Else : Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
        End Select
    End Sub


    ''' <summary>
    ''' Returns 1 after loading a file with a known version tag, 0 for "CANCEL", and -1 for any
    ''' other tag, in which case nothing is loaded.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case "GC40_PPD" : Call Get_GC40(filename)
            Case "GC50_PPD" : Call Get_GC50(filename)
            Case VER_NO : Call Get_GC60(filename)
            Case "CANCEL" : Exit Function
            Case Else : Return -1
        End Select
        Return 1
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' A new, separate CalcPDesign instance is handed with this form to Open_Duplicate_Form.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim F As New CalcPDesign
        Call Open_Duplicate_Form(Me, F)
    End Sub
End Class
