Module FNCT_SOS
    ''' <summary>
    ''' Returns 223 times the square root of K*T/(SG*AIR_TEMP); any T at or below zero returns
    ''' 999999 without computing. Example: K 1.3, T 520 and SG 0.6 give 676/17.3775 = 38.90, whose
    ''' root is 6.237, for a result of about 1391.
    ''' </summary>
    Function Calc_Sonic_GPSA(ByRef K As Single, ByRef T As Single, ByRef SG As Single) As Single

        Const AIR_TEMP As Single = 28.96256

        ' Sonic = 223*SQR(k*T/(SG*AIR_TEMP))

        Select Case T
            Case Is > 0
                Calc_Sonic_GPSA = 223 * ((K * T / (SG * AIR_TEMP)) ^ 0.5)
            Case Else
                Calc_Sonic_GPSA = 999999
        End Select

    End Function

    Function Calc_Sonic(ByRef EQ As Short, ByRef cpcv As Single, ByRef tf As Single, ByRef sg As Single, ByRef p As Single, ByRef zf As Single, ByRef patm As Single, ByRef GP As BASE_PROP, ByRef detail As String, ByRef verbose As Short, Optional ByRef CK_OK As Short = 0) As Single

        '*** THIS FUNCTION IS HERE TO HOLD THE PIECES BECAUSE NO OTHER FORMULA WAS AVAILABLE ***
        Dim speed As Single
        ' EQ 0 uses Calc_Sonic_GPSA and clears detail, while EQ 1 to 3 pass detail on by reference
        ' to the other methods. A negative result from those methods becomes -EQ, so the sign
        ' marks failure and the value names the method. Any other EQ returns 0.
        Select Case EQ
            Case 0
                speed = Calc_Sonic_GPSA(cpcv, tf, sg)
                detail = ""
            Case 1
                speed = Calc_AGA_10_03(p, tf, zf, patm, GP, detail, CK_OK, verbose)
                If speed < 0 Then speed = -1
            Case 2
                speed = Calc_AGA8_17_Speed_Of_Sound(p, tf, zf, patm, GP, detail, CK_OK, verbose)
                If speed < 0 Then speed = -2
            Case 3
                speed = Calc_GERG_08_Speed_Of_Sound(p, tf, zf, patm, GP, detail, CK_OK, verbose)
                If speed < 0 Then speed = -3
        End Select

        Calc_Sonic = speed

    End Function
End Module
