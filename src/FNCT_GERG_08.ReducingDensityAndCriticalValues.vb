Partial Module FNCT_GERG_08

#Region "Variables"
    '==========================================================================
    ' Private Module-level Variables
    '===========================================================================

#End Region

#Region "Set G and B Reducing Value Arrays"
    '=======================================================================================================
    ' Set_Binary_Reducing_D: set the arrays G_V() and B_V() on the upper triangle of the matrix only
    '-------------------------------------------------------------------------------------------------------
    Private Sub Set_Binary_Reducing_D()

        ' Short counters are enough for the fixed range 1 to 21. Both dimensions of each table
        ' must reach 21, or the first out-of-range write throws IndexOutOfRangeException.
        Dim I1, J1 As Short

        ' Initialize all elements
        For I1 = 1 To 21
            ' Clearing all 441 cells, not just the triangle, means a repeated call leaves no stale
            ' values and every unassigned cell reads 0. That differs from the explicit 1.0 written
            ' for many pairs below: B_V(1, 8) becomes 1.0 while B_V(8, 1) stays 0.
            For J1 = 1 To 21
                B_V(I1, J1) = 0.0
                G_V(I1, J1) = 0.0
            Next J1
        Next I1

        ' Set G_V() and B_V() in the upper triangle
        ' =========================================
        B_V(1, 2) = 0.998721377
        ' Each literal is a Double converted to Decimal on assignment, a narrowing conversion that
        ' compiles only with Option Strict off. Every value here has at most 11 significant
        ' digits, within the 15 that this conversion keeps, so the stored Decimal matches the
        ' written digits.
        B_V(1, 3) = 0.999518072
        B_V(1, 4) = 0.997547866
        B_V(1, 5) = 1.00482707
        B_V(1, 6) = 1.011240388
        B_V(1, 7) = 0.979105972
        B_V(1, 8) = 1.0
        B_V(1, 9) = 0.94833012
        B_V(1, 10) = 0.958015294
        B_V(1, 11) = 0.962050831
        B_V(1, 12) = 0.994740603
        B_V(1, 13) = 1.002852287
        B_V(1, 14) = 1.033086292
        B_V(1, 15) = 1.0
        B_V(1, 16) = 1.0
        B_V(1, 17) = 0.997340772
        B_V(1, 18) = 1.012783169
        B_V(1, 19) = 1.012599087
        B_V(1, 20) = 1.0
        B_V(1, 21) = 1.034630259

        ' Row 1 of G_V covers the same columns 2 to 21 as row 1 of B_V. Each row i in both tables
        ' starts at column i + 1, so row 1 has 20 entries and row 20 has one.
        G_V(1, 2) = 1.013950311
        G_V(1, 3) = 1.002806594
        G_V(1, 4) = 1.006617867
        G_V(1, 5) = 1.038470657
        G_V(1, 6) = 1.054319053
        G_V(1, 7) = 1.045375122
        G_V(1, 8) = 1.343685343
        G_V(1, 9) = 1.124508039
        G_V(1, 10) = 1.052643846
        G_V(1, 11) = 1.156655935
        G_V(1, 12) = 1.116549372
        G_V(1, 13) = 1.141895355
        G_V(1, 14) = 1.146089637
        G_V(1, 15) = 1.018702573
        G_V(1, 16) = 1.0
        G_V(1, 17) = 1.006102927
        G_V(1, 18) = 1.585018334
        G_V(1, 19) = 1.040161207
        G_V(1, 20) = 0.881405683
        G_V(1, 21) = 1.014678542

        ' Row 2 starts at column 3 because the pair (1, 2) already sits in row 1; every pair is
        ' stored once only.
        B_V(2, 3) = 0.977794634
        B_V(2, 4) = 0.978880168
        B_V(2, 5) = 0.974424681
        B_V(2, 6) = 0.98641583
        B_V(2, 7) = 0.99608261
        ' The loop writes 1.0 to columns 8 through 14 of row 2, the same as seven separate
        ' assignments. Changing its bounds changes which pairs take the unit value instead of a
        ' listed one.
        For J1 = 8 To 14
            B_V(2, J1) = 1.0
        Next J1
        B_V(2, 15) = 0.972532065
        B_V(2, 16) = 0.99952177
        B_V(2, 17) = 1.0
        B_V(2, 18) = 1.0
        B_V(2, 19) = 0.910394249
        B_V(2, 20) = 0.969501055
        B_V(2, 21) = 1.004166412

        ' G_V row 2 has no loop, since only column 14 holds 1.0 there; every other column has its
        ' own value.
        G_V(2, 3) = 1.047578256
        G_V(2, 4) = 1.042352891
        G_V(2, 5) = 1.081025408
        G_V(2, 6) = 1.100576129
        G_V(2, 7) = 1.146949309
        G_V(2, 8) = 1.154135439
        G_V(2, 9) = 1.078877166
        G_V(2, 10) = 1.195952177
        G_V(2, 11) = 1.40455409
        G_V(2, 12) = 1.186067025
        G_V(2, 13) = 1.100405929
        G_V(2, 14) = 1.0
        G_V(2, 15) = 0.970115357
        G_V(2, 16) = 0.997082328
        G_V(2, 17) = 1.008690943
        G_V(2, 18) = 1.094749685
        G_V(2, 19) = 1.256844157
        G_V(2, 20) = 0.932629867
        G_V(2, 21) = 1.002212182

        B_V(3, 4) = 1.002525718
        B_V(3, 5) = 0.996898004
        B_V(3, 6) = 1.076551882
        B_V(3, 7) = 1.174760923
        B_V(3, 8) = 1.060793104
        B_V(3, 9) = 1.024311498
        B_V(3, 10) = 1.0
        B_V(3, 11) = 1.205469976
        B_V(3, 12) = 1.026169373
        B_V(3, 13) = 1.0
        B_V(3, 14) = 1.000151132
        B_V(3, 15) = 0.904142159
        B_V(3, 16) = 1.0
        B_V(3, 17) = 1.0
        B_V(3, 18) = 0.949055959
        B_V(3, 19) = 0.906630564
        B_V(3, 20) = 0.846647561
        B_V(3, 21) = 1.008392428

        G_V(3, 4) = 1.032876701
        G_V(3, 5) = 1.047596298
        G_V(3, 6) = 1.081909003
        G_V(3, 7) = 1.222437324
        G_V(3, 8) = 1.116793198
        G_V(3, 9) = 1.068406078
        G_V(3, 10) = 0.851343711
        G_V(3, 11) = 1.164585914
        G_V(3, 12) = 1.104043935
        G_V(3, 13) = 0.973386152
        G_V(3, 14) = 1.183394668
        G_V(3, 15) = 1.15279255
        G_V(3, 16) = 1.0
        G_V(3, 17) = 1.0
        G_V(3, 18) = 1.542328793
        G_V(3, 19) = 1.024085837
        G_V(3, 20) = 0.864141549
        G_V(3, 21) = 1.029205465

        B_V(4, 5) = 0.997607277
        B_V(4, 6) = 1.0
        B_V(4, 7) = 0.999157205
        B_V(4, 8) = 1.0
        B_V(4, 9) = 0.993851009
        B_V(4, 10) = 1.0
        B_V(4, 11) = 1.0
        B_V(4, 12) = 1.007469726
        B_V(4, 13) = 1.0
        B_V(4, 14) = 0.995676258
        B_V(4, 15) = 0.925367171
        B_V(4, 16) = 1.0
        B_V(4, 17) = 1.0
        B_V(4, 18) = 1.0
        B_V(4, 19) = 1.010817909
        B_V(4, 20) = 1.0
        B_V(4, 21) = 1.0

        G_V(4, 5) = 1.00303472
        G_V(4, 6) = 1.006616886
        G_V(4, 7) = 1.006179146
        G_V(4, 8) = 1.045439935
        G_V(4, 9) = 1.026085655
        G_V(4, 10) = 1.169701102
        G_V(4, 11) = 1.057666085
        G_V(4, 12) = 1.071917985
        G_V(4, 13) = 1.14353473
        G_V(4, 14) = 1.098361281
        G_V(4, 15) = 1.10607204
        G_V(4, 16) = 1.0
        G_V(4, 17) = 1.201417898
        G_V(4, 18) = 1.0
        G_V(4, 19) = 1.030988277
        G_V(4, 20) = 1.0
        G_V(4, 21) = 1.0

        ' Of the 16 B_V entries in row 5, only columns 6 to 9, 14 and 19 differ from 1.0.
        B_V(5, 6) = 0.999243146
        B_V(5, 7) = 0.999795868
        B_V(5, 8) = 1.040459289
        B_V(5, 9) = 1.044919431
        B_V(5, 10) = 1.0
        B_V(5, 11) = 1.0
        B_V(5, 12) = 1.0
        B_V(5, 13) = 1.0
        B_V(5, 14) = 0.984104227
        B_V(5, 15) = 1.0
        B_V(5, 16) = 1.0
        B_V(5, 17) = 1.0
        B_V(5, 18) = 1.0
        B_V(5, 19) = 0.936811219
        B_V(5, 20) = 1.0
        B_V(5, 21) = 1.0

        G_V(5, 6) = 1.001156119
        G_V(5, 7) = 1.003264179
        G_V(5, 8) = 0.999432118
        G_V(5, 9) = 1.019921513
        G_V(5, 10) = 1.057872566
        G_V(5, 11) = 1.079648053
        G_V(5, 12) = 1.102764612
        G_V(5, 13) = 1.199769134
        G_V(5, 14) = 1.053040574
        G_V(5, 15) = 1.07400611
        G_V(5, 16) = 1.0
        G_V(5, 17) = 1.108143673
        G_V(5, 18) = 1.011759763
        G_V(5, 19) = 1.010593999
        G_V(5, 20) = 1.0
        G_V(5, 21) = 1.0

        B_V(6, 7) = 0.999120311
        ' This run sets 1.0 in eleven cells, columns 8 to 18 of row 6, so column 19 is the only
        ' one after 7 with a different B_V value.
        For J1 = 8 To 18
            B_V(6, J1) = 1.0
        Next J1
        B_V(6, 19) = 1.012994431
        B_V(6, 20) = 1.0
        B_V(6, 21) = 1.0

        G_V(6, 7) = 1.00041444
        G_V(6, 8) = 1.002284353
        G_V(6, 9) = 1.002779804
        G_V(6, 10) = 1.010493989
        G_V(6, 11) = 1.021668316
        G_V(6, 12) = 1.032807063
        G_V(6, 13) = 1.047298475
        G_V(6, 14) = 1.060243344
        G_V(6, 15) = 1.147595688
        G_V(6, 16) = 1.0
        G_V(6, 17) = 1.087272232
        G_V(6, 18) = 1.0
        G_V(6, 19) = 0.988591117
        G_V(6, 20) = 1.0
        G_V(6, 21) = 1.0

        ' Row 7 has no column-7 entry because that cell is on the diagonal. Its B_V values begin
        ' at column 8, with a run of six 1.0 cells through column 13.
        For J1 = 8 To 13
            B_V(7, J1) = 1.0
        Next J1
        B_V(7, 14) = 0.976951968
        B_V(7, 15) = 1.0
        B_V(7, 16) = 1.0
        B_V(7, 17) = 1.0
        B_V(7, 18) = 1.0
        B_V(7, 19) = 0.908113163
        B_V(7, 20) = 1.0
        B_V(7, 21) = 1.0

        G_V(7, 8) = 1.002728434
        G_V(7, 9) = 1.01815965
        G_V(7, 10) = 1.034995284
        G_V(7, 11) = 1.019174227
        G_V(7, 12) = 1.046905515
        G_V(7, 13) = 1.049219137
        G_V(7, 14) = 1.027845529
        G_V(7, 15) = 1.232939523
        G_V(7, 16) = 1.0
        G_V(7, 17) = 1.084740904
        G_V(7, 18) = 1.223638763
        G_V(7, 19) = 1.033366041
        G_V(7, 20) = 1.0
        G_V(7, 21) = 1.214638734

        ' Every B_V entry in row 8, columns 9 to 21, is 1.0, while the G_V entries for the same
        ' row still vary.
        For J1 = 9 To 21
            B_V(8, J1) = 1.0
        Next J1

        G_V(8, 9) = 1.000024335
        G_V(8, 10) = 1.002995876
        G_V(8, 11) = 1.009928206
        G_V(8, 12) = 1.017880545
        G_V(8, 13) = 1.028994325
        G_V(8, 14) = 1.039372957
        G_V(8, 15) = 1.184340443
        G_V(8, 16) = 1.0
        G_V(8, 17) = 1.116694577
        G_V(8, 18) = 1.0
        G_V(8, 19) = 0.835763343
        G_V(8, 20) = 1.0
        G_V(8, 21) = 1.0

        ' Column 19 is the only non-unit B_V value in row 9; the loop covers the nine cells before
        ' it.
        For J1 = 10 To 18
            B_V(9, J1) = 1.0
        Next J1
        B_V(9, 19) = 0.984613203
        B_V(9, 20) = 1.0
        B_V(9, 21) = 1.0

        G_V(9, 10) = 1.002480637
        G_V(9, 11) = 1.008972412
        G_V(9, 12) = 1.069223964
        G_V(9, 13) = 1.034910633
        G_V(9, 14) = 1.016370338
        G_V(9, 15) = 1.188334783
        G_V(9, 16) = 1.0
        G_V(9, 17) = 1.119954454
        G_V(9, 18) = 0.95667731
        G_V(9, 19) = 1.076539234
        G_V(9, 20) = 1.0
        G_V(9, 21) = 1.0

        B_V(10, 11) = 1.0
        B_V(10, 12) = 1.0
        B_V(10, 13) = 1.0
        B_V(10, 14) = 1.001516371
        B_V(10, 15) = 1.0
        B_V(10, 16) = 1.0
        B_V(10, 17) = 1.0
        B_V(10, 18) = 1.0
        B_V(10, 19) = 0.754473958
        B_V(10, 20) = 1.0
        B_V(10, 21) = 1.0

        G_V(10, 11) = 1.001508227
        G_V(10, 12) = 1.006268954
        G_V(10, 13) = 1.02076168
        G_V(10, 14) = 1.013511439
        G_V(10, 15) = 1.243461678
        G_V(10, 16) = 1.0
        G_V(10, 17) = 1.155145836
        G_V(10, 18) = 1.170217596
        G_V(10, 19) = 1.339283552
        G_V(10, 20) = 1.0
        G_V(10, 21) = 1.0

        For J1 = 12 To 18
            B_V(11, J1) = 1.0
        Next J1
        B_V(11, 19) = 0.828967164
        B_V(11, 20) = 1.0
        B_V(11, 21) = 1.0

        G_V(11, 12) = 1.006767176
        G_V(11, 13) = 1.001370076
        G_V(11, 14) = 1.002972346
        G_V(11, 15) = 1.159131722
        G_V(11, 16) = 1.0
        G_V(11, 17) = 1.190354273
        G_V(11, 18) = 1.0
        G_V(11, 19) = 1.087956749
        G_V(11, 20) = 1.0
        G_V(11, 21) = 1.0

        ' Rows 12 and 13 of B_V are 1.0 in every cell from just past the diagonal to column 21.
        For J1 = 13 To 21
            B_V(12, J1) = 1.0
        Next J1

        G_V(12, 13) = 1.001357085
        G_V(12, 14) = 1.002553544
        G_V(12, 15) = 1.305249405
        G_V(12, 16) = 1.0
        G_V(12, 17) = 1.219206702
        G_V(12, 18) = 0.599484191
        G_V(12, 19) = 1.0
        G_V(12, 20) = 1.0
        G_V(12, 21) = 1.0

        For J1 = 14 To 21
            B_V(13, J1) = 1.0
        Next J1

        G_V(13, 14) = 1.00081052
        G_V(13, 15) = 1.342647661
        G_V(13, 16) = 1.0
        G_V(13, 17) = 1.252151449
        G_V(13, 18) = 1.0
        G_V(13, 19) = 1.082905109
        G_V(13, 20) = 1.0
        G_V(13, 21) = 1.0

        ' B_V(14, 15) = 1.695358382 is the largest entry in either table. In G_V, the largest is
        ' G_V(1, 18) = 1.585018334 and the smallest nonzero is G_V(14, 18) = 0.551405318.
        B_V(14, 15) = 1.695358382
        B_V(14, 16) = 1.0
        B_V(14, 17) = 1.0
        B_V(14, 18) = 1.0
        B_V(14, 19) = 0.754473958
        B_V(14, 20) = 1.0
        B_V(14, 21) = 1.0

        G_V(14, 15) = 1.120233729
        G_V(14, 16) = 1.0
        G_V(14, 17) = 0.87018496
        G_V(14, 18) = 0.551405318
        G_V(14, 19) = 1.171714677
        G_V(14, 20) = 1.0
        G_V(14, 21) = 1.0

        For J1 = 16 To 21
            B_V(15, J1) = 1.0
        Next J1

        G_V(15, 16) = 1.0
        G_V(15, 17) = 1.121416201
        ' The loop writes 1.0 to G_V(15, 18) through G_V(15, 21), so 1.121416201 at column 17 is
        ' the only non-unit G_V value in row 15.
        For J1 = 18 To 21
            G_V(15, J1) = 1.0
        Next J1

        ' Row 16 of B_V is 1.0 for columns 17 to 20; column 21, set next, is its only other value.
        For J1 = 17 To 20
            B_V(16, J1) = 1.0
        Next J1
        B_V(16, 21) = 0.999746847

        G_V(16, 17) = 1.0
        ' Apart from column 21, G_V(16, 18) is the only non-unit G_V value in row 16.
        G_V(16, 18) = 1.143174289
        G_V(16, 19) = 1.0
        G_V(16, 20) = 1.0
        G_V(16, 21) = 0.993907223

        B_V(17, 18) = 1.0
        B_V(17, 19) = 0.795660392
        B_V(17, 20) = 1.0
        B_V(17, 21) = 1.0

        G_V(17, 18) = 1.0
        G_V(17, 19) = 1.101731308
        G_V(17, 20) = 1.0
        G_V(17, 21) = 1.159720623

        For J1 = 19 To 21
            B_V(18, J1) = 1.0
        Next J1

        G_V(18, 19) = 1.014832832
        G_V(18, 20) = 1.0
        G_V(18, 21) = 1.038993495

        ' Rows 19 and 20 are 1.0 in every set cell of both tables.
        B_V(19, 20) = 1.0
        B_V(19, 21) = 1.0
        G_V(19, 20) = 1.0
        G_V(19, 21) = 1.0

        ' (20, 21) is the last cell of the upper triangle. Row 21 has no column to its right, so
        ' each table holds 21 × 20 / 2 = 210 set pairs.
        B_V(20, 21) = 1.0
        G_V(20, 21) = 1.0

    End Sub
#End Region

#Region "Set Critical Density and Temperature Values At Critical Point"
    '=======================================================================================================
    ' Set_Critical_Values:
    '   Sets the critical density and temperature values in Kelvin and Mol/dm3 at the critical point
    '-------------------------------------------------------------------------------------------------------
    Private Sub Set_Critical_Values()

        ' Densities in mol/dm3
        D_C(1) = 10.139342719
        ' All 21 densities are positive, so a reciprocal is always defined. For index 1, 1 /
        ' 10.139342719 gives about 0.098626 dm3/mol.
        D_C(2) = 11.1839
        D_C(3) = 10.624978698
        D_C(4) = 6.87085454
        D_C(5) = 5.000043088
        D_C(6) = 3.86014294
        D_C(7) = 3.920016792
        D_C(8) = 3.271
        D_C(9) = 3.215577588
        D_C(10) = 2.705877875
        D_C(11) = 2.315324434
        D_C(12) = 2.056404127
        D_C(13) = 1.81
        D_C(14) = 1.64
        D_C(15) = 14.94
        D_C(16) = 13.63
        D_C(17) = 10.85
        D_C(18) = 17.87371609
        D_C(19) = 10.19
        D_C(20) = 17.399
        D_C(21) = 13.407429659

        ' Temperatures in Kelvin
        T_C(1) = 190.564
        ' Temperatures run from 5.1953 K at index 20 to 647.096 K at index 18, and all 21 are
        ' positive. Index 0 is not written here either.
        T_C(2) = 126.192
        T_C(3) = 304.1282
        T_C(4) = 305.322
        T_C(5) = 369.825
        T_C(6) = 407.817
        T_C(7) = 425.125
        T_C(8) = 460.35
        T_C(9) = 469.7
        T_C(10) = 507.82
        T_C(11) = 540.13
        T_C(12) = 569.32
        T_C(13) = 594.55
        T_C(14) = 617.7
        T_C(15) = 33.19
        T_C(16) = 154.595
        T_C(17) = 132.86
        T_C(18) = 647.096
        T_C(19) = 373.1
        T_C(20) = 5.1953
        T_C(21) = 150.687
    End Sub

#End Region

#Region "Set the M Values GERG_08"

    '=======================================================================================================
    ' Set_M_Values_GERG_08
    '-------------------------------------------------------------------------------------------------------
    Private Sub Set_M_Values_GERG_08(ByVal BIGM_GERG() As Decimal)

        ' BIGM_GERG is passed ByVal, but an array is a reference type, so these writes land in the
        ' caller's array. That array must have an upper bound of at least 21, and its element 0 is
        ' left as it was.
        BIGM_GERG(1) = 16.04246        ' Methane
        BIGM_GERG(2) = 28.0134         ' Nitrogen
        BIGM_GERG(3) = 44.0095
        BIGM_GERG(4) = 30.06904
        BIGM_GERG(5) = 44.09562
        BIGM_GERG(6) = 58.1222
        ' Indices 6 and 7 share 58.1222, and 8 and 9 share 72.14878, so molar mass alone cannot
        ' tell those pairs apart. Their T_C, D_C and binary table values differ.
        BIGM_GERG(7) = 58.1222
        BIGM_GERG(8) = 72.14878
        BIGM_GERG(9) = 72.14878
        BIGM_GERG(10) = 86.17536
        BIGM_GERG(11) = 100.20194
        BIGM_GERG(12) = 114.22852
        BIGM_GERG(13) = 128.2551
        BIGM_GERG(14) = 142.28168
        BIGM_GERG(15) = 2.01588
        BIGM_GERG(16) = 31.9988
        BIGM_GERG(17) = 28.0101
        BIGM_GERG(18) = 18.01528
        BIGM_GERG(19) = 34.08088
        BIGM_GERG(20) = 4.002602
        BIGM_GERG(21) = 39.948

    End Sub
#End Region

End Module
