Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

#Region "Module Constants"
#End Region

#Region "Form Controls"

    Private Sub CalcRegRlf_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Runs the tab-change handler once when the form first appears, so the tab selected at
        ' start gets the same setup as one the user switches to.
        TB_SelectedIndexChanged(TAB, New EventArgs)

    End Sub

    Private Sub EDIT_DAT_KeyDown(sender As Object, e As KeyEventArgs) Handles LST_REQS.KeyDown, DAT_LIMITS.KeyDown, DAT_REQS.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter is marked handled so it is not passed on; the Tab case below does nothing,
                ' so Tab keeps its default behaviour in these edit boxes.
                e.Handled = True

            Case Keys.Tab

        End Select

    End Sub

    Private Sub EDIT_DAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_REQS.LostFocus, DAT_LIMITS.LostFocus, DAT_REQS.LostFocus

        ' Leaving an edit box calls Hide_Edit(1), so editing ends whenever focus moves away, not
        ' only on a key press.
        Hide_Edit(1)

    End Sub

    Private Sub EDIT_DAT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_REQS.Enter, DAT_LIMITS.Enter, DAT_REQS.Enter

        Form_Got_Focus(sender)

    End Sub

#Region "Grids"

    Private Sub GRD_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GRD_LIMITS.KeyDown, GRD_REQS.KeyDown

        Select Case e.KeyCode
            Case Keys.Tab
                ' Shift+Tab moves focus back and plain Tab moves it forward through tab-stop
                ' controls, including nested ones, and wraps at the ends. Marking the key handled
                ' stops the grid from also moving between its own cells.
                If e.Shift Then

                    Me.SelectNextControl(sender, False, True, True, True)

                Else

                    Me.SelectNextControl(sender, True, True, True, True)

                End If

                e.Handled = True

            Case Keys.Enter
                e.Handled = True

            ' Left, Up, Right and Down fall in this range and do nothing here, so the grid's own
            ' arrow-key navigation still applies.
            Case Keys.Left To Keys.Down

        End Select

    End Sub

    Private Sub GRD_REQS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD_REQS.KeyPress

        Select Case Asc(e.KeyChar)
            ' Character 13 is the carriage return sent by Enter; this grid passes 1 to GRD_Click,
            ' and GRD_LIMITS passes 0.
            Case 13

                GRD_Click(1)

                e.Handled = True

        End Select

    End Sub

    Private Sub GRD_LIMITS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD_LIMITS.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13

                GRD_Click(0)

                e.Handled = True

        End Select

    End Sub

    Private Sub GRD_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles GRD_LIMITS.CellFormatting, GRD_REQS.CellFormatting

        Dim cell As Object

        ' The cell is reached late-bound through Object, so the ReadOnly and ToolTipText names are
        ' resolved only at run time.
        cell = sender.ROWS(e.RowIndex).CELLS(e.ColumnIndex)

        If cell.readonly = False Then cell.TOOLTIPTEXT = "Select A Cell To Edit A Value"

    End Sub


#End Region


    Private Sub LST_CODE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_CODE.SelectedIndexChanged

        Clear_Form()

    End Sub

    Private Sub UNIT_LST_AUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_AUS.SelectedIndexChanged

        Dim indx As Short
        Dim scratch As String = ""

        indx = Get_List_Itemdata(DAT_LST_RLF)

        ' Get_List_Itemdata returns -1 when no relief entry is chosen; the capacity then stays
        ' unchanged, but Clear_Form still runs.
        If indx > -1 Then

            With RLF(indx)

                Select Case .EQ
                    ' Only entries with EQ 12 to 14 or 19 get a converted capacity. The value is
                    ' .A × the factor for its stored unit ÷ the factor for the chosen unit; for
                    ' example, factors 1 and 0.5 turn 10 into 20.
                    Case 12 To 14, 19

                        scratch = Map_Rlf_Table_Aus(MakeStr(.AUS))

                        DAT_CG_RLF.Text = Format(.A * Calc_Fact("AUS", scratch, 0) / Calc_Fact("AUS", UNIT_LST_AUS.Text, 0), DEC(44).FORMAT_STR)

                End Select


            End With

        End If

        Clear_Form()

    End Sub

    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        ' Returns 1 once a listed version has loaded, 0 for "CANCEL", and -1 for any other tag.
        ' GC50 and GC51 share level 0, GC52 to GC54 pass 2 to 4, and GC40 to GC43 all use
        ' Get_GC40.
        Dim Results As Short = 0

        Select Case ver_str
            Case VER_NO

                Get_GC60(filename, 61)

            Case "GC60_RRS"

                Get_GC60(filename, 60)

            Case "GC54_RRS"

                Get_GC50(filename, 4)

            Case "GC53_RRS"

                Get_GC50(filename, 3)

            Case "GC52_RRS"

                Get_GC50(filename, 2)

            Case "GC51_RRS", "GC50_RRS"

                Get_GC50(filename, 0)

            Case "GC40_RRS"

                Get_GC40(filename)

            Case "GC41_RRS"

                Get_GC40(filename)

            Case "GC42_RRS"

                Get_GC40(filename)

            Case "GC43_RRS"

                Get_GC40(filename)

            Case "CANCEL" ' user cancelled

                Return Results

            Case Else

                Results = -1 ' unknown error

                Return Results

        End Select

        Results = 1 ' success

        Return Results

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click

        Show_Context_Menu(CON_MEN, sender)

    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click

        ' A fresh instance of this form is built and handed with the current form to
        ' Open_Duplicate_Form.
        Dim new_form As New CalcRegRlf

        Open_Duplicate_Form(Me, new_form)

    End Sub

#End Region

End Class
