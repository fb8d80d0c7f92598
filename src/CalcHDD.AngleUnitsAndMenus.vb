Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

Partial Friend Class CalcHDD ' This portion contains calculation modules for the Horizontal Directional Drilling Calculations
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps the bore profile chart for the "not computed" label, so the user sees no chart from
    ''' inputs that have since changed.
    ''' </summary>
    Public Sub Hide_Chart()
        GRF_BORE.Visible = False
        LBL_GRF_NT_COMPUTED.Visible = True
    End Sub

    ''' <summary>
    ''' Adds items only when LIST_TYPE is "ANGLE", in any letter case. Any other type adds nothing,
    ''' although the list is still emptied first when CLEAR_FLAG is nonzero. Both entries carry the
    ''' same value, so conversion depends on the item's text through Calc_Fact_Angle and not on that
    ''' value.
    ''' </summary>
    Public Sub Make_List_Units_Angle(ByRef LST As ComboBox, ByRef LIST_TYPE As String, ByRef CLEAR_FLAG As Short)
        Dim UNIT_NAME As String = ""
        Dim UNIT_VAL As Single = 2100

        If CLEAR_FLAG Then
            LST.Items.Clear()
        End If
        Select Case UCase(LIST_TYPE)
            Case "ANGLE"
                With LST
                    .Items.Add(New LISTITEM("Degrees", UNIT_VAL))
                    .Items.Add(New LISTITEM("Radians", UNIT_VAL))
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Returns the multiplier that turns a value in unit X into radians. For example, 30 degrees ×
    ''' 0.0174532924 ≈ 0.5236 rad. The unit name is upper-cased before the match, but DTYPE is
    ''' matched exactly. An unknown unit or a DTYPE other than "ANGLE" falls back to 1. HV is never
    ''' read.
    ''' </summary>
    Public Function Calc_Fact_Angle(ByRef DTYPE As String, ByRef X As String, Optional ByRef HV As Single = 0) As Single
        Dim UNIT_NAME As String

        Calc_Fact_Angle = 1
        UNIT_NAME = UCase(MakeStr(X))
        Select Case DTYPE
            Case "ANGLE"
                Select Case UNIT_NAME
                    Case "DEGREES"
                        Calc_Fact_Angle = 0.0174532924
                    Case "RADIANS"
                        Calc_Fact_Angle = 1
                End Select
        End Select  ' DTYPE
    End Function

    ''' <summary>
    ''' Only copies the chosen force unit onto its label. Unlike the angle list, a change here does
    ''' not start a recalculation.
    ''' </summary>
    Private Sub UNIT_LST_PULL_FORCE_A_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_FORCEUS.SelectedIndexChanged
        UNITS_FORCE.Text = UNIT_LST_FORCEUS.Text

    End Sub

    ''' <summary>
    ''' The current density and unit travel to the SelectData dialog and back through the shared
    ''' SET_SELECT_ variables, with style 20. If the dialog leaves APP_CANCEL set, the fields keep
    ''' their old values and no recalculation runs.
    ''' </summary>
    Private Sub CMD_SEL_DEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_DEN.Click
        SET_SELECT_VAL = DAT_PIPE_DENSITY.Text
        SET_SELECT_UNIT = UNIT_LST_DENUS.Text
        SET_SELECT_STYLE = 20
        SelectData.ShowDialog()
        If APP_CANCEL Then Exit Sub

        DAT_PIPE_DENSITY.Text = SET_SELECT_VAL
        UNIT_LST_DENUS.Text = SET_SELECT_UNIT

        CK_Calc()
    End Sub


    ''' <summary>
    ''' A new angle unit changes the factor from Calc_Fact_Angle, so the label is updated and the
    ''' results are recalculated.
    ''' </summary>
    Private Sub UNIT_LST_ANGLEUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ANGLEUS.SelectedIndexChanged
        UNITS_EXIT_ANGLE.Text = UNIT_LST_ANGLEUS.Text
        CK_Calc()
    End Sub

    Private Sub CMD_CON_MEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, eventSender)
    End Sub

    ''' <summary>
    ''' The chart and legend are turned white for the capture and then set back to the Control
    ''' colour. The chart is rendered as a JPEG into memory, and a copy of the bitmap read from that
    ''' stream is what goes onto the clipboard.
    ''' </summary>
    Private Sub MENU_COPY_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MENU_COPY_GRF.Click
        Dim img As System.Drawing.Bitmap

        GRF_BORE.BackColor = Color.White
        GRF_BORE.Legends(0).BackColor = Color.White
        Using ms As New IO.MemoryStream
            GRF_BORE.SaveImage(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            Using src As New Drawing.Bitmap(ms)
                img = New Drawing.Bitmap(src)
            End Using
            Clipboard.SetDataObject(img)
        End Using
        GRF_BORE.BackColor = SystemColors.Control
        GRF_BORE.Legends(0).BackColor = SystemColors.Control

        Set_App_Wait(0)
        MsgBox("The Bore Profile Has Been Saved To The Clipboard.", MsgBoxStyle.Information, "LantaNia Message...")
    End Sub

    Private Sub MENU_COPY_STA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MENU_COPY_STA.Click


        Save_To_Clipboard()
    End Sub

    ''' <summary>
    ''' Passes this form and a fresh CalcHDD instance to Open_Duplicate_Form.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MENU_OPEN_DUP.Click
        Dim CALC_NEW As CalcHDD

        CALC_NEW = New CalcHDD
        Open_Duplicate_Form(Me, CALC_NEW)
    End Sub

    ''' <summary>
    ''' File_IO runs with file type 2 and fills FILENAME before the chart is saved as WMF. The same
    ''' white background step as the clipboard copy frames the save.
    ''' </summary>
    Private Sub MENU_SAVE_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MENU_SAVE_GRF.Click
        Dim FILE_TYPE As Single = 2

        GRF_BORE.BackColor = Color.White
        GRF_BORE.Legends(0).BackColor = Color.White
        File_IO(FILE_TYPE, "wmf", FILENAME, "HDD Bore Profile...", 1)
        GRF_BORE.SaveImage(FILENAME, System.Drawing.Imaging.ImageFormat.Wmf)
        GRF_BORE.BackColor = SystemColors.Control
        GRF_BORE.Legends(0).BackColor = SystemColors.Control
    End Sub

    ''' <summary>
    ''' Moves focus to the first control of the tab just opened. Tab 2 has no target, so focus is
    ''' left where it was.
    ''' </summary>
    Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged
        Select Case TB.SelectedIndex
            Case 0
                DAT_LST_OD.Focus()
            Case 1
                DAT_DEPTH.Focus()
            Case 2
            Case 3
                CMD_NEXT4.Focus()
            Case 4
                CMD_NEXT5.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter (key code 13) in any input box triggers CK_Calc. Other keys are handled by
    ''' Form_Key_Press_Clear.
    ''' </summary>
    Private Sub DAT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.KeyPress, DAT_POISSON.KeyPress, DAT_PIPE_DENSITY.KeyPress, DAT_INTERVAL.KeyPress, DAT_MODULUS.KeyPress, DAT_DEPTH.KeyPress, DAT_OBST_LENGTH.KeyPress, DAT_SLURRY_COEFF.KeyPress, DAT_OBST_LOW_ELV.KeyPress, DAT_SLURRY_DENSITY.KeyPress, DAT_SOIL_COEFF.KeyPress, DAT_RADIUS.KeyPress, DAT_ENTRY_LENGTH.KeyPress, DAT_EXIT_ANGLE.KeyPress, DAT_ENTRY_ANGLE.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter, DAT_POISSON.Enter, DAT_PIPE_DENSITY.Enter, DAT_INTERVAL.Enter, DAT_MODULUS.Enter, DAT_DEPTH.Enter, DAT_OBST_LENGTH.Enter, DAT_SLURRY_COEFF.Enter, DAT_OBST_LOW_ELV.Enter, DAT_SLURRY_DENSITY.Enter, DAT_SOIL_COEFF.Enter, DAT_RADIUS.Enter, DAT_ENTRY_LENGTH.Enter, DAT_EXIT_ANGLE.Enter, DAT_ENTRY_ANGLE.Enter
        Form_Got_Focus(eventSender)
    End Sub

    ''' <summary>
    ''' Any edit to an editable input clears the form's results. Read-only boxes skip this, so
    ''' filling them does not wipe the output. ReadOnly is read late-bound from the sender.
    ''' </summary>
    Private Sub DAT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.TextChanged, DAT_POISSON.TextChanged, DAT_PIPE_DENSITY.TextChanged, DAT_INTERVAL.TextChanged, DAT_MODULUS.TextChanged, DAT_DEPTH.TextChanged, DAT_OBST_LENGTH.TextChanged, DAT_SLURRY_COEFF.TextChanged, DAT_OBST_LOW_ELV.TextChanged, DAT_SLURRY_DENSITY.TextChanged, DAT_SOIL_COEFF.TextChanged, DAT_RADIUS.TextChanged, DAT_ENTRY_LENGTH.TextChanged, DAT_EXIT_ANGLE.TextChanged, DAT_ENTRY_ANGLE.TextChanged
        If Not eventSender.ReadOnly Then Clear_Form()
    End Sub
    ''' <summary>
    ''' Gives the unit lists the same Enter-to-calculate behaviour as the text inputs.
    ''' </summary>
    Private Sub UNIT_LST_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.KeyPress, UNIT_LST_SUS.KeyPress, UNIT_LST_ZUS.KeyPress, UNIT_LST_DENUS.KeyPress, UNIT_LST_DENUS2.KeyPress, UNIT_LST_FORCEUS.KeyPress, UNIT_LST_RADIUS.KeyPress, UNIT_LST_ANGLEUS.KeyPress, UNIT_LST_LUS.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub


    ''' <summary>
    ''' Returns 1 after loading a file whose tag matches CALC_VERNO, 0 for "CANCEL", and -1 for any
    ''' other tag, so the caller can tell a file that belongs to another form.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short
        File_Router = 0

        Select Case ver_str
            Case CALC_VERNO
                Get_GC60(filename)
                File_Router = 1
            Case "CANCEL"
            Case Else
                File_Router = -1
        End Select
    End Function

End Class
