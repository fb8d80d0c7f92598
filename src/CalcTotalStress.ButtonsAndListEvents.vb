Partial Friend Class CalcTotalStress
    Inherits System.Windows.Forms.Form

    Private Sub DAT_TORSION_Enter(sender As Object, e As EventArgs) Handles DAT_TORSION.Enter
        ' Entry to the torsion field goes through the shared focus handler like the other inputs.
        FNCT_FORMS.Form_Got_Focus(DAT_TORSION)
    End Sub

    Private Sub DAT_TORSION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TORSION.KeyPress
        ' Form_Key_Press_Clear returns the key code, and Enter (13) starts CK_Calc; the same
        ' pattern is used by the list and unit key handlers below.
        If Form_Key_Press_Clear(Me, e, True) = 13 Then CK_Calc()
    End Sub

    Private Sub LST_METHOD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then CK_Calc()
    End Sub

    Private Sub LST_METHOD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        ' Reads the item data of the chosen method, not its list position, so the list order can
        ' differ from the case numbers.
        Dim l_pvt_met As Long
        l_pvt_met = FNCT_LIST.Get_List_Itemdata(LST_METHOD)

        ' A value with no case here leaves every control's visibility as it was, but Clear_Form
        ' still runs.
        Select Case l_pvt_met

            Case 0 'ASME B31.1
                ' All three methods refill the duration list with the same two items, so the
                ' previous duration choice is dropped on every method change.
                With LST_DUR
                    .Items.Clear()
                    .Items.Add(New FNCT_LIST.LISTITEM("Long Duration", 0&))
                    .Items.Add(New FNCT_LIST.LISTITEM("Occasional Short Duration", 1&))
                End With

                LBL_THERM.Visible = True
                DAT_THERM.Visible = True
                UNITS_S_T.Visible = True
                CMD_THERMAL.Visible = True

                LBL_AXIAL.Visible = True
                ' The axial label text is set again in each case, so every method shows the same
                ' wording.
                LBL_AXIAL.Text = "Longitudinal Stress Due To Other Axial Loading:"
                DAT_AXIAL.Visible = True
                UNITS_S_A.Visible = True

                ' Method 0 hides the moment, torsion and intensification inputs; only thermal and
                ' axial stress are entered for it.
                LBL_IFIN.Visible = False
                DAT_IFIN.Visible = False
                CMD_IFIN.Visible = False
                LBL_OUTPLANE.Visible = False
                DAT_OUTPLANE.Visible = False
                UNITS_M1.Visible = False
                LBL_INPLANE.Visible = False
                DAT_INPLANE.Visible = False
                UNIT_LST_MUS.Visible = False
                LBL_TORSION.Visible = False
                DAT_TORSION.Visible = False
                UNITS_M2.Visible = False
                LBL_IFOUT.Visible = False
                DAT_IFOUT.Visible = False
                CMD_IFOUT.Visible = False

            Case 1 'ASME B31.3
                With LST_DUR
                    .Items.Clear()
                    .Items.Add(New FNCT_LIST.LISTITEM("Long Duration", 0&))
                    .Items.Add(New FNCT_LIST.LISTITEM("Occasional Short Duration", 1&))
                End With

                ' Method 1 also hides thermal stress, so axial loading is the only extra stress
                ' input.
                LBL_THERM.Visible = False
                DAT_THERM.Visible = False
                UNITS_S_T.Visible = False
                CMD_THERMAL.Visible = False

                LBL_AXIAL.Visible = True
                LBL_AXIAL.Text = "Longitudinal Stress Due To Other Axial Loading:"
                DAT_AXIAL.Visible = True
                UNITS_S_A.Visible = True

                LBL_IFIN.Visible = False
                DAT_IFIN.Visible = False
                CMD_IFIN.Visible = False
                LBL_OUTPLANE.Visible = False
                DAT_OUTPLANE.Visible = False
                UNITS_M1.Visible = False
                LBL_INPLANE.Visible = False
                DAT_INPLANE.Visible = False
                UNIT_LST_MUS.Visible = False
                LBL_TORSION.Visible = False
                DAT_TORSION.Visible = False
                UNITS_M2.Visible = False
                LBL_IFOUT.Visible = False
                DAT_IFOUT.Visible = False
                CMD_IFOUT.Visible = False

            Case 2 'ASME CODE CASE 2557
                With LST_DUR
                    .Items.Clear()
                    .Items.Add(New FNCT_LIST.LISTITEM("Long Duration", 0&))
                    .Items.Add(New FNCT_LIST.LISTITEM("Occasional Short Duration", 1&))
                End With

                LBL_THERM.Visible = True
                DAT_THERM.Visible = True
                UNITS_S_T.Visible = True
                ' Thermal stress is typed in directly here, because the button that runs
                ' Calc_Thermal is hidden under this method.
                CMD_THERMAL.Visible = False

                LBL_AXIAL.Visible = True
                LBL_AXIAL.Text = "Longitudinal Stress Due To Other Axial Loading:"
                DAT_AXIAL.Visible = True
                UNITS_S_A.Visible = True

                ' Only method 2 shows the intensification factors, moments and torsion.
                LBL_IFIN.Visible = True
                DAT_IFIN.Visible = True
                CMD_IFIN.Visible = True
                LBL_OUTPLANE.Visible = True
                DAT_OUTPLANE.Visible = True
                UNITS_M1.Visible = True
                LBL_INPLANE.Visible = True
                DAT_INPLANE.Visible = True
                UNIT_LST_MUS.Visible = True
                LBL_TORSION.Visible = True
                DAT_TORSION.Visible = True
                UNITS_M2.Visible = True
                LBL_IFOUT.Visible = True
                DAT_IFOUT.Visible = True
                CMD_IFOUT.Visible = True

        End Select

        ' Runs after the visibility changes, whatever method was picked.
        Clear_Form()

    End Sub

    Private Sub UNIT_LST_MUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_MUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_SMYSUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_SMYSUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Handler for a unit list not declared in this part of the class; it keeps the same
    ''' Enter-to-calculate behaviour.
    ''' </summary>
    Private Sub UNIT_LST_SUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_SUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = 13 Then CK_Calc()
    End Sub

    Private Sub CMD_SMYS_Click(sender As Object, e As EventArgs) Handles CMD_SMYS.Click
        ' The current value and unit go to the SelectData dialog through shared SET_SELECT_
        ' variables, and the results come back through the same variables.
        SET_SELECT_VAL = DAT_SMYS.Text
        SET_SELECT_UNIT = UNIT_LST_SMYSUS.Text
        SET_SELECT_STYLE = 2
        SelectData.ShowDialog()

        ' A nonzero APP_CANCEL means the dialog was dismissed, so the field, its unit and the
        ' result stay unchanged.
        If APP_CANCEL <> 0 Then Exit Sub
        DAT_SMYS.Text = SET_SELECT_VAL
        ' The unit is matched by text in the list, then the result is recalculated.
        Set_List(UNIT_LST_SMYSUS, SET_SELECT_UNIT)
        CK_Calc()
    End Sub

    Private Sub CMD_THERMAL_Click(sender As Object, e As EventArgs) Handles CMD_THERMAL.Click
        Calc_Thermal()
    End Sub

    Private Sub CMD_BEND_Click(sender As Object, e As EventArgs) Handles CMD_BEND.Click
        Calc_Bending()
    End Sub

    Private Sub CMD_HOOP_Click(sender As Object, e As EventArgs) Handles CMD_HOOP.Click
        Calc_Hoop(-1)
    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Clear_Form runs before CALC_OK is set and Calculate is called.
        Clear_Form()
        CALC_OK = 1
        Calculate()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' Cancel sets the flag to 1 and closes without the save prompt.
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(sender As Object, e As EventArgs) Handles CMD_CLOSE.Click
        ' The save prompt appears only when a file is named and CHANGED is nonzero.
        If (FILENAME <> "") And (CHANGED <> 0) Then
            ' Yes saves to the current file and then closes, No closes without saving, and Cancel
            ' keeps the form open.
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If

        ' Reached after a save, after No, or when there was nothing to prompt for.
        CANCEL_OK = 0
        Me.Close()
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        ' The form's own name selects its help document.
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' On a successful open CALC_OK is reset, Clear_Form runs, and the caption shows FILENAME
        ' in lower case as it stands after Get_File.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = True Then

            CALC_OK = 0
            Clear_Form()
            CHANGED = False
            Me.Text = "Total Pipe Stress - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()

        ' Printing only goes ahead when the print setup dialog was not cancelled.
        If APP_CANCEL <> 0 Then Exit Sub
        Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the save dialog is abandoned; otherwise the data is
        ' written to FILENAME and the caption is updated.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub
        Save_Data(FILENAME)
        Me.Text = "Total Pipe Stress - " & LCase(FILENAME) & "..."
    End Sub

    Private Sub CalcTotalStress_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus starts on the method list because the method decides which other inputs are
        ' visible.
        LST_METHOD.Focus()
    End Sub

    Private Sub LST_DUR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_DUR.SelectedIndexChanged
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Returns 1 when the version tag is known and the file was read, 0 for "CANCEL" and -1 for an
    ''' unknown tag; for example, a file tagged "GC50_LON" goes to Get_GC50 and returns 1.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = 0

        Select Case ver_str

            Case VER_NO
                Get_GC60(filename)

            Case "GC50_LON" 'Format prior to Issue 6.0, imports from V5
                Get_GC50(filename)

            Case "CANCEL"
                Exit Function

            ' An unknown version reads nothing.
            Case Else
                File_Router = -1
                Exit Function

        End Select

        ' Reached only after one of the two readers has run.
        File_Router = 1

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new, separate instance of this form is handed to Open_Duplicate_Form together with the
        ' current one.
        Dim DUP_FORM As New CalcTotalStress
        Open_Duplicate_Form(Me, DUP_FORM)
    End Sub

End Class
