Imports System.Math

Partial Class CalcPipePurge
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives 1 once a known format has been read, 0 for "CANCEL" and -1 for any other string; no
    ''' reader runs in the last two cases.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        Select Case ver_str
            Case VER_NO
                ' The current and "GC60_PPURGE" formats share one reader, which is passed 61 or
                ' 60.
                Get_GC60(filename, 61)
            Case "GC60_PPURGE"
                Get_GC60(filename, 60)
            Case "GC50_PPURGE"
                ' The two older formats share Get_GC50, with Type 0 for GC50 and 1 for GC51.
                Dim Type As Short = 0
                Get_GC50(filename, Type)
            Case "GC51_PPURGE"
                Dim Type As Short = 1
                Get_GC50(filename, Type)
            Case "CANCEL"
                Return 0
            Case Else
                Return -1
        End Select

        Return (1)

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new instance goes to Open_Duplicate_Form together with this form.
        Dim frmne As CalcPipePurge = New CalcPipePurge
        Open_Duplicate_Form(Me, frmne)
    End Sub

End Class
