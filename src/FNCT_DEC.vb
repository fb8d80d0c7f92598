Module FNCT_DEC

    ''' <summary>
    ''' CNT is a digit count, and FORMAT_STR is the format string Set_Dec builds from it.
    ''' </summary>
    Public Structure DEC_DAT
        Dim CNT As Short
        Dim FORMAT_STR As String
    End Structure

    ''' <summary>
    ''' Set_Default_Dec sets neither the count nor the format string for slots 1 to 18.
    ''' </summary>
    Public Const DEC_D As Short = 1
    Public Const DEC_E As Short = 2
    Public Const DEC_Z As Short = 3
    Public Const DEC_U As Short = 4
    Public Const DEC_X As Short = 5
    Public Const DEC_Q As Short = 6
    Public Const DEC_GEN As Short = 7
    Public Const DEC_HV As Short = 8
    Public Const DEC_L As Short = 9
    Public Const DEC_P As Short = 10
    Public Const DEC_R As Short = 11
    Public Const DEC_SG As Short = 12
    Public Const DEC_TMP As Short = 13
    Public Const DEC_VEL As Short = 14
    Public Const DEC_MU As Short = 15
    Public Const DEC_VOL As Short = 16
    Public Const DEC_W As Short = 17
    Public Const DEC_ZF As Short = 18

    ''' <summary>
    ''' Every slot from 31 to 50 has a DEC_DFLT_ count except DEC_IDX_FPM, whose 3 is written
    ''' inline.
    ''' </summary>
    Public Const DEC_JT As Short = 31
    Public Const DEC_RHO As Short = 32
    Public Const DEC_SIG As Short = 33
    Public Const DEC_TIM As Short = 34
    Public Const DEC_PCT As Short = 35
    Public Const DEC_USD As Short = 36
    Public Const DEC_ADJ As Short = 37
    Public Const DEC_PRM As Short = 38
    Public Const DEC_SF As Short = 39
    Public Const DEC_C As Short = 40
    Public Const DEC_DF As Short = 41
    Public Const DEC_RE As Short = 42
    Public Const DEC_EXP As Short = 43
    Public Const DEC_A As Short = 44
    Public Const DEC_IDX_FPM As Short = 45
    Public Const DEC_I As Short = 46
    Public Const DEC_OHM As Short = 47
    Public Const DEC_WOB As Short = 48
    Public Const DEC_VLT As Short = 49
    Public Const DEC_PWT As Short = 50

    Public Const DEC_DFLT_JT As Short = 6
    Public Const DEC_DFLT_RHO As Short = 3
    Public Const DEC_DFLT_SIG As Short = 0
    Public Const DEC_DFLT_TIM As Short = 2
    Public Const DEC_DFLT_PCT As Short = 2
    Public Const DEC_DFLT_USD As Short = 2
    Public Const DEC_DFLT_ADJ As Short = 3
    Public Const DEC_DFLT_PRM As Short = 5
    Public Const DEC_DFLT_SF As Short = 3
    Public Const DEC_DFLT_C As Short = 3
    Public Const DEC_DFLT_DF As Short = 2
    Public Const DEC_DFLT_RE As Short = 0
    Public Const DEC_DFLT_EXP As Short = 2
    Public Const DEC_DFLT_A As Short = 3
    Public Const DEC_DFLT_I As Short = 2
    Public Const DEC_DFLT_OHM As Short = 0
    Public Const DEC_DFLT_WOB As Short = 0
    Public Const DEC_DFLT_VLT As Short = 2
    Public Const DEC_DFLT_PWT As Short = 1

    ''' <summary>
    ''' Each # is an optional digit, so this shows up to ten decimals and drops trailing zeros.
    ''' </summary>
    Public Const DEC_FRMT_STR As String = "0.##########"

    ''' <summary>
    ''' The array has 101 slots, indices 0 to 100.
    ''' </summary>
    Public DEC(100) As DEC_DAT        ' Array of decimal places
    Public NEW_DEC As Short          ' User selected decimal places

    ' Adjust the format string for decimal places
    ' Param 1 = Number of decimal places
    ' Returns string of format (0.000000)

    Public Function Set_Dec(ByRef DEC_CNT As Short) As String

        ' StrDup fails on a negative count. The assignment is then skipped and Nothing is
        ' returned.
        On Error Resume Next

        ' A count of 3 gives "0.000", so 12.5 shows as "12.500". A count of 0 gives "0", which
        ' rounds to a whole number.
        If (DEC_CNT <> 0) Then
            Set_Dec = "0." & StrDup(DEC_CNT, "0")
        Else
            Set_Dec = "0"
        End If

        On Error GoTo 0

    End Function

    ' SUBROUTINE:   Set_Default_Dec
    ' DESCRIPTION:  Sets default values for decimal places
    ' PARAMETERS:   None
    ' RETURNS:      None

    Public Sub Set_Default_Dec()

        DEC(DEC_JT).CNT = DEC_DFLT_JT
        DEC(DEC_RHO).CNT = DEC_DFLT_RHO
        DEC(DEC_SIG).CNT = DEC_DFLT_SIG
        DEC(DEC_TIM).CNT = DEC_DFLT_TIM
        DEC(DEC_PCT).CNT = DEC_DFLT_PCT
        DEC(DEC_USD).CNT = DEC_DFLT_USD
        DEC(DEC_ADJ).CNT = DEC_DFLT_ADJ
        DEC(DEC_PRM).CNT = DEC_DFLT_PRM
        DEC(DEC_SF).CNT = DEC_DFLT_SF
        DEC(DEC_C).CNT = DEC_DFLT_C
        DEC(DEC_DF).CNT = DEC_DFLT_DF
        DEC(DEC_RE).CNT = DEC_DFLT_RE
        DEC(DEC_EXP).CNT = DEC_DFLT_EXP
        DEC(DEC_A).CNT = DEC_DFLT_A
        DEC(DEC_IDX_FPM).CNT = 3
        DEC(DEC_I).CNT = DEC_DFLT_I
        DEC(DEC_OHM).CNT = DEC_DFLT_OHM
        DEC(DEC_WOB).CNT = DEC_DFLT_WOB
        DEC(DEC_VLT).CNT = DEC_DFLT_VLT
        DEC(DEC_PWT).CNT = DEC_DFLT_PWT

        Dim I As Short
        ' Slots 30 and 51 to 100 still have a CNT of 0 here, so they get "0". Slots below 30 are
        ' not touched.
        For I = 30 To DEC.Length - 1
            DEC(I).FORMAT_STR = Set_Dec(DEC(I).CNT)
        Next

    End Sub

End Module
