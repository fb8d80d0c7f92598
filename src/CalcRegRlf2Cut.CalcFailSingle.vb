Imports System.IO 'File I/O
Imports System.Data.OleDb 'DataBase i/o

Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ALLOW_EMPTY goes unchanged to every step, and the result is 0 only when all three steps
    ''' return exactly 0.
    ''' </summary>
    Public Function Calc_Fail_Single(ByRef ALLOW_EMPTY As Short) As Short

        Dim INLETP As Double
        Dim SUPSTR As String = ""
        Dim C_Warning As String = ""
        Dim INLETT As Single
        Dim DP As Single
        Dim FAILP As Single
        Dim SUPR As Single
        Dim FAILT As Single
        Dim OUTLETPR As Single
        Dim W_Aperture As Short
        Dim NumSh As Single
        Dim ShSpc As Short
        Dim INLETPR1 As Single
        Dim OUTLETP As Single
        Dim ORIFICER As Single
        Dim S_MINOR_Orifice As Single
        Dim METERL As Single
        Calc_Fail_Single = 0
        Dim Guage1 As Short
        ' Guage1 is set to 1 before any step runs.
        Guage1 = 1
        Dim INLETPRESS As Double
        INLETPRESS = 0.0#

        If Calc_Fail_First(INLETP, DP, SUPSTR, INLETT, INLETPRESS, C_Warning, FAILP, FAILT, OUTLETPR, PATM, OUTLETP, INLETPR1, ORIFICER, S_MINOR_Orifice, METERL, W_Aperture, NumSh, ShSpc, Guage1, ALLOW_EMPTY) = 0 Then
            ' This step runs only when the first one returns 0, and it takes the same locals,
            ' apart from INLETPRESS.
            If Calc_Fail_Second(INLETP, DP, SUPSTR, INLETT, C_Warning, FAILP, FAILT, OUTLETPR, PATM, OUTLETP, INLETPR1, ORIFICER, S_MINOR_Orifice, METERL, W_Aperture, NumSh, ShSpc, Guage1, ALLOW_EMPTY) = 0 Then
                ' Any nonzero result counts as failure, and the empty Else branch keeps the
                ' default 0.
                If Calc_Normal_Outlet(DP, OUTLETPR, PATM, OUTLETP, INLETPR1, S_MINOR_Orifice, METERL, ORIFICER, W_Aperture, ALLOW_EMPTY) <> 0 Then
                    Calc_Fail_Single = -1
                Else

                End If
            Else
                Calc_Fail_Single = -1
            End If
        Else
            Calc_Fail_Single = -1
        End If

    End Function

End Class
