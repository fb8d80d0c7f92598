Partial Class CalcRelief
    Inherits System.Windows.Forms.Form

    Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO.Click
        Dim CUR_PROP_INDEX As Short

        ' A result of -1 means the selected code has no data, so only a real index is passed to
        ' Show_Device.
        CUR_PROP_INDEX = FNCT_LIST.Get_List_Itemdata(LST_ST)

        If CUR_PROP_INDEX <> -1 Then
            Call FNCT_APP.Show_Device(6, 0, CUR_PROP_INDEX, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", vbExclamation + vbOKOnly, "LantaNia Warning...")
        End If

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

        ' The save and the new title happen only when File_IO does not return "CANCEL"; FILENAME
        ' then serves as both the save target and the title text.
        If (FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL") Then

            Call Save_Data(FILENAME)
            Me.Text = ("Relief Valve Values - " & LCase(FILENAME) & "...")

        End If

    End Sub

    Private Sub CMD_SEL_RV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_RV.Click


        ' The shared selection values tell SelectDevice how to open and which code to start on;
        ' the dialog reports back through DEV_SELECT_LAST_CODE and APP_CANCEL.
        DEV_SELECT_STYLE = 1
        DEV_SELECT_LAST_CODE = LST_ST.Text

        SelectDevice.ShowDialog()
        ' The list changes only when APP_CANCEL is 0, so a cancelled dialog leaves the current
        ' code as it was.
        If APP_CANCEL = 0 Then
            FNCT_LIST.Set_List(LST_ST, DEV_SELECT_LAST_CODE)
        End If


    End Sub

    Private Sub CalcRelief_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LST_ST.Focus()
    End Sub

    Private Sub MENU_CALC_TABLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CALC_TABLE.Click

        ' Old values are cleared first, so a failed calculation doesn't leave stale results on
        ' screen.
        Call Clear_Form()

        CALC_OK = 1

        Call Calculate(0, 1)

    End Sub

    Private Sub CMD_CON_MEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click


        Call FNCT_FORMS.Show_Context_Menu(Me.CON_MEN, sender)

    End Sub
    ''' <summary>
    ''' Returns 1 after a known version is loaded, 0 for "CANCEL" and -1 for an unknown tag; for
    ''' example, "GC61_RLF" goes to Get_GC60 with 61 and returns 1.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        File_Router = 0

        Select Case ver_str

            Case VER_NO
                Call Get_GC60(filename, 62)
            Case "GC61_RLF"
                Call Get_GC60(filename, 61)
            Case "GC60_RLF"
                Call Get_GC60(filename, 60)
            Case "GC50_RLF"
                Call Get_GC50(filename)
            Case "GC40_RLF"
                Call Get_GC40(filename)
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function

        End Select

        File_Router = 1

    End Function
    Private Sub MENU_OPEN_DUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new CalcRelief instance is handed over so the duplicate gets its own state.
        Dim frm As New CalcRelief
        Call FNCT_FORMS.Open_Duplicate_Form(Me, frm)
    End Sub

    ''' <summary>
    ''' Returns the list item data (the property index) and enables the set-pressure label, box and
    ''' units only when that entry's EQ is 20.
    ''' </summary>
    Private Function Set_Pressure() As Long


        Set_Pressure = FNCT_LIST.Get_List_Itemdata(Me.LST_ST)

        If Set_Pressure > -1 AndAlso FNCT_PROP.RLF(Set_Pressure).EQ = 20 Then

            LBL_SETP.Enabled = True
            DAT_SETP.Enabled = True
            UNITS_SETP.Enabled = True

        Else

            LBL_SETP.Enabled = False
            DAT_SETP.Enabled = False
            UNITS_SETP.Enabled = False

        End If

    End Function

End Class
