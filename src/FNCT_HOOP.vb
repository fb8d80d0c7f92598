Module FNCT_HOOP


    'Subroutine To Calculate The Design Stress...
    Public Sub Calc_SDesign(ByRef CALC_VAR As String, ByRef D As Single, ByRef T As Single, ByRef S As Single, ByRef P As Single, ByRef FET As Single)

        Select Case CALC_VAR
            Case "D"
                ' Each case rearranges P = 2·S·T·FET/D for the named unknown; S 35000, T 0.25, D
                ' 10 and FET 0.72 give P = 1260.
                D = 2 * S * T / P * FET


            Case "T"
                T = P * D / (2 * S * FET)


            Case "S"
                S = P * D / (2 * T * FET)


            Case "P"
                P = 2 * S * T / D * FET

        End Select

    End Sub


    'Subroutine To Calculate The Pressure...
    Public Sub Calc_PDesign(ByRef CALC_VAR As String, ByRef D As Single, ByRef T As Single, ByRef S As Single, ByRef P As Single, ByRef FET As Single)

        Select Case CALC_VAR
            Case "D"
                ' Same solver with D − T in place of D, so P = 2·S·T·FET/(D − T); the same inputs
                ' give P ≈ 1292.3.
                D = 2 * S * T * FET / P + T


            Case "T"
                T = D / (1 + 2 * S * FET / P)


            Case "S"
                S = P * (D - T) / (2 * T * FET)


            Case "P"
                P = 2 * S * T / (D - T) * FET

        End Select

    End Sub

End Module
