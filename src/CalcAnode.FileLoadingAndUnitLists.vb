Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcAnode
    Inherits System.Windows.Forms.Form

    ' Saved CALC_ITEM and CALC_ITEM_2 codes, the Tags of the result labels: anode count
    ' (CALC_LBL_NANODE 0) or pipe length (CALC_LBL_LPIPE 1), utilization factor
    ' (CALC_LBL_UFACT 4) or life (CALC_LBL_LIFE 5).
    Private Enum Calculation_Type As Short
        Anode_Count = 0
        Pipe_Length = 1
        Utilization_Factor = 4
        Anode_Life = 5
    End Enum

    ''' <summary>
    ''' The fields are read strictly in the order they were written, so any change to this sequence
    ''' must match the writer. The verno argument is not read here.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, verno As Short)
        'Used by main file to get calculator answers for each file type.
        Dim jj As Short
        Dim XX As Single
        Dim SAVED_CALC_ITEM As Short
        Dim tmp_name As String = ""
        Dim tmp_unit_d As String = ""
        Dim tmp_unit_l As String = ""
        Dim tmp_unit_wt As String = ""
        Dim tmp_idx As Short

        ' With Resume Next, a short or malformed file does not stop the load. A failed Input is
        ' skipped and the variable keeps its previous value, so a missing number can repeat the
        ' one before it in the next box. On Error GoTo 0 further down ends this mode.
        On Error Resume Next


        CALC_OK = 0
        ' FreeFile returns an unused file number, and every Input, LineInput, Notes_IO and
        ' FileClose below must use this same number.
        jj = FreeFile()

        FileOpen(jj, DATAFILE, OpenMode.Input)

        ' The first comma-delimited field is read, then LineInput consumes the rest of that header
        ' line; both are discarded.
        Input(jj, tmp_name)

        tmp_name = LineInput(jj)
        Input(jj, XX)
        Me.DAT_COAT.Text = VB.Format(XX, "0.##########")

        Input(jj, XX)
        Me.DAT_ISOIL.Text = VB.Format(XX, "0.##########")

        Input(jj, XX)
        Me.DAT_LIFE.Text = VB.Format(XX, "0.##########")

        Input(jj, XX)
        Me.DAT_LPIPE.Text = VB.Format(XX, "0.##########")

        Input(jj, XX)
        Me.DAT_RSOIL.Text = VB.Format(XX, "0.##########")

        Input(jj, XX)
        Me.DAT_SPACE.Text = VB.Format(XX, "0.##########")

        Input(jj, XX)
        Me.DAT_UFACT.Text = VB.Format(XX, "0.##########")

        ' Anode diameter, length and weight are kept in locals and written only after FileClose.
        ' Selecting LST_TYPE below can fire LST_TYPE_SelectedIndexChanged, which overwrites these
        ' boxes with catalogue values, so writing them later keeps the file's numbers.
        Dim DAT_DANODE_sng As Single
        Dim DAT_LANODE_sng As Single
        Dim DAT_WEIGHT_sng As Single

        Input(jj, DAT_DANODE_sng)
        Input(jj, DAT_LANODE_sng)
        Input(jj, DAT_WEIGHT_sng)


        ' Orientation is stored in the file as item data, not as the displayed text.
        Input(jj, tmp_idx)
        FNCT_LIST.Set_List_Itemdata(LST_ORIENT, tmp_idx)

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(LST_TYPE, tmp_name)

        Input(jj, tmp_name)
        Me.DAT_LST_NANODE.Text = tmp_name

        Input(jj, tmp_name)
        ' The OD text is copied only when Set_List returns something other than -1.
        If Not FNCT_LIST.Set_List(DAT_LST_OD, tmp_name) = -1 Then
            Me.DAT_LST_OD.Text = tmp_name
        End If

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(UNIT_LST_DUS1, tmp_name)

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(UNIT_LST_EUS1, tmp_name)

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(UNIT_LST_EUS2, tmp_name)

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(UNIT_LST_IUS1, tmp_name)

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(UNIT_LST_IUS2, tmp_name)

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(UNIT_LST_LUS1, tmp_name)

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(UNIT_LST_LUS3, tmp_name)

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(UNIT_LST_RUS, tmp_name)

        Input(jj, tmp_name)
        FNCT_LIST.Set_List(UNIT_LST_TIMEUS, tmp_name)

        ' These anode unit names are held back and applied after the anode values, for the same
        ' reason as the anode values above.
        Input(jj, tmp_unit_d)
        Input(jj, tmp_unit_l)
        Input(jj, tmp_unit_wt)

        ' SAVED_CALC_ITEM is reused for two mode codes. The first picks whether anode count or pipe
        ' length is the calculated field; the second picks utilization factor or life. Any other
        ' value leaves the defaults and calls no Calc_Click.
        Input(jj, SAVED_CALC_ITEM)

        Select Case SAVED_CALC_ITEM
            Case Calculation_Type.Anode_Count
                Calc_Click(CALC_LBL_NANODE, DAT_LST_NANODE)
            Case Calculation_Type.Pipe_Length
                Calc_Click(CALC_LBL_LPIPE, DAT_LPIPE)
        End Select

        Input(jj, SAVED_CALC_ITEM)

        Select Case SAVED_CALC_ITEM
            Case Calculation_Type.Utilization_Factor

                Calc_Click(CALC_LBL_UFACT, DAT_UFACT)
            Case Calculation_Type.Anode_Life
                Calc_Click(CALC_LBL_LIFE, DAT_LIFE)
        End Select

        ' Four header lines come before the notes. Notes_IO reads from the same open file number,
        ' so it must run before FileClose.
        LOCAL_TITLE = LineInput(jj)
        LOCAL_PROJECT = LineInput(jj)
        LOCAL_PREPARED = LineInput(jj)
        LOCAL_REVIEWED = LineInput(jj)
        LOCAL_NOTES = CalcNotes.Notes_IO(jj)
        FileClose(jj)

        DAT_DANODE.Text = VB.Format(DAT_DANODE_sng, "0.##########")
        FNCT_LIST.Set_List(UNIT_LST_DUS2, tmp_unit_d)

        DAT_LANODE.Text = VB.Format(DAT_LANODE_sng, "0.##########")
        FNCT_LIST.Set_List(UNIT_LST_LUS2, tmp_unit_l)

        DAT_WEIGHT.Text = VB.Format(DAT_WEIGHT_sng, "0.##########")
        FNCT_LIST.Set_List(UNIT_LST_WTUS, tmp_unit_wt)

        On Error GoTo 0

        ' Clear_Form runs after error trapping is restored, so its errors are not silently
        ' skipped.
        Clear_Form()
    End Sub

    ''' <summary>
    ''' The item data of the selected type indexes FNCT_PROP.ANODE. Unit combos are set to the
    ''' catalogue units first, then the raw catalogue values are written. The boxes therefore end up
    ''' holding catalogue numbers in the units just selected, even if the unit handlers converted
    ''' them in between.
    ''' </summary>
    Private Sub LST_TYPE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_TYPE.SelectedIndexChanged

        Dim ln_str As String
        Dim ln_i As Short
        Dim ln_sng As Single
        Dim ln_sng1 As Single
        Dim ln_sng2 As Single

        ln_i = FNCT_LIST.Get_List_Itemdata(LST_TYPE)
        ln_str = FNCT_APP.MakeStr(FNCT_PROP.ANODE(ln_i).DUS)
        FNCT_LIST.Set_List(UNIT_LST_DUS2, ln_str)

        ln_str = FNCT_APP.MakeStr(FNCT_PROP.ANODE(ln_i).LUS)
        FNCT_LIST.Set_List(UNIT_LST_LUS2, ln_str)

        ln_str = FNCT_APP.MakeStr(FNCT_PROP.ANODE(ln_i).WTUS)
        FNCT_LIST.Set_List(UNIT_LST_WTUS, ln_str)

        ln_sng = FNCT_PROP.ANODE(ln_i).D
        ln_sng1 = FNCT_PROP.ANODE(ln_i).L
        ln_sng2 = FNCT_PROP.ANODE(ln_i).WT
        DAT_DANODE.Text = VB.Format(ln_sng, "0.##########")
        DAT_LANODE.Text = VB.Format(ln_sng1, "0.##########")
        DAT_WEIGHT.Text = VB.Format(ln_sng2, "0.##########")
        Call Clear_Form()
    End Sub


    Private Sub UNIT_LST_DUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS1.SelectedIndexChanged
        Clear_Form()
    End Sub

    ''' <summary>
    ''' The diameter is converted only while DAT_DANODE is read-only, that is, while it shows the
    ''' catalogue value; a typed value keeps its number. The result is catalogue D ×
    ''' factor(catalogue unit) / factor(selected unit). For example, D = 4 with factors 1 and 2
    ''' gives 2.
    ''' </summary>
    Private Sub UNIT_LST_DUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS2.SelectedIndexChanged
        Dim ln_d As Single
        Dim ln_x_str As String
        Dim ln_x As Single
        Dim ln_y_str As String
        Dim ln_s As Short

        If DAT_DANODE.ReadOnly = True Then
            ln_s = FNCT_LIST.Get_List_Itemdata(LST_TYPE)
            ln_x = FNCT_PROP.ANODE(ln_s).D
            ln_x_str = FNCT_PROP.ANODE(ln_s).DUS
            ln_y_str = UNIT_LST_DUS2.Text
            ' The conversion always starts from the stored catalogue value, not the box text, so
            ' repeated unit switches do not compound rounding.
            ln_d = ln_x * Calc_Fact("DUS", ln_x_str, 0) / Calc_Fact("DUS", ln_y_str, 0)
            DAT_DANODE.Text = VB.Format(ln_d, FNCT_DEC.DEC(FNCT_DEC.DEC_D).FORMAT_STR)
        End If
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_EUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_EUS1.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_EUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_EUS2.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_IUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_IUS1.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_IUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_IUS2.SelectedIndexChanged
        ' The UNITS_I label follows the unit chosen for this field.
        UNITS_I.Text = UNIT_LST_IUS2.Text
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_LUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_LUS1.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_LUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_LUS2.SelectedIndexChanged
        Dim ln_d As Single
        Dim ln_x_str As String
        Dim ln_x As Single
        Dim ln_y_str As String
        Dim ln_s As Short

        ' This uses the same read-only catalogue conversion as the diameter, with the length L and
        ' the "LUS" factors.
        If DAT_LANODE.ReadOnly = True Then
            ln_s = FNCT_LIST.Get_List_Itemdata(LST_TYPE)
            ln_x = FNCT_PROP.ANODE(ln_s).L
            ln_x_str = FNCT_PROP.ANODE(ln_s).LUS
            ln_y_str = UNIT_LST_LUS2.Text
            ln_d = ln_x * Calc_Fact("LUS", ln_x_str, 0) / Calc_Fact("LUS", ln_y_str, 0)
            DAT_LANODE.Text = VB.Format(ln_d, FNCT_DEC.DEC(FNCT_DEC.DEC_D).FORMAT_STR)
        End If
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_LUS3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_LUS3.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_RUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_RUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_TIMEUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TIMEUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_WTUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_WTUS.SelectedIndexChanged
        Dim ln_wt As Single
        Dim ln_x_str As String
        Dim ln_x As Single
        Dim ln_y_str As String
        Dim ln_s As Short

        ' This uses the same read-only catalogue conversion for weight, with the "WTUS" factors
        ' and the weight decimal format.
        If DAT_WEIGHT.ReadOnly = True Then
            ln_s = FNCT_LIST.Get_List_Itemdata(LST_TYPE)
            ln_x = FNCT_PROP.ANODE(ln_s).WT
            ln_x_str = FNCT_PROP.ANODE(ln_s).WTUS
            ln_y_str = UNIT_LST_WTUS.Text
            ln_wt = ln_x * Calc_Fact("WTUS", ln_x_str, 0) / Calc_Fact("WTUS", ln_y_str, 0)
            DAT_WEIGHT.Text = VB.Format(ln_wt, FNCT_DEC.DEC(FNCT_DEC.DEC_W).FORMAT_STR)
        End If
        Call Clear_Form()
    End Sub

    Private Sub DAT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        DAT_ISOIL.TextChanged, _
        DAT_COAT.TextChanged, _
        DAT_RSOIL.TextChanged, _
        DAT_LPIPE.TextChanged, _
        DAT_SPACE.TextChanged, _
        DAT_UFACT.TextChanged, _
        DAT_LIFE.TextChanged, _
        DAT_DANODE.TextChanged, _
        DAT_LANODE.TextChanged, _
        DAT_WEIGHT.TextChanged

        ' ReadOnly is resolved late-bound on the sender. Programmatic writes into read-only
        ' catalogue boxes skip Clear_Form here; their unit handlers call it themselves.
        If Not sender.ReadOnly Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_PIPE_INFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PIPE_INFO.Click

        Dim jj As Short
        Dim ddd As String

        ddd = DAT_LST_OD.Text


        ' Get_Pipe_Idx returning -1 means the OD text matched no pipe, and the warning is shown
        ' instead of a data sheet.
        jj = FNCT_PROP.Get_Pipe_Idx(ddd)

        If Not jj = -1 Then
            FNCT_APP.Show_Device(0, 0, jj, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CalcAnode_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus starts on the orientation list, the first choice in the inputs.
        LST_ORIENT.Focus()
    End Sub

    Private Sub CMD_ANO_INFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ANO_INFO.Click

        Dim lll As Short

        ' An item data value of -1 for the anode type is treated as no data sheet available.
        lll = FNCT_LIST.Get_List_Itemdata(LST_TYPE)


        If Not lll = -1 Then
            FNCT_APP.Show_Device(FNCT_PROP.TIDX_ANODE, 0, lll, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub DAT_LST_OD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_LST_OD.SelectedIndexChanged

        Dim tmp_str As String
        Dim ln_od_sng As Single
        Dim ln_wt_sng As Single
        Dim ln_id_sng As Single
        Dim ln_rough_sng As Single
        Dim ln_eff_sng As Single
        Dim ln_smys_sng As Single


        tmp_str = DAT_LST_OD.Text
        FNCT_PROP.Find_D(tmp_str, ln_od_sng, ln_wt_sng, ln_id_sng, ln_rough_sng, ln_eff_sng, ln_smys_sng)

        Call Clear_Form()
    End Sub

    Private Sub DAT_LST_OD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_LST_OD.TextChanged
        ' Typed OD text, not only list selections, also triggers Clear_Form.
        Clear_Form()
    End Sub


    Private Sub CMD_SEL_RSOIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_RSOIL.Click
        ' The unit and data style are passed to the SelectData dialog through shared globals, and
        ' the unit is copied back even when the dialog is cancelled. The value is applied and
        ' CK_Calc runs only when APP_CANCEL is False.
        SET_SELECT_UNIT = UNIT_LST_RUS.Text
        SET_SELECT_STYLE = SET_SOIL_R
        SelectData.ShowDialog()
        UNIT_LST_RUS.Text = SET_SELECT_UNIT
        If APP_CANCEL = False Then
            DAT_RSOIL.Text = SET_SELECT_VAL
            CK_Calc()
        End If
    End Sub


    ''' <summary>
    ''' This returns 1 after a file with a matching version is loaded, 0 for "CANCEL", and -1 for
    ''' any other version string. For example, "GC60_ANO" loads the file and returns 1.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short

        File_Router = 0

        Select Case ver_str
            Case VER_NO
                Get_GC60(filename, 60)
            Case "CANCEL"
                Return 0
            Case Else
                Return -1
        End Select

        Return 1

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        ' The context menu is shown against the button that was clicked.
        FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A fresh CalcAnode is created and handed, with this form as the source, to
        ' Open_Duplicate_Form.
        Dim cal As New CalcAnode
        FNCT_FORMS.Open_Duplicate_Form(Me, cal)
    End Sub
End Class
