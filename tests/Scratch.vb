Imports LantaNia
Public Module Scratch
    Public Sub Dump(f As Form, Optional name As String = "dump")
        Dim sb As New System.Text.StringBuilder
        Ui.Run(Sub() DumpC(f, sb))
        sb.AppendLine("MSGS: " & String.Join(vbLf, Ui.Messages))
        System.IO.File.WriteAllText("/tmp/meters/" & name & ".txt", sb.ToString())
    End Sub
    Private Sub DumpC(c As Control, sb As System.Text.StringBuilder)
        For Each k As Control In c.Controls
            If TypeOf k Is TextBox OrElse TypeOf k Is ComboBox OrElse TypeOf k Is Label OrElse TypeOf k Is CheckBox Then sb.AppendLine(k.Name & " = [" & k.Text & "]" & If(k.Enabled, "", " (disabled)"))
            DumpC(k, sb)
        Next
    End Sub
End Module
Public Module Shots
    Public Sub Shot(name As String)
        Threading.Thread.Sleep(300)
        Dim p = Diagnostics.Process.Start("bash", "-c ""xwd -root -display :84 | convert xwd:- /tmp/meters/" & name & ".png""")
        p.WaitForExit()
    End Sub
End Module
