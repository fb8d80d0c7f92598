Option Strict Off
Option Explicit On

Module FNCT_NET

    ''' <summary>
    ''' Returns 1 if InternetCheckConnection can force a connection to HOST, otherwise 0, with a
    ''' message only when VERBOSE is nonzero.
    ''' </summary>
    Public Function Ck_Inet(ByVal HOST As String, ByVal VERBOSE As Short) As Short

        Dim RES As String
        RES = InternetCheckConnection(HOST, 1, 0)
        Ck_Inet = 1
        If RES = 0 Then
            If VERBOSE Then
                MsgBox("No Internet Connection Available.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            Ck_Inet = 0
        End If

    End Function

End Module
