Partial Module FNCT_GERG_08

    ''' <summary>
    ''' Fills C_IK group by group. Rows that share a term layout are written in the same loop, so a
    ''' change to that loop changes every row in the group.
    ''' </summary>
    Private Sub Set_C_Single()
        ' No later line writes the leading terms of any row, so this clearing is what gives them
        ' their zero value. It also resets the columns past a row's last term, such as row 3
        ' columns 23 and 24, when the table is refilled.
        For i As Short = 1 To 21
            For j As Short = 1 To 24
                C_IK(i, j) = 0
            Next
        Next

        ' Rows 1, 2 and 4 share one 24-term layout. Terms 1-6 stay 0, terms 7-12 get 1, 13-17 get
        ' 2, 18-20 get 3 and 21-24 get 6.
        For j As Short = 7 To 12
            For i As Short = 1 To 2
                C_IK(i, j) = 1
            Next
            C_IK(4, j) = 1
        Next
        For j As Short = 13 To 17
            For i As Short = 1 To 2
                C_IK(i, j) = 2
            Next
            C_IK(4, j) = 2
        Next
        For j As Short = 18 To 20
            For i As Short = 1 To 2
                C_IK(i, j) = 3
            Next
            C_IK(4, j) = 3
        Next
        For j As Short = 21 To 24
            For i As Short = 1 To 2
                C_IK(i, j) = 6
            Next
            C_IK(4, j) = 6
        Next

        ' Row 3 has its own 22-term layout, and here the loop variable i is the term (column)
        ' index, not the row. Terms 1-4 stay 0.
        For i As Short = 5 To 10
            C_IK(3, i) = 1
        Next
        For i As Short = 11 To 12
            C_IK(3, i) = 2
        Next
        For i As Short = 13 To 17
            C_IK(3, i) = 3
        Next
        For i As Short = 18 To 20
            C_IK(3, i) = 5
        Next
        For i As Short = 21 To 22
            C_IK(3, i) = 6
        Next

        ' Rows 5-14, 16, 17, 19 and 21 share a 12-term layout. Terms 1-6 stay 0, then terms 7-8,
        ' 9-10 and 11-12 get 1, 2 and 3. Row 15 is skipped here and gets its own values below.
        For j As Short = 7 To 8
            For i As Short = 5 To 14
                C_IK(i, j) = 1
            Next
            For i As Short = 16 To 17
                C_IK(i, j) = 1
            Next
            C_IK(19, j) = 1
            C_IK(21, j) = 1
        Next
        For j As Short = 9 To 10
            For i As Short = 5 To 14
                C_IK(i, j) = 2
            Next
            For i As Short = 16 To 17
                C_IK(i, j) = 2
            Next
            C_IK(19, j) = 2
            C_IK(21, j) = 2
        Next
        For j As Short = 11 To 12
            For i As Short = 5 To 14
                C_IK(i, j) = 3
            Next
            For i As Short = 16 To 17
                C_IK(i, j) = 3
            Next
            C_IK(19, j) = 3
            C_IK(21, j) = 3
        Next

        ' Row 15 uses 14 terms. Terms 1-5 stay 0 and term 14 alone gets 5.
        For j As Short = 6 To 9
            C_IK(15, j) = 1
        Next
        For j As Short = 10 To 11
            C_IK(15, j) = 2
        Next
        For j As Short = 12 To 13
            C_IK(15, j) = 3
        Next
        C_IK(15, 14) = 5

        ' Row 18 uses 16 terms, and terms 1-7 stay 0.
        For j As Short = 8 To 10
            C_IK(18, j) = 1
        Next
        For j As Short = 11 To 13
            C_IK(18, j) = 2
        Next
        C_IK(18, 14) = 3
        For j As Short = 15 To 16
            C_IK(18, j) = 5
        Next

        ' Row 20 uses 12 terms like the shared group, but the split differs. Terms 1-4 stay 0 and
        ' term 10 alone gets 2.
        For j As Short = 5 To 9
            C_IK(20, j) = 1
        Next
        C_IK(20, 10) = 2
        For j As Short = 11 To 12
            C_IK(20, j) = 3
        Next

    End Sub
    ''' <summary>
    ''' Fills D_IK with the same row groups and term counts as Set_C_Single. Every used term of a
    ''' row gets a value of at least 1, so only unused columns hold 0.
    ''' </summary>
    Private Sub Set_D_Single()

        ' Columns past a row's last term get no value except the zero written here.
        For i As Short = 1 To 21
            For j As Short = 1 To 24
                D_IK(i, j) = 0
            Next
        Next

        ' Rows 1 and 2 hold the 24-term layout. Row 4 repeats it value for value just below, so
        ' any edit must be made in both places.
        For i As Short = 1 To 2
            D_IK(i, 1) = 1
            D_IK(i, 2) = 1
            D_IK(i, 3) = 2
            D_IK(i, 4) = 2
            D_IK(i, 5) = 4
            D_IK(i, 6) = 4
            D_IK(i, 7) = 1
            D_IK(i, 8) = 1
            D_IK(i, 9) = 1
            D_IK(i, 10) = 2
            D_IK(i, 11) = 3
            D_IK(i, 12) = 6
            D_IK(i, 13) = 2
            D_IK(i, 14) = 3
            D_IK(i, 15) = 3
            D_IK(i, 16) = 4
            D_IK(i, 17) = 4
            D_IK(i, 18) = 2
            D_IK(i, 19) = 3
            D_IK(i, 20) = 4
            D_IK(i, 21) = 5
            D_IK(i, 22) = 6
            D_IK(i, 23) = 6
            D_IK(i, 24) = 7
        Next

        D_IK(4, 1) = 1
        D_IK(4, 2) = 1
        D_IK(4, 3) = 2
        D_IK(4, 4) = 2
        D_IK(4, 5) = 4
        D_IK(4, 6) = 4
        D_IK(4, 7) = 1
        D_IK(4, 8) = 1
        D_IK(4, 9) = 1
        D_IK(4, 10) = 2
        D_IK(4, 11) = 3
        D_IK(4, 12) = 6
        D_IK(4, 13) = 2
        D_IK(4, 14) = 3
        D_IK(4, 15) = 3
        D_IK(4, 16) = 4
        D_IK(4, 17) = 4
        D_IK(4, 18) = 2
        D_IK(4, 19) = 3
        D_IK(4, 20) = 4
        D_IK(4, 21) = 5
        D_IK(4, 22) = 6
        D_IK(4, 23) = 6
        D_IK(4, 24) = 7

        ' This is the shared 12-term layout for rows 5-14, 16, 17, 19 and 21. It is written out
        ' four times (two loops and two single rows), and all four copies must stay equal.
        For i As Short = 5 To 14
            D_IK(i, 1) = 1
            D_IK(i, 2) = 1
            D_IK(i, 3) = 1
            D_IK(i, 4) = 2
            D_IK(i, 5) = 3
            D_IK(i, 6) = 7
            D_IK(i, 7) = 2
            D_IK(i, 8) = 5
            D_IK(i, 9) = 1
            D_IK(i, 10) = 4
            D_IK(i, 11) = 3
            D_IK(i, 12) = 4
        Next

        For i As Short = 16 To 17
            D_IK(i, 1) = 1
            D_IK(i, 2) = 1
            D_IK(i, 3) = 1
            D_IK(i, 4) = 2
            D_IK(i, 5) = 3
            D_IK(i, 6) = 7
            D_IK(i, 7) = 2
            D_IK(i, 8) = 5
            D_IK(i, 9) = 1
            D_IK(i, 10) = 4
            D_IK(i, 11) = 3
            D_IK(i, 12) = 4
        Next
        D_IK(19, 1) = 1
        D_IK(19, 2) = 1
        D_IK(19, 3) = 1
        D_IK(19, 4) = 2
        D_IK(19, 5) = 3
        D_IK(19, 6) = 7
        D_IK(19, 7) = 2
        D_IK(19, 8) = 5
        D_IK(19, 9) = 1
        D_IK(19, 10) = 4
        D_IK(19, 11) = 3
        D_IK(19, 12) = 4

        D_IK(21, 1) = 1
        D_IK(21, 2) = 1
        D_IK(21, 3) = 1
        D_IK(21, 4) = 2
        D_IK(21, 5) = 3
        D_IK(21, 6) = 7
        D_IK(21, 7) = 2
        D_IK(21, 8) = 5
        D_IK(21, 9) = 1
        D_IK(21, 10) = 4
        D_IK(21, 11) = 3
        D_IK(21, 12) = 4

        ' Row 3's 22 values line up with the 22 terms that Set_C_Single gives C_IK values.
        D_IK(3, 1) = 1
        D_IK(3, 2) = 1
        D_IK(3, 3) = 2
        D_IK(3, 4) = 3
        D_IK(3, 5) = 3
        D_IK(3, 6) = 3
        D_IK(3, 7) = 4
        D_IK(3, 8) = 5
        D_IK(3, 9) = 6
        D_IK(3, 10) = 6
        D_IK(3, 11) = 1
        D_IK(3, 12) = 4
        D_IK(3, 13) = 1
        D_IK(3, 14) = 1
        D_IK(3, 15) = 3
        D_IK(3, 16) = 3
        D_IK(3, 17) = 4
        D_IK(3, 18) = 5
        D_IK(3, 19) = 5
        D_IK(3, 20) = 5
        D_IK(3, 21) = 5
        D_IK(3, 22) = 5

        ' Row 15 has 14 terms, the same count as in C_IK.
        D_IK(15, 1) = 1
        D_IK(15, 2) = 1
        D_IK(15, 3) = 2
        D_IK(15, 4) = 2
        D_IK(15, 5) = 4
        D_IK(15, 6) = 1
        D_IK(15, 7) = 5
        D_IK(15, 8) = 5
        D_IK(15, 9) = 5
        D_IK(15, 10) = 1
        D_IK(15, 11) = 1
        D_IK(15, 12) = 2
        D_IK(15, 13) = 5
        D_IK(15, 14) = 1

        ' Row 18 has 16 terms, the same count as in C_IK.
        D_IK(18, 1) = 1
        D_IK(18, 2) = 1
        D_IK(18, 3) = 1
        D_IK(18, 4) = 2
        D_IK(18, 5) = 2
        D_IK(18, 6) = 3
        D_IK(18, 7) = 4
        D_IK(18, 8) = 1
        D_IK(18, 9) = 5
        D_IK(18, 10) = 5
        D_IK(18, 11) = 1
        D_IK(18, 12) = 2
        D_IK(18, 13) = 4
        D_IK(18, 14) = 4
        D_IK(18, 15) = 1
        D_IK(18, 16) = 1

        ' Row 20 has 12 terms. Unlike the shared layout, its term 4 is 4, not 2.
        D_IK(20, 1) = 1
        D_IK(20, 2) = 1
        D_IK(20, 3) = 1
        D_IK(20, 4) = 4
        D_IK(20, 5) = 1
        D_IK(20, 6) = 3
        D_IK(20, 7) = 5
        D_IK(20, 8) = 5
        D_IK(20, 9) = 5
        D_IK(20, 10) = 2
        D_IK(20, 11) = 1
        D_IK(20, 12) = 2

    End Sub
    ''' <summary>
    ''' Fills T_IK with the same grouping as the other two tables. As a worked entry, row 1 term 13
    ''' ends with C_IK 2, D_IK 2 and T_IK 4.5.
    ''' </summary>
    Private Sub Set_T_Single()
        ' Clearing leaves unused columns at 0. A zero in a used column (row 3 term 1, row 15 term
        ' 7, row 20 term 1) is also written explicitly below.
        For i As Short = 1 To 21
            For j As Short = 1 To 24
                T_IK(i, j) = 0
            Next
        Next

        ' Rows 1, 2 and 4 share these values again, and row 4 is a separate copy starting below.
        For i As Short = 1 To 2
            T_IK(i, 1) = 0.125D
            T_IK(i, 2) = 1.125D
            T_IK(i, 3) = 0.375D
            T_IK(i, 4) = 1.125D
            T_IK(i, 5) = 0.625D
            T_IK(i, 6) = 1.5D
            T_IK(i, 7) = 0.625D
            T_IK(i, 8) = 2.625D
            T_IK(i, 9) = 2.75D
            T_IK(i, 10) = 2.125D
            T_IK(i, 11) = 2
            T_IK(i, 12) = 1.75D
            T_IK(i, 13) = 4.5D
            T_IK(i, 14) = 4.75D
            T_IK(i, 15) = 5
            T_IK(i, 16) = 4
            T_IK(i, 17) = 4.5D
            T_IK(i, 18) = 7.5D
            T_IK(i, 19) = 14
            T_IK(i, 20) = 11.5D
            T_IK(i, 21) = 26
            T_IK(i, 22) = 28
            T_IK(i, 23) = 30
            T_IK(i, 24) = 16
        Next

        T_IK(4, 1) = 0.125D
        T_IK(4, 2) = 1.125D
        T_IK(4, 3) = 0.375D
        T_IK(4, 4) = 1.125D
        T_IK(4, 5) = 0.625D
        T_IK(4, 6) = 1.5D
        T_IK(4, 7) = 0.625D
        T_IK(4, 8) = 2.625D
        T_IK(4, 9) = 2.75D
        T_IK(4, 10) = 2.125D
        T_IK(4, 11) = 2
        T_IK(4, 12) = 1.75D
        T_IK(4, 13) = 4.5D
        T_IK(4, 14) = 4.75D
        T_IK(4, 15) = 5
        T_IK(4, 16) = 4
        T_IK(4, 17) = 4.5D
        T_IK(4, 18) = 7.5D
        T_IK(4, 19) = 14
        T_IK(4, 20) = 11.5D
        T_IK(4, 21) = 26
        T_IK(4, 22) = 28
        T_IK(4, 23) = 30
        T_IK(4, 24) = 16

        ' This shared 12-term layout is duplicated for rows 16-17, 19 and 21. Terms 9 and 10 both
        ' hold 3.625.
        For i As Short = 5 To 14
            T_IK(i, 1) = 0.25D
            T_IK(i, 2) = 1.125D
            T_IK(i, 3) = 1.5D
            T_IK(i, 4) = 1.375D
            T_IK(i, 5) = 0.25D
            T_IK(i, 6) = 0.875D
            T_IK(i, 7) = 0.625D
            T_IK(i, 8) = 1.75D
            T_IK(i, 9) = 3.625D
            T_IK(i, 10) = 3.625D
            T_IK(i, 11) = 14.5D
            T_IK(i, 12) = 12
        Next

        For i As Short = 16 To 17
            T_IK(i, 1) = 0.25D
            T_IK(i, 2) = 1.125D
            T_IK(i, 3) = 1.5D
            T_IK(i, 4) = 1.375D
            T_IK(i, 5) = 0.25D
            T_IK(i, 6) = 0.875D
            T_IK(i, 7) = 0.625D
            T_IK(i, 8) = 1.75D
            T_IK(i, 9) = 3.625D
            T_IK(i, 10) = 3.625D
            T_IK(i, 11) = 14.5D
            T_IK(i, 12) = 12
        Next
        T_IK(19, 1) = 0.25D
        T_IK(19, 2) = 1.125D
        T_IK(19, 3) = 1.5D
        T_IK(19, 4) = 1.375D
        T_IK(19, 5) = 0.25D
        T_IK(19, 6) = 0.875D
        T_IK(19, 7) = 0.625D
        T_IK(19, 8) = 1.75D
        T_IK(19, 9) = 3.625D
        T_IK(19, 10) = 3.625D
        T_IK(19, 11) = 14.5D
        T_IK(19, 12) = 12

        T_IK(21, 1) = 0.25D
        T_IK(21, 2) = 1.125D
        T_IK(21, 3) = 1.5D
        T_IK(21, 4) = 1.375D
        T_IK(21, 5) = 0.25D
        T_IK(21, 6) = 0.875D
        T_IK(21, 7) = 0.625D
        T_IK(21, 8) = 1.75D
        T_IK(21, 9) = 3.625D
        T_IK(21, 10) = 3.625D
        T_IK(21, 11) = 14.5D
        T_IK(21, 12) = 12

        ' Row 3's explicit 0 for term 1 repeats the cleared value.
        T_IK(3, 1) = 0
        T_IK(3, 2) = 1.25D
        T_IK(3, 3) = 1.625D
        T_IK(3, 4) = 0.375D
        T_IK(3, 5) = 0.375D
        T_IK(3, 6) = 1.375D
        T_IK(3, 7) = 1.125D
        T_IK(3, 8) = 1.375D
        T_IK(3, 9) = 0.125D
        T_IK(3, 10) = 1.625D
        T_IK(3, 11) = 3.75D
        T_IK(3, 12) = 3.5D
        T_IK(3, 13) = 7.5D
        T_IK(3, 14) = 8
        T_IK(3, 15) = 6
        T_IK(3, 16) = 16
        T_IK(3, 17) = 11
        T_IK(3, 18) = 24
        T_IK(3, 19) = 26
        T_IK(3, 20) = 28
        T_IK(3, 21) = 24
        T_IK(3, 22) = 26

        ' In row 15, term 7 holds 0 and terms 13 and 14 both hold 8.
        T_IK(15, 1) = 0.5D
        T_IK(15, 2) = 0.625D
        T_IK(15, 3) = 0.375D
        T_IK(15, 4) = 0.625D
        T_IK(15, 5) = 1.125D
        T_IK(15, 6) = 2.625D
        T_IK(15, 7) = 0
        T_IK(15, 8) = 0.25D
        T_IK(15, 9) = 1.375D
        T_IK(15, 10) = 4
        T_IK(15, 11) = 4.25D
        T_IK(15, 12) = 5
        T_IK(15, 13) = 8
        T_IK(15, 14) = 8

        ' Row 18 values, 16 terms, matching its counts in C_IK and D_IK.
        T_IK(18, 1) = 0.5D
        T_IK(18, 2) = 1.25D
        T_IK(18, 3) = 1.875D
        T_IK(18, 4) = 0.125D
        T_IK(18, 5) = 1.5D
        T_IK(18, 6) = 1
        T_IK(18, 7) = 0.75D
        T_IK(18, 8) = 1.5D
        T_IK(18, 9) = 0.625D
        T_IK(18, 10) = 2.625D
        T_IK(18, 11) = 5
        T_IK(18, 12) = 4
        T_IK(18, 13) = 4.5D
        T_IK(18, 14) = 3
        T_IK(18, 15) = 4
        T_IK(18, 16) = 6
        ' Row 20 values follow directly, with no blank line between rows. Term 1 is 0, and term 10
        ' is 1, alongside its C_IK of 2 and D_IK of 2.
        T_IK(20, 1) = 0
        T_IK(20, 2) = 0.125D
        T_IK(20, 3) = 0.75D
        T_IK(20, 4) = 1
        T_IK(20, 5) = 0.75D
        T_IK(20, 6) = 2.625D
        T_IK(20, 7) = 0.125D
        T_IK(20, 8) = 1.25D
        T_IK(20, 9) = 2
        T_IK(20, 10) = 1
        T_IK(20, 11) = 4.5D
        T_IK(20, 12) = 5
    End Sub

End Module
