Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 1 when every check passes, -99 when a value is rejected and the user has been told,
    ''' and -98 when a runtime error occurs; all outputs come back through the ByRef arguments.
    ''' </summary>
    Public Function Get_Supply_Data(ByRef EQ As Short, ByRef D As Single, ByRef L As Single, ByRef R As Single, ByRef E As Single, ByRef Z1 As Single, ByRef TF As Single, ByRef PATM As Single, ByRef EU As Single, ByRef ALLOW_EMPTY As Short, ByRef patm_method As Short) As Short
        Dim ZUS As String
        Dim Z As Single

        ' Success is set first, so any path that reaches SUB_EXIT without a failure returns 1.
        Get_Supply_Data = 1

        On Error GoTo SUB_ERR

        EQ = Get_List_Itemdata(DAT_LST_EQ_S)
        ' Get_Comp_Values sums the listed supply components into D, L and R, using the selected
        ' equation code EQ; the zeros fill arguments this caller does not use.
        Get_Comp_Values(COMP_SUPPLY, EQ, D, L, R, 0, 0, 0, 0)
        ' EU is returned to the caller because Get_Dn_Pipe reuses it for the downstream
        ' efficiency, so this function must run first.
        EU = Calc_Fact("EUS", UNIT_LST_EUS.Text, 0)
        ' For example, an entry of 95 with a unit factor of 0.01 gives E = 0.95.
        E = CVal(DAT_EFF_S.Text) * EU
        Z = CVal(DAT_Z.Text)
        ZUS = UNIT_LST_ZUS.Text
        ' Z keeps the raw entry because the method-11 branch needs it unconverted, while Z1 holds
        ' it after the length conversion.
        Z1 = Z * Calc_Fact("LUS", ZUS, 0)
        TF = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_T_S.Text))

        ' Method 11 treats the DAT_Z entry as a pressure, converted with the pressure factor for
        ' the unit named in UNIT_LST_ZUS; any other method derives PATM from the converted Z1
        ' through Calc_Patm.
        Select Case patm_method
            Case 11
                PATM = Z * Calc_Fact("PUS", ZUS, 0)
            Case Else
                PATM = Calc_Patm(Z1, Z1, patm_method)
        End Select

        ' Zero is accepted here; only a negative result is rejected.
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Call DAT_Z.Focus()
            Get_Supply_Data = -99
            Exit Function
        End If

        ' ALLOW_EMPTY is read from preferences and handed back, so a nonzero value skips the
        ' empty-component prompt.
        ALLOW_EMPTY = PREF(PREF_IDX_ALLOW_EMPTY)

        ' The temperature has already been converted to the "R" scale, so the zero-or-below test
        ' applies on that scale and not to the entered units.
        If TF <= 0 Then
            MsgBox("Unacceptable Average Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 1
            Call DAT_T_S.Focus()
            Get_Supply_Data = -99
            Exit Function
        End If

        ' An empty component list is accepted either silently or after the user confirms, and in
        ' that case the D, L and E checks below do not run.
        If COMP_SUPPLY.Items.Count = 0 Then
            If ALLOW_EMPTY = 0 Then
                ' DefaultButton2 makes No the default, so pressing Enter cancels the calculation.
                If MsgBox("No Components Are Assigned To The Supply Piping - Ignore & Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "LantaNia Warning...") = MsgBoxResult.Yes Then
                    'Ok As Is...
                Else
                    TAB.SelectedIndex = 1
                    Call COMP_SUPPLY.Focus()
                    Get_Supply_Data = -99
                    Exit Function
                End If
            End If
        Else
            If D <= 0 Then
                MsgBox("Unacceptable Supply Piping Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                TAB.SelectedIndex = 1
                Call COMP_SUPPLY.Focus()
                Get_Supply_Data = -99
                Exit Function
            End If

            If L <= 0 Then
                MsgBox("Unacceptable Supply Piping Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                TAB.SelectedIndex = 1
                Call COMP_SUPPLY.Focus()
                Get_Supply_Data = -99
                Exit Function
            End If

            If E <= 0 Then
                MsgBox("Unacceptable Supply Pipe Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                TAB.SelectedIndex = 1
                Call DAT_EFF_S.Focus()
                Get_Supply_Data = -99
                Exit Function
            End If
        End If

' Both normal completion and the error handler leave through here, which clears the error trap
' before returning.
SUB_EXIT:
        On Error GoTo 0
        Exit Function

SUB_ERR:
        Get_Supply_Data = -98
        ' Resume clears the pending error before jumping, so the -98 code is returned without
        ' raising anything further.
        Resume SUB_EXIT

    End Function

    ''' <summary>
    ''' Returns 1 on success, -99 on a rejected value, or -97 on a runtime error, filling the set
    ''' pressure, the pressure drop, the CG_F or CG_C coefficient and the REG table index.
    ''' </summary>
    Public Function Get_Up_Reg(ByRef UP_MONITOR As Int16, ByRef SET_P1 As Single, ByRef DP_UP As Single, ByRef CG_UP As Single, ByRef REG_UP_INDEX As Int16, ByRef FAILED As Int16) As Short

        Get_Up_Reg = 1

        On Error GoTo SUB_ERR

        REG_UP_INDEX = Find_Prop_IDX(1, DAT_LST_UPREG.Text)

        ' An index of 0 means Find_Prop_IDX matched no entry for the text chosen in the list.
        If REG_UP_INDEX = 0 Then
            MsgBox("Unacceptable Upstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 2
            Call DAT_LST_UPREG.Focus()
            Get_Up_Reg = -99
            Exit Function
        End If

        ' Any nonzero FAILED selects the CG_F coefficient, and zero selects CG_C.
        If FAILED Then
            CG_UP = REG(REG_UP_INDEX).CG_F
        Else
            CG_UP = REG(REG_UP_INDEX).CG_C
        End If

        DP_UP = 0
        ' The regulator's pressure drop is used only when PREF(11) is 0 and is converted with the
        ' PUS unit stored on that REG entry; otherwise DP_UP stays 0.
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then DP_UP = REG(REG_UP_INDEX).DP * Calc_Fact("PUS", REG(REG_UP_INDEX).PUS, 0)

        ' When UP_MONITOR is 2, the monitor pressure with its own unit list supplies SET_P1; every
        ' other value uses the set-pressure field.
        Select Case UP_MONITOR
            Case 2
                SET_P1 = CVal(DAT_PMON_UP.Text) * Calc_Fact("PUS", UNIT_LST_PUS4.Text, 0)
            Case Else
                SET_P1 = CVal(DAT_PSET_UP.Text) * Calc_Fact("PUS", UNIT_LST_PUS2.Text, 0)
        End Select

        If SET_P1 <= 0 Then
            MsgBox("Unacceptable Upstream Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 2
            Call DAT_PSET_UP.Focus()
            Get_Up_Reg = -99
            Exit Function
        End If

SUB_EXIT:
        On Error GoTo 0
        Exit Function

SUB_ERR:
        Get_Up_Reg = -97
        Resume SUB_EXIT

    End Function

    ''' <summary>
    ''' Returns 1, -99, or -95 on a runtime error, and follows the same steps as Get_Up_Reg, except
    ''' that the set pressure always comes from DAT_PSET_DN.
    ''' </summary>
    Public Function Get_Dn_Reg(ByRef SET_P2 As Single, ByRef DP_DN As Single, ByRef CG_DN As Single, ByRef REG_DN_INDEX As Int16, ByRef FAILED As Int16) As Short

        Get_Dn_Reg = 1

        On Error GoTo SUB_ERR

        REG_DN_INDEX = Find_Prop_IDX(1, DAT_LST_DNREG.Text)

        If REG_DN_INDEX = 0 Then
            MsgBox("Unacceptable Downstream Regulator Size/Type Code.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 4
            Call DAT_LST_DNREG.Focus()
            Get_Dn_Reg = -99
            Exit Function
        End If

        If FAILED Then
            CG_DN = REG(REG_DN_INDEX).CG_F
        Else
            CG_DN = REG(REG_DN_INDEX).CG_C
        End If

        DP_DN = 0
        If PREF(PREF_IDX_IGNORE_DP) = 0 Then DP_DN = REG(REG_DN_INDEX).DP * Calc_Fact("PUS", REG(REG_DN_INDEX).PUS, 0)

        SET_P2 = CVal(DAT_PSET_DN.Text) * Calc_Fact("PUS", UNIT_LST_PUS3.Text, 0)

        If SET_P2 <= 0 Then
            MsgBox("Unacceptable Downstream Set Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 4
            Call DAT_PSET_DN.Focus()
            Get_Dn_Reg = -99
            Exit Function
        End If

SUB_EXIT:
        On Error GoTo 0
        Exit Function

SUB_ERR:
        Get_Dn_Reg = -95
        ' Set_App_Wait(0) is called on the error path before returning.
        Call Set_App_Wait(0)
        Resume SUB_EXIT

    End Function

    ''' <summary>
    ''' Returns 1, -99, or -94 on a runtime error, and expects EU to already hold the factor set by
    ''' Get_Supply_Data because the efficiency is scaled by it without a new lookup.
    ''' </summary>
    Public Function Get_Dn_Pipe(ByRef EQ As Short, ByRef D As Single, ByRef L As Single, ByRef R As Single, ByRef E As Single, ByRef EU As Single, ByRef ALLOW_EMPTY As Short) As Short

        Get_Dn_Pipe = 1

        ' This line runs before the error trap is set, so a failure while reading PREF(12) is not
        ' turned into -94.
        ALLOW_EMPTY = PREF(PREF_IDX_ALLOW_EMPTY)

        On Error GoTo SUB_ERR

        EQ = Get_List_Itemdata(DAT_LST_EQ_D)
        Get_Comp_Values(COMP_DOWN, EQ, D, L, R, 0, 0, 0, 0)

        E = CVal(DAT_EFF_D.Text) * EU

        If COMP_DOWN.Items.Count = 0 Then
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Downstream Piping - Ignore & Continue...", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "LantaNia Warning...") = MsgBoxResult.Yes Then
                    'Ok As Is...
                Else
                    TAB.SelectedIndex = 5
                    Call COMP_DOWN.Focus()
                    Get_Dn_Pipe = -99
                    Exit Function
                End If
            End If
        Else
            If D <= 0 Then
                MsgBox("Unacceptable Downstream Piping Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                TAB.SelectedIndex = 5
                Call COMP_DOWN.Focus()
                Get_Dn_Pipe = -99
                Exit Function
            End If

            If L <= 0 Then
                MsgBox("Unacceptable Downstream Piping Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                TAB.SelectedIndex = 5
                Call COMP_DOWN.Focus()
                Get_Dn_Pipe = -99
                Exit Function
            End If
        End If

        ' The efficiency is checked only when components exist, so an empty list that was allowed
        ' or confirmed passes even when E is 0 or negative.
        If E <= 0 And COMP_DOWN.Items.Count <> 0 Then
            MsgBox("Unacceptable Downstream Pipe Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TAB.SelectedIndex = 5
            Call DAT_EFF_D.Focus()
            Get_Dn_Pipe = -99
            Exit Function
        End If

SUB_EXIT:
        On Error GoTo 0
        Exit Function

SUB_ERR:
        Get_Dn_Pipe = -94
        Call Set_App_Wait(0)
        Resume SUB_EXIT

    End Function

End Class
