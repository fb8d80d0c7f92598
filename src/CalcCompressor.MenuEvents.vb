Partial Friend Class CalcCompressor
    Inherits System.Windows.Forms.Form

#Region "CONTEXT MENU EVENTS"

    Private Sub Cmd_Con_Men_Click(sender As System.Object, e As System.EventArgs) _
    Handles CMD_CON_MEN.Click

        FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)

    End Sub

#End Region

#Region "REGULAR MENU EVENTS"

    Private Sub MENU_OPEN_DUP_Click(sender As System.Object, e As System.EventArgs) _
    Handles MENU_OPEN_DUP.Click

        ' Each click builds a separate CalcCompressor, so every copy keeps its own instance
        ' fields.
        Dim NEW_INSTANCE As New CalcCompressor
        ' Both this form and the new instance go to the shared helper, which gets the source
        ' window along with its copy.
        Call FNCT_FORMS.Open_Duplicate_Form(Me, NEW_INSTANCE)

    End Sub

#End Region

End Class
