Imports System.Math

Partial Module FNCT_GERG_08

    ''' <summary>
    ''' Clears the coefficient, exponent and factor tables, then writes each pair's terms. The order
    ''' of the blocks matters: pairs (4, 5) and (6, 7) copy coefficients from pair (1, 6), which the
    ''' loop over J = 6 To 7 must already have written.
    ''' </summary>
    Private Sub Set_Binary_Alpha()

        Dim I, J, K As Short

        ' Clearing all 21 x 21 pairs and all 12 terms before filling makes repeated calls give the
        ' same tables. Twelve is the largest term count used, reached only by pair (1, 4).
        For I = 1 To 21
            For J = 1 To 21
                For K = 1 To 12
                    D_IJK(I, J, K) = 0
                    T_IJK(I, J, K) = 0
                    N_IJK(I, J, K) = 0
                Next
                ' F_IJ has no term index, so it is cleared once per pair, outside the term loop.
                F_IJ(I, J) = 0
            Next
        Next

        'BINARY PAIR 1,2

        N_IJK(1, 2, 1) = -0.0098038985517335
        N_IJK(1, 2, 2) = 0.00042487270143005
        N_IJK(1, 2, 3) = -0.034800214576142
        N_IJK(1, 2, 4) = -0.13333813013896
        N_IJK(1, 2, 5) = -0.011993694974627
        N_IJK(1, 2, 6) = 0.069243379775168
        N_IJK(1, 2, 7) = -0.31022508148249
        N_IJK(1, 2, 8) = 0.24495491753226
        N_IJK(1, 2, 9) = 0.22369816716981

        ' Worked example: terms 1 to 9 get density exponents 1, 4, 1, 2, 2, 2, 2, 2, 3, with the
        ' loop covering terms 4 to 8.
        D_IJK(1, 2, 1) = 1
        D_IJK(1, 2, 2) = 4
        D_IJK(1, 2, 3) = 1
        For K = 4 To 8
            D_IJK(1, 2, K) = 2
        Next K
        D_IJK(1, 2, 9) = 3

        T_IJK(1, 2, 1) = 0
        T_IJK(1, 2, 2) = 1.85
        T_IJK(1, 2, 3) = 7.85
        T_IJK(1, 2, 4) = 5.4
        T_IJK(1, 2, 6) = 0.75
        T_IJK(1, 2, 7) = 2.8
        T_IJK(1, 2, 8) = 4.45
        T_IJK(1, 2, 9) = 4.25

        'BINARY PAIR 1,3

        N_IJK(1, 3, 1) = -0.10859387354942
        ' Pair (1, 3) uses six terms, with density exponents running 1, 2, 3 twice.
        N_IJK(1, 3, 2) = 0.080228576727389
        N_IJK(1, 3, 3) = -0.0093303985115717
        N_IJK(1, 3, 4) = 0.040989274005848
        N_IJK(1, 3, 5) = -0.24338019772494
        N_IJK(1, 3, 6) = 0.23855347281124

        D_IJK(1, 3, 1) = 1
        D_IJK(1, 3, 2) = 2
        D_IJK(1, 3, 3) = 3
        D_IJK(1, 3, 4) = 1
        D_IJK(1, 3, 5) = 2
        D_IJK(1, 3, 6) = 3

        T_IJK(1, 3, 1) = 2.6
        T_IJK(1, 3, 2) = 1.95
        T_IJK(1, 3, 4) = 3.95
        T_IJK(1, 3, 5) = 7.95
        T_IJK(1, 3, 6) = 8

        'BINARY PAIR 1,4

        N_IJK(1, 4, 1) = -0.00080926050298746
        ' Pair (1, 4) is the only pair that fills all twelve term slots.
        N_IJK(1, 4, 2) = -0.00075381925080059
        N_IJK(1, 4, 3) = -0.041618768891219
        N_IJK(1, 4, 4) = -0.23452173681569
        N_IJK(1, 4, 5) = 0.14003840584586
        N_IJK(1, 4, 6) = 0.063281744807738
        N_IJK(1, 4, 7) = -0.034660425848809
        N_IJK(1, 4, 8) = -0.23918747334251
        N_IJK(1, 4, 9) = 0.0019855255066891
        N_IJK(1, 4, 10) = 6.1777746171555
        N_IJK(1, 4, 11) = -6.9575358271105
        N_IJK(1, 4, 12) = 1.0630185306388

        D_IJK(1, 4, 1) = 3
        D_IJK(1, 4, 2) = 4
        D_IJK(1, 4, 3) = 1
        ' Here J is only a term counter, not the second component index. Its final value is not
        ' read before the For J = 6 To 7 loop sets it again.
        For J = 4 To 9
            D_IJK(1, 4, J) = 2
        Next J
        For J = 10 To 12
            D_IJK(1, 4, J) = 3
        Next J

        T_IJK(1, 4, 1) = 0.65
        T_IJK(1, 4, 2) = 1.55
        T_IJK(1, 4, 3) = 3.1
        T_IJK(1, 4, 4) = 5.9
        T_IJK(1, 4, 5) = 7.05
        T_IJK(1, 4, 6) = 3.35
        T_IJK(1, 4, 7) = 1.2
        T_IJK(1, 4, 8) = 5.8
        T_IJK(1, 4, 9) = 2.7
        T_IJK(1, 4, 10) = 0.45
        T_IJK(1, 4, 11) = 0.55
        T_IJK(1, 4, 12) = 1.95

        'BINARY PAIR 1,5
        N_IJK(1, 5, 1) = 0.013746429958576
        ' Pair (1, 5) uses nine terms.
        N_IJK(1, 5, 2) = -0.0074425012129552
        N_IJK(1, 5, 3) = -0.0045516600213685
        N_IJK(1, 5, 4) = -0.0054546603350237
        N_IJK(1, 5, 5) = 0.0023682016824471
        N_IJK(1, 5, 6) = 0.18007763721438
        N_IJK(1, 5, 7) = -0.44773942932486
        N_IJK(1, 5, 8) = 0.0193273748882
        N_IJK(1, 5, 9) = -0.30632197804624

        D_IJK(1, 5, 1) = 3
        D_IJK(1, 5, 2) = 3
        ' Traced through these loops, terms 1 to 9 get density exponents 3, 3, 4, 4, 4, 1, 1, 1,
        ' 2.
        For J = 3 To 5
            D_IJK(1, 5, J) = 4
        Next J
        For J = 6 To 8
            D_IJK(1, 5, J) = 1
        Next J
        D_IJK(1, 5, 9) = 2
        T_IJK(1, 5, 1) = 1.85
        T_IJK(1, 5, 2) = 3.95
        T_IJK(1, 5, 4) = 1.85
        T_IJK(1, 5, 5) = 3.85
        T_IJK(1, 5, 6) = 5.25
        T_IJK(1, 5, 7) = 3.85
        T_IJK(1, 5, 8) = 0.2
        T_IJK(1, 5, 9) = 6.5

        'BINARY PAIR 2,3
        N_IJK(2, 3, 1) = 0.28661625028399

        ' Pair (2, 3) uses six terms, with density exponents 2, 3, 1, 1, 1, 2.
        N_IJK(2, 3, 2) = -0.10919833861247
        N_IJK(2, 3, 3) = -1.137403208227
        N_IJK(2, 3, 4) = 0.76580544237358
        N_IJK(2, 3, 5) = 0.0042638000926819
        N_IJK(2, 3, 6) = 0.17673538204534


        D_IJK(2, 3, 1) = 2
        D_IJK(2, 3, 2) = 3
        For J = 3 To 5
            D_IJK(2, 3, J) = 1
        Next J
        D_IJK(2, 3, 6) = 2
        T_IJK(2, 3, 1) = 1.85
        T_IJK(2, 3, 2) = 1.4
        T_IJK(2, 3, 3) = 3.2
        T_IJK(2, 3, 4) = 2.5
        T_IJK(2, 3, 5) = 8
        T_IJK(2, 3, 6) = 3.75

        'BINARY PAIR 2,4
        N_IJK(2, 4, 1) = -0.47376518126608
        ' Pair (2, 4) uses six terms.
        N_IJK(2, 4, 2) = 0.48961193461001
        N_IJK(2, 4, 3) = -0.0057011062090535
        N_IJK(2, 4, 4) = -0.1996682004132
        N_IJK(2, 4, 5) = -0.69411103101723
        N_IJK(2, 4, 6) = 0.69226192739021

        D_IJK(2, 4, 1) = 2
        D_IJK(2, 4, 2) = 2
        D_IJK(2, 4, 3) = 3
        D_IJK(2, 4, 4) = 1
        D_IJK(2, 4, 5) = 2
        D_IJK(2, 4, 6) = 2

        T_IJK(2, 4, 2) = 0.05
        T_IJK(2, 4, 4) = 3.65
        T_IJK(2, 4, 5) = 4.9
        T_IJK(2, 4, 6) = 4.45


        'BINARY PAIR 1,15

        N_IJK(1, 15, 1) = -0.25157134971934
        ' Pair (1, 15) uses four terms, the fewest here. Set_Binary_Greek gives it no shape
        ' values.
        N_IJK(1, 15, 2) = -0.0062203841111983
        N_IJK(1, 15, 3) = 0.088850315184396
        N_IJK(1, 15, 4) = -0.035592212573239

        D_IJK(1, 15, 1) = 1
        D_IJK(1, 15, 2) = 3
        D_IJK(1, 15, 3) = 3
        D_IJK(1, 15, 4) = 4

        T_IJK(1, 15, 1) = 2
        T_IJK(1, 15, 2) = -1
        T_IJK(1, 15, 3) = 1.75
        T_IJK(1, 15, 4) = 1.4


        ' Writes one ten-term set into pairs (1, 6) and (1, 7), and through the inner loop into
        ' (4, 6), (4, 7), (5, 6) and (5, 7). Those six pairs end with identical coefficients and
        ' exponents and differ only in F_IJ.
        For J = 6 To 7
            N_IJK(1, J, 1) = 2.5574776844118
            N_IJK(1, J, 2) = -7.9846357136353
            N_IJK(1, J, 3) = 4.7859131465806
            N_IJK(1, J, 4) = -0.73265392369587
            N_IJK(1, J, 5) = 1.3805471345312
            N_IJK(1, J, 6) = 0.28349603476365
            N_IJK(1, J, 7) = -0.49087385940425
            N_IJK(1, J, 8) = -0.10291888921447
            N_IJK(1, J, 9) = 0.11836314681968
            N_IJK(1, J, 10) = 0.000055527385721943

            ' Traced through these loops, terms 1 to 10 get density exponents 1, 1, 1, 2, 2, 3, 3,
            ' 4, 4, 4.
            For K = 1 To 3
                D_IJK(1, J, K) = 1
            Next K
            D_IJK(1, J, 4) = 2
            D_IJK(1, J, 5) = 2
            D_IJK(1, J, 6) = 3
            D_IJK(1, J, 7) = 3
            For K = 8 To 10
                D_IJK(1, J, K) = 4
            Next K

            T_IJK(1, J, 1) = 1
            T_IJK(1, J, 2) = 1.55
            T_IJK(1, J, 3) = 1.7
            T_IJK(1, J, 4) = 0.25
            T_IJK(1, J, 5) = 1.35
            T_IJK(1, J, 6) = 0
            T_IJK(1, J, 7) = 1.25
            T_IJK(1, J, 8) = 0
            T_IJK(1, J, 9) = 0.7
            T_IJK(1, J, 10) = 5.4

            ' Row 1 is written by the assignments above. This loop repeats the same values for
            ' rows 4 and 5 of the current J.
            For I = 4 To 5
                N_IJK(I, J, 1) = 2.5574776844118
                N_IJK(I, J, 2) = -7.9846357136353
                N_IJK(I, J, 3) = 4.7859131465806
                N_IJK(I, J, 4) = -0.73265392369587
                N_IJK(I, J, 5) = 1.3805471345312
                N_IJK(I, J, 6) = 0.28349603476365
                N_IJK(I, J, 7) = -0.49087385940425
                N_IJK(I, J, 8) = -0.10291888921447
                N_IJK(I, J, 9) = 0.11836314681968
                N_IJK(I, J, 10) = 0.000055527385721943

                For K = 1 To 3
                    D_IJK(I, J, K) = 1
                Next K
                D_IJK(I, J, 4) = 2
                D_IJK(I, J, 5) = 2
                D_IJK(I, J, 6) = 3
                D_IJK(I, J, 7) = 3
                For K = 8 To 10
                    D_IJK(I, J, K) = 4
                Next K

                T_IJK(I, J, 1) = 1
                T_IJK(I, J, 2) = 1.55
                T_IJK(I, J, 3) = 1.7
                T_IJK(I, J, 4) = 0.25
                T_IJK(I, J, 5) = 1.35
                T_IJK(I, J, 6) = 0
                T_IJK(I, J, 7) = 1.25
                T_IJK(I, J, 8) = 0
                T_IJK(I, J, 9) = 0.7
                T_IJK(I, J, 10) = 5.4
            Next I
        Next J

        'BINARY PAIR 4,5

        N_IJK(4, 5, 1) = N_IJK(1, 6, 1)
        ' Reads pair (1, 6), so this block must stay after the J = 6 To 7 loop. Placed earlier, it
        ' would copy the zeros left by the reset. The exponents below are written out with the
        ' same values as the shared set.
        N_IJK(4, 5, 2) = N_IJK(1, 6, 2)
        N_IJK(4, 5, 3) = N_IJK(1, 6, 3)
        N_IJK(4, 5, 4) = N_IJK(1, 6, 4)
        N_IJK(4, 5, 5) = N_IJK(1, 6, 5)
        N_IJK(4, 5, 6) = N_IJK(1, 6, 6)
        N_IJK(4, 5, 7) = N_IJK(1, 6, 7)
        N_IJK(4, 5, 8) = N_IJK(1, 6, 8)
        N_IJK(4, 5, 9) = N_IJK(1, 6, 9)
        N_IJK(4, 5, 10) = N_IJK(1, 6, 10)

        D_IJK(4, 5, 1) = 1
        D_IJK(4, 5, 2) = 1
        D_IJK(4, 5, 3) = 1
        D_IJK(4, 5, 4) = 2
        D_IJK(4, 5, 5) = 2
        D_IJK(4, 5, 6) = 3
        D_IJK(4, 5, 7) = 3
        D_IJK(4, 5, 8) = 4
        D_IJK(4, 5, 9) = 4
        D_IJK(4, 5, 10) = 4

        T_IJK(4, 5, 1) = 1
        T_IJK(4, 5, 2) = 1.55
        T_IJK(4, 5, 3) = 1.7
        T_IJK(4, 5, 4) = 0.25
        T_IJK(4, 5, 5) = 1.35
        T_IJK(4, 5, 6) = 0
        T_IJK(4, 5, 7) = 1.25
        T_IJK(4, 5, 8) = 0
        T_IJK(4, 5, 9) = 0.7
        T_IJK(4, 5, 10) = 5.4

        ' Pair (6, 7) receives the same shared set by the same copy from pair (1, 6).
        N_IJK(6, 7, 1) = N_IJK(1, 6, 1)
        N_IJK(6, 7, 2) = N_IJK(1, 6, 2)
        N_IJK(6, 7, 3) = N_IJK(1, 6, 3)
        N_IJK(6, 7, 4) = N_IJK(1, 6, 4)
        N_IJK(6, 7, 5) = N_IJK(1, 6, 5)
        N_IJK(6, 7, 6) = N_IJK(1, 6, 6)
        N_IJK(6, 7, 7) = N_IJK(1, 6, 7)
        N_IJK(6, 7, 8) = N_IJK(1, 6, 8)
        N_IJK(6, 7, 9) = N_IJK(1, 6, 9)
        N_IJK(6, 7, 10) = N_IJK(1, 6, 10)

        D_IJK(6, 7, 1) = 1
        D_IJK(6, 7, 2) = 1
        D_IJK(6, 7, 3) = 1
        D_IJK(6, 7, 4) = 2
        D_IJK(6, 7, 5) = 2
        D_IJK(6, 7, 6) = 3
        D_IJK(6, 7, 7) = 3
        D_IJK(6, 7, 8) = 4
        D_IJK(6, 7, 9) = 4
        D_IJK(6, 7, 10) = 4

        T_IJK(6, 7, 1) = 1
        T_IJK(6, 7, 2) = 1.55
        T_IJK(6, 7, 3) = 1.7
        T_IJK(6, 7, 4) = 0.25
        T_IJK(6, 7, 5) = 1.35
        T_IJK(6, 7, 6) = 0
        T_IJK(6, 7, 7) = 1.25
        T_IJK(6, 7, 8) = 0
        T_IJK(6, 7, 9) = 0.7
        T_IJK(6, 7, 10) = 5.4

        ' Every pair that received terms above gets a factor here, and all other pairs keep zero.
        ' The six pairs sharing one term set are told apart only by these values, for example
        ' 0.771035405688 for (1, 6) against 1 for (1, 7). Factors may be negative, as for (5, 6).
        F_IJ(1, 2) = 1
        For I = 3 To 5
            F_IJ(1, I) = 1
        Next I
        F_IJ(1, 6) = 0.771035405688
        F_IJ(1, 7) = 1
        F_IJ(1, 15) = 1
        F_IJ(2, 3) = 1
        F_IJ(2, 4) = 1
        F_IJ(4, 5) = 0.13042476515
        F_IJ(4, 6) = 0.260632376098
        F_IJ(4, 7) = 0.281570073085
        F_IJ(5, 6) = -0.0551609771024
        F_IJ(5, 7) = 0.0312572600489
        F_IJ(6, 7) = -0.0551240293009

    End Sub

    ''' <summary>
    ''' Clears and fills the four shape tables. It writes none of the tables touched by
    ''' Set_Binary_Alpha, so the two Subs do not depend on each other's order.
    ''' </summary>
    Private Sub Set_Binary_Greek()

        Dim I, J, K As Short

        ' Covers the same 21 x 21 x 12 range as Set_Binary_Alpha. Pairs not listed below, such as
        ' (1, 15), (4, 5), (6, 7) and the six pairs sharing one term set, end with all four shape
        ' values zero.
        For I = 1 To 21
            For J = 1 To 21
                For K = 1 To 12
                    ETA(I, J, K) = 0
                    EPS(I, J, K) = 0
                    BTA(I, J, K) = 0
                    GMA(I, J, K) = 0
                Next
            Next
        Next

        ' Shape values for pair (1, 2) start at term 3, so terms 1 and 2 keep zero in all four
        ' tables.
        ETA(1, 2, 3) = 1
        ETA(1, 2, 4) = 1
        ETA(1, 2, 5) = 0.25

        BTA(1, 2, 3) = 1
        BTA(1, 2, 4) = 1
        BTA(1, 2, 5) = 2.5
        ' Worked example: after this Sub, pair (1, 2) term 5 holds ETA 0.25, BTA 2.5, EPS 0.5 and
        ' GMA 0.5.
        For K = 6 To 9
            BTA(1, 2, K) = 3
        Next

        ETA(1, 3, 4) = 1
        ETA(1, 3, 5) = 0.5

        BTA(1, 3, 4) = 1
        BTA(1, 3, 5) = 2
        BTA(1, 3, 6) = 3

        ' Worked example: pair (1, 4) term 7 ends with ETA 0.75, BTA 1.5, EPS 0.5 and GMA 0.5.
        For K = 3 To 5
            ETA(1, 4, K) = 1
            BTA(1, 4, K) = 1
        Next
        ETA(1, 4, 6) = 0.875
        ETA(1, 4, 7) = 0.75
        ETA(1, 4, 8) = 0.5

        BTA(1, 4, 6) = 1.25
        BTA(1, 4, 7) = 1.5
        BTA(1, 4, 8) = 2
        For K = 9 To 12
            BTA(1, 4, K) = 3
        Next

        ' Shape values for pair (1, 5) start at term 6, the same start the EPS and GMA loop uses
        ' below.
        ETA(1, 5, 6) = 0.25
        ETA(1, 5, 7) = 0.25

        BTA(1, 5, 6) = 0.75
        BTA(1, 5, 7) = 1
        BTA(1, 5, 8) = 2
        BTA(1, 5, 9) = 3

        ' Shape values for pair (2, 3) start at term 3.
        ETA(2, 3, 3) = 0.25
        ETA(2, 3, 4) = 0.25

        BTA(2, 3, 3) = 0.75
        BTA(2, 3, 4) = 1
        BTA(2, 3, 5) = 2
        BTA(2, 3, 6) = 3

        ' Pair (2, 4) gets shape values only for terms 4 to 6, the same range that EPS and GMA
        ' receive below.
        ETA(2, 4, 4) = 1
        ETA(2, 4, 5) = 1
        ETA(2, 4, 6) = 0.875

        BTA(2, 4, 4) = 1
        BTA(2, 4, 5) = 1
        BTA(2, 4, 6) = 1.25


        ' EPS and GMA take only the values 0 and 0.5 in this Sub. Each block below sets a run of
        ' one pair's terms to 0.5, here terms 3 to 9 of pair (1, 2).
        For K = 3 To 9
            EPS(1, 2, K) = 0.5
            GMA(1, 2, K) = 0.5
        Next

        EPS(1, 3, 4) = 0.5
        EPS(1, 3, 5) = 0.5
        EPS(1, 3, 6) = 0.5

        EPS(2, 4, 4) = 0.5
        EPS(2, 4, 5) = 0.5
        EPS(2, 4, 6) = 0.5


        GMA(1, 3, 4) = 0.5
        GMA(1, 3, 5) = 0.5
        GMA(1, 3, 6) = 0.5

        GMA(2, 4, 4) = 0.5
        GMA(2, 4, 5) = 0.5
        GMA(2, 4, 6) = 0.5


        ' This run covers terms 3 to 12 of pair (1, 4), the widest range in this Sub.
        For K = 3 To 12
            EPS(1, 4, K) = 0.5
            GMA(1, 4, K) = 0.5
        Next

        For K = 6 To 9
            EPS(1, 5, K) = 0.5
            GMA(1, 5, K) = 0.5
        Next

        ' Terms 3 to 6 of pair (2, 3), the same range that BTA receives above.
        EPS(2, 3, 3) = 0.5
        EPS(2, 3, 4) = 0.5
        EPS(2, 3, 5) = 0.5
        EPS(2, 3, 6) = 0.5

        GMA(2, 3, 3) = 0.5
        GMA(2, 3, 4) = 0.5
        GMA(2, 3, 5) = 0.5
        GMA(2, 3, 6) = 0.5


    End Sub

End Module
