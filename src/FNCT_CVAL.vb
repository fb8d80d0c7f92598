Module FNCT_CVAL
    ''' <summary>
    ''' Declares the ANSI Windows profile reader that Set_Intl uses to fetch the regional
    ''' separators; nSize is the buffer length, including the terminating null.
    ''' </summary>
    Public Declare Function GetProfileString& Lib "kernel32" _
            Alias "GetProfileStringA" _
            ( _
            ByVal lpAppName$, _
            ByVal lpKeyName$, _
            ByVal lpDefault$, _
            ByVal lpReturnedString$, _
            ByVal nSize% _
            )
    ''' <summary>
    ''' True only when Set_Intl finds a thousands separator other than "," or a decimal separator
    ''' other than "."; while False, both converters leave the text in standard form.
    ''' </summary>
    Public INTL As Short
    Public THOUSAND_SYM As String = ""
    Public DECIMAL_SYM As String = ""
    Function CVal(ByVal S As String) As Double
        '**************************************************************************
        'a convert function that will return a double value for internationalised
        'strings or standard strings it is based on the intsetting.
        '**************************************************************************
        Dim CH As Short, T As Double, P As Short
        ' Val reads only standard format and stops at the first non-numeric character, so "12.5%"
        ' gives Val("12.5") * 0.01 = 0.125.
        If Not INTL Then

            T = 0
            P = InStr(1, S, "%")
            If P Then
                T = Val(Left(S, P - 1)) * 0.01
            Else
                T = Val(S)
            End If
            CVal = T
        Else
            On Error Resume Next
            CH = Len(S)
            ' Removing a separator shifts the rest of the string left, so the next search starts
            ' again at P; "1.234.567,5" with "." as thousands becomes "1234567,5".
            P = InStr(1, S, THOUSAND_SYM)
            Do While P
                S = Left(S, P - 1) & Mid(S, P + 1)
                If P < CH Then
                    P = InStr(P, S, THOUSAND_SYM)
                Else
                    P = 0
                End If
            Loop

            ' Only the first decimal mark is swapped for ".", so "1234567,5" becomes "1234567.5"
            ' and Val can read it.
            P = InStr(1, S, DECIMAL_SYM)
            If P Then
                Mid(S, P, 1) = "."
            End If
            T = 0
            P = InStr(1, S, "%")
            If P Then
                T = Val(Left(S, P - 1)) * 0.01
            Else
                T = Val(S)
            End If
            CVal = T
            On Error GoTo 0
        End If
    End Function
    ''' <summary>
    ''' Applies the same separator normalisation as CVal but returns text, keeping any percent sign.
    ''' </summary>
    Function Cval_Str(ByVal S As String) As String

        On Error Resume Next

        Dim CH As Short, P As Short
        Cval_Str = S
        If INTL Then
            CH = Len(Cval_Str)
            P = InStr(1, Cval_Str, THOUSAND_SYM)
            Do While P
                Cval_Str = Left(Cval_Str, P - 1) & Mid(Cval_Str, P + 1)
                If P < CH Then
                    P = InStr(P, Cval_Str, THOUSAND_SYM)
                Else
                    P = 0
                End If
            Loop

            P = InStr(1, Cval_Str, DECIMAL_SYM)
            If P Then
                Mid(Cval_Str, P, 1) = "."
            End If
        End If

        On Error GoTo 0
    End Function

    Sub Set_Intl()


        Dim buf As String
        buf = FNCT_APP.Init_Str(2)

        INTL = False
        ' A size of 2 leaves room for one separator character plus the null, and only Chars(0) is
        ' kept.
        Call GetProfileString("intl", "sthousand", ",", buf, 2)
        THOUSAND_SYM = buf.Chars(0)
        If THOUSAND_SYM <> "," Then INTL = True
        Call GetProfileString("intl", "sdecimal", ".", buf, 2)
        DECIMAL_SYM = buf.Chars(0)

        If DECIMAL_SYM <> "." Then INTL = True

    End Sub


End Module
