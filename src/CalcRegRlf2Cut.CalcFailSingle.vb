Imports System.IO 'File I/O
Imports System.Data.OleDb 'DataBase i/o

Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ALLOW_EMPTY goes unchanged to every step, and the result is 0 only when all three steps
    ''' return exactly 0.
    ''' </summary>
    Public Function Calc_Fail_Single(ByRef ALLOW_EMPTY As Short) As Short

        Dim Q_IN As Double
        Dim PUS As String = ""
        Dim QUS As String = ""
        Dim PFACT As Single
        Dim P_STAGE_OUT As Single
        Dim Q_FACT As Single
        Dim SUPR As Single
        Dim E_FACT As Single
        Dim Z1 As Single
        Dim EQ_INT As Short
        Dim E_STK As Single
        Dim EQ_STK As Short
        Dim D_INT As Single
        Dim TF As Single
        Dim E_INT As Single
        Dim L_INT As Single
        Dim R_INT As Single
        Calc_Fail_Single = 0
        Dim VERBOSE_OK As Short
        ' VERBOSE_OK is set to 1 before any step runs.
        VERBOSE_OK = 1
        Dim Q_SECOND As Double
        Q_SECOND = 0.0#

        If Calc_Fail_First(Q_IN, P_STAGE_OUT, PUS, PFACT, Q_SECOND, QUS, Q_FACT, E_FACT, Z1, PATM, TF, D_INT, E_INT, L_INT, R_INT, EQ_INT, E_STK, EQ_STK, VERBOSE_OK, ALLOW_EMPTY) = 0 Then
            ' This step runs only when the first one returns 0, and it takes the same locals,
            ' apart from Q_SECOND.
            If Calc_Fail_Second(Q_IN, P_STAGE_OUT, PUS, PFACT, QUS, Q_FACT, E_FACT, Z1, PATM, TF, D_INT, E_INT, L_INT, R_INT, EQ_INT, E_STK, EQ_STK, VERBOSE_OK, ALLOW_EMPTY) = 0 Then
                ' Any nonzero result counts as failure, and the empty Else branch keeps the
                ' default 0.
                If Calc_Normal_Outlet(P_STAGE_OUT, Z1, PATM, TF, D_INT, L_INT, R_INT, E_INT, EQ_INT, ALLOW_EMPTY) <> 0 Then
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
