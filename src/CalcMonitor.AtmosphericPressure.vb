Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    Public Sub Set_Patm(ByRef PA_METHOD As Int16)
        Dim DEFAULT_UNITS As Int16 = 3 'UNIT-3 DEFAULT:
        Dim ANTI_UNITS As String = UNIT_LST_ZUS.Text
        Dim ANTI_ATM_ABS As Int16 = 0
        ' A label starting with "A" means the previous mode was "Atm Pressure:", so the saved unit
        ' is already an absolute pressure unit.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then ANTI_ATM_ABS = 1
        LBL3_ENABLED = -1
        Select Case PA_METHOD
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
                LBL3_ENABLED = 0
            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                ' Any nonzero Int16 counts as True here.
                If ANTI_ATM_ABS Then
                    Set_List(UNIT_LST_ZUS, ANTI_UNITS)
                Else
                    ' Coming from elevation or off, the saved unit doesn't fit, so the unit is
                    ' taken from Set_Pus_Abs applied to UNIT_LST_PUS1's unit.
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS1.Text))
                End If
            Case Else 'NO_USER_INPUT
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' ANTI_UNITS was captured on entry, before the list was rebuilt.
                Set_List(UNIT_LST_ZUS, ANTI_UNITS)
        End Select

    End Sub

End Class
