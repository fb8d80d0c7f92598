Imports System.Math

Partial Module FNCT_GERG_08

    '******************************************************************************
    'fij_T for VS4 (Table 4 of Kunz & Wagner (2004))
    '******************************************************************************

    Private Sub Set_Binary_Reducing_T()

        'Table A5 of Kunz/Wagner (2012) as used in 
        '"GERG-2008 WILDCARD" C/C++ Code of the GERG Technical Monograph 15, Chapter 7

        'for now i j < 23
        'for binary interaction coefficients not included B_T_ij and G_T_ij = 1.0
        'In this program arrays start at 1
        Dim i, j As Short

        ' Clears all 441 cells, including the diagonal and lower triangle, which nothing below
        ' overwrites. Every pair with i < j is then assigned explicitly, so no upper-triangle cell
        ' keeps this 0.
        For i = 1 To 21
            For j = 1 To 21

                B_T(i, j) = 0.0D
                G_T(i, j) = 0.0D

            Next
        Next

        ' Row 1 pairs component 1 with components 2 to 21. Each later row starts one column
        ' further right, ending with the single pair (20, 21). The Double literals are converted
        ' to Decimal when stored.
        B_T(1, 2) = 0.99809883
        B_T(1, 3) = 1.02262449
        B_T(1, 4) = 0.996336508
        B_T(1, 5) = 0.989680305
        B_T(1, 6) = 0.980315756
        B_T(1, 7) = 0.99417491
        B_T(1, 8) = 1.0
        B_T(1, 9) = 0.992127525
        B_T(1, 10) = 0.981844797
        B_T(1, 11) = 0.977431529
        B_T(1, 12) = 0.957473785
        B_T(1, 13) = 0.947716769
        B_T(1, 14) = 0.937777823
        B_T(1, 15) = 1.0
        B_T(1, 16) = 1.0
        B_T(1, 17) = 0.987411732
        B_T(1, 18) = 1.063333913
        B_T(1, 19) = 1.011090031
        B_T(1, 20) = 1.0
        B_T(1, 21) = 0.990954281

        ' G_T rows use the same layout as B_T. G_T values range more widely, from 0.447666011 at
        ' (9, 18) to 3.786003724 at (14, 15), while B_T stays between 0.692868765 and 1.063333913.
        G_T(1, 2) = 0.979273013
        G_T(1, 3) = 0.975665369
        G_T(1, 4) = 1.049707697
        G_T(1, 5) = 1.098655531
        G_T(1, 6) = 1.161117729
        G_T(1, 7) = 1.171607691
        G_T(1, 8) = 1.188899743
        G_T(1, 9) = 1.249173968
        G_T(1, 10) = 1.330570181
        G_T(1, 11) = 1.379850328
        G_T(1, 12) = 1.449245409
        G_T(1, 13) = 1.528532478
        G_T(1, 14) = 1.568231489
        G_T(1, 15) = 1.352643115
        G_T(1, 16) = 0.95
        G_T(1, 17) = 0.987473033
        G_T(1, 18) = 0.775810513
        G_T(1, 19) = 0.961155729
        G_T(1, 20) = 3.159776855
        G_T(1, 21) = 0.989843388

        B_T(2, 3) = 1.005894529
        B_T(2, 4) = 1.007671428
        B_T(2, 5) = 1.002677329
        B_T(2, 6) = 0.99286813
        B_T(2, 7) = 0.994515234
        B_T(2, 8) = 1.0
        B_T(2, 9) = 1.0
        B_T(2, 10) = 1.0
        B_T(2, 11) = 1.0
        B_T(2, 12) = 1.0
        B_T(2, 13) = 0.95637945
        B_T(2, 14) = 0.957934447
        B_T(2, 15) = 0.946134337
        B_T(2, 16) = 0.997190589
        B_T(2, 17) = 1.0
        B_T(2, 18) = 1.0
        B_T(2, 19) = 1.004692366
        B_T(2, 20) = 0.692868765
        B_T(2, 21) = 0.999069843

        G_T(2, 3) = 1.107654104
        G_T(2, 4) = 1.098650964
        G_T(2, 5) = 1.201264026
        G_T(2, 6) = 1.284462634
        G_T(2, 7) = 1.304886838
        G_T(2, 8) = 1.38177077
        G_T(2, 9) = 1.419029041
        G_T(2, 10) = 1.472607971
        G_T(2, 11) = 1.520975334
        G_T(2, 12) = 1.733280051
        G_T(2, 13) = 1.749119996
        G_T(2, 14) = 1.822157123
        G_T(2, 15) = 1.175696583
        G_T(2, 16) = 0.995157044
        G_T(2, 17) = 0.993425388
        G_T(2, 18) = 0.968808467
        G_T(2, 19) = 0.9601742
        G_T(2, 20) = 1.47183158
        G_T(2, 21) = 0.990034831

        B_T(3, 4) = 1.013871147
        B_T(3, 5) = 1.033620538
        B_T(3, 6) = 1.023339824
        B_T(3, 7) = 1.018171004
        B_T(3, 8) = 1.019180957
        B_T(3, 9) = 1.027000795
        B_T(3, 10) = 1.0
        B_T(3, 11) = 1.011806317
        B_T(3, 12) = 1.02969078
        B_T(3, 13) = 1.00768862
        B_T(3, 14) = 1.02002879
        B_T(3, 15) = 0.942320195
        B_T(3, 16) = 1.0
        B_T(3, 17) = 1.0
        B_T(3, 18) = 0.997372205
        B_T(3, 19) = 1.016034583
        B_T(3, 20) = 0.76837763
        B_T(3, 21) = 0.996512863

        G_T(3, 4) = 0.90094953
        G_T(3, 5) = 0.908772477
        G_T(3, 6) = 0.929982936
        G_T(3, 7) = 0.911498231
        G_T(3, 8) = 0.961218039
        G_T(3, 9) = 0.979217302
        G_T(3, 10) = 1.038675574
        G_T(3, 11) = 1.046169823
        G_T(3, 12) = 1.074455386
        G_T(3, 13) = 1.140671202
        G_T(3, 14) = 1.145512213
        G_T(3, 15) = 1.782924792
        G_T(3, 16) = 1.0
        G_T(3, 17) = 1.0
        G_T(3, 18) = 0.775453996
        G_T(3, 19) = 0.92601888
        G_T(3, 20) = 3.207456948
        G_T(3, 21) = 1.050971635

        B_T(4, 5) = 0.996199694
        B_T(4, 6) = 1.0
        B_T(4, 7) = 0.999130554
        B_T(4, 8) = 1.0
        B_T(4, 9) = 0.998688946
        B_T(4, 10) = 1.0
        B_T(4, 11) = 1.0
        B_T(4, 12) = 0.984068272
        B_T(4, 13) = 1.0
        B_T(4, 14) = 0.970918061
        B_T(4, 15) = 0.932969831
        B_T(4, 16) = 1.0
        B_T(4, 17) = 1.0
        B_T(4, 18) = 1.0
        B_T(4, 19) = 0.990197354
        B_T(4, 20) = 1.0
        B_T(4, 21) = 1.0

        G_T(4, 5) = 1.01473019
        G_T(4, 6) = 1.033283811
        G_T(4, 7) = 1.034832749
        G_T(4, 8) = 1.021150247
        G_T(4, 9) = 1.066665676
        G_T(4, 10) = 1.092177796
        G_T(4, 11) = 1.134532014
        G_T(4, 12) = 1.168636194
        G_T(4, 13) = 1.05603303
        G_T(4, 14) = 1.237191558
        G_T(4, 15) = 1.902008495
        G_T(4, 16) = 1.0
        G_T(4, 17) = 1.069224728
        G_T(4, 18) = 1.0
        G_T(4, 19) = 0.90273666
        G_T(4, 20) = 1.0
        G_T(4, 21) = 1.0

        B_T(5, 6) = 0.998012298
        B_T(5, 7) = 1.000310289
        B_T(5, 8) = 0.994364425
        B_T(5, 9) = 0.996484021
        B_T(5, 10) = 1.0
        B_T(5, 11) = 1.0
        B_T(5, 12) = 1.0
        B_T(5, 13) = 1.0
        B_T(5, 14) = 0.985331233
        B_T(5, 15) = 1.0
        B_T(5, 16) = 1.0
        B_T(5, 17) = 1.0
        B_T(5, 18) = 1.0
        B_T(5, 19) = 0.992573556
        B_T(5, 20) = 1.0
        B_T(5, 21) = 1.0

        G_T(5, 6) = 1.005250774
        G_T(5, 7) = 1.007392782
        G_T(5, 8) = 1.0032695
        G_T(5, 9) = 1.008344412
        G_T(5, 10) = 1.025657518
        G_T(5, 11) = 1.050044169
        G_T(5, 12) = 1.063694129
        G_T(5, 13) = 1.109973833
        G_T(5, 14) = 1.140905252
        G_T(5, 15) = 2.308215191
        G_T(5, 16) = 1.0
        G_T(5, 17) = 1.197564208
        G_T(5, 18) = 0.600340961
        G_T(5, 19) = 0.905829247
        G_T(5, 20) = 1.0
        G_T(5, 21) = 1.0

        B_T(6, 7) = 0.999922459
        B_T(6, 8) = 1.0
        B_T(6, 9) = 1.0
        B_T(6, 10) = 1.0
        B_T(6, 11) = 1.0
        B_T(6, 12) = 1.0
        B_T(6, 13) = 1.0
        B_T(6, 14) = 1.0
        B_T(6, 15) = 1.0
        B_T(6, 16) = 1.0
        B_T(6, 17) = 1.0
        B_T(6, 18) = 1.0
        B_T(6, 19) = 0.974550548
        B_T(6, 20) = 1.0
        B_T(6, 21) = 1.0

        G_T(6, 7) = 1.001432824
        G_T(6, 8) = 1.001835788
        G_T(6, 9) = 1.002495889
        G_T(6, 10) = 1.006018054
        G_T(6, 11) = 1.00988576
        G_T(6, 12) = 1.013945424
        G_T(6, 13) = 1.017817492
        G_T(6, 14) = 1.021624748
        G_T(6, 15) = 1.895305393
        G_T(6, 16) = 1.0
        G_T(6, 17) = 1.161390082
        G_T(6, 18) = 1.0
        G_T(6, 19) = 0.937130844
        G_T(6, 20) = 1.0
        G_T(6, 21) = 1.0

        B_T(7, 8) = 1.0
        B_T(7, 9) = 1.0
        B_T(7, 10) = 1.0
        B_T(7, 11) = 1.0
        B_T(7, 12) = 1.0
        B_T(7, 13) = 1.0
        B_T(7, 14) = 0.993688386
        B_T(7, 15) = 1.0
        B_T(7, 16) = 1.0
        B_T(7, 17) = 1.0
        B_T(7, 18) = 1.0
        B_T(7, 19) = 0.985962886
        B_T(7, 20) = 1.0
        B_T(7, 21) = 1.0

        G_T(7, 8) = 1.000792201
        G_T(7, 9) = 1.00214364
        G_T(7, 10) = 1.00915706
        G_T(7, 11) = 1.021283378
        G_T(7, 12) = 1.033180106
        G_T(7, 13) = 1.014096448
        G_T(7, 14) = 1.076466918
        G_T(7, 15) = 2.509259945
        G_T(7, 16) = 1.0
        G_T(7, 17) = 1.173916162
        G_T(7, 18) = 0.615512682
        G_T(7, 19) = 0.926156602
        G_T(7, 20) = 1.0
        G_T(7, 21) = 1.245039498

        ' Every B_T pair in row 8 is 1.0, so for component 8 only the G_T column differs between
        ' partners.
        B_T(8, 9) = 1.0
        B_T(8, 10) = 1.0
        B_T(8, 11) = 1.0
        B_T(8, 12) = 1.0
        B_T(8, 13) = 1.0
        B_T(8, 14) = 1.0
        B_T(8, 15) = 1.0
        B_T(8, 16) = 1.0
        B_T(8, 17) = 1.0
        B_T(8, 18) = 1.0
        B_T(8, 19) = 1.0
        B_T(8, 20) = 1.0
        B_T(8, 21) = 1.0

        G_T(8, 9) = 1.000050537
        G_T(8, 10) = 1.001204174
        G_T(8, 11) = 1.003194615
        G_T(8, 12) = 1.00564748
        G_T(8, 13) = 1.008191499
        G_T(8, 14) = 1.010825138
        G_T(8, 15) = 1.996386669
        G_T(8, 16) = 1.0
        G_T(8, 17) = 1.199326059
        G_T(8, 18) = 1.0
        G_T(8, 19) = 0.982651529
        G_T(8, 20) = 1.0
        G_T(8, 21) = 1.0

        B_T(9, 10) = 1.0
        B_T(9, 11) = 1.0
        B_T(9, 12) = 1.0
        B_T(9, 13) = 1.0
        B_T(9, 14) = 1.0
        B_T(9, 15) = 1.0
        B_T(9, 16) = 1.0
        B_T(9, 17) = 1.0
        B_T(9, 18) = 1.0
        B_T(9, 19) = 0.962006651
        B_T(9, 20) = 1.0
        B_T(9, 21) = 1.0

        G_T(9, 10) = 1.000761237
        G_T(9, 11) = 1.002441051
        G_T(9, 12) = 1.016422347
        G_T(9, 13) = 1.103421755
        G_T(9, 14) = 1.049035838
        G_T(9, 15) = 2.013859174
        G_T(9, 16) = 1.0
        G_T(9, 17) = 1.206043295
        G_T(9, 18) = 0.447666011
        G_T(9, 19) = 0.959065662
        G_T(9, 20) = 1.0
        G_T(9, 21) = 1.0

        B_T(10, 11) = 1.0
        B_T(10, 12) = 1.0
        B_T(10, 13) = 1.0
        B_T(10, 14) = 0.99764101
        B_T(10, 15) = 1.0
        B_T(10, 16) = 1.0
        B_T(10, 17) = 1.0
        B_T(10, 18) = 1.0
        B_T(10, 19) = 0.985891113
        B_T(10, 20) = 1.0
        B_T(10, 21) = 1.0

        G_T(10, 11) = 0.999762786
        G_T(10, 12) = 1.001633952
        G_T(10, 13) = 1.055369591
        G_T(10, 14) = 1.028939539
        G_T(10, 15) = 3.021197546
        G_T(10, 16) = 1.0
        G_T(10, 17) = 1.233272781
        G_T(10, 18) = 0.569681333
        G_T(10, 19) = 0.956075596
        G_T(10, 20) = 1.0
        G_T(10, 21) = 1.0

        B_T(11, 12) = 1.0
        B_T(11, 13) = 1.0
        B_T(11, 14) = 1.0
        B_T(11, 15) = 1.0
        B_T(11, 16) = 1.0
        B_T(11, 17) = 1.0
        B_T(11, 18) = 1.0
        B_T(11, 19) = 0.988937417
        B_T(11, 20) = 1.0
        B_T(11, 21) = 1.0

        G_T(11, 12) = 0.998793111
        G_T(11, 13) = 1.001150096
        G_T(11, 14) = 1.002229938
        G_T(11, 15) = 3.169143057
        G_T(11, 16) = 1.0
        G_T(11, 17) = 1.256123503
        G_T(11, 18) = 1.0
        G_T(11, 19) = 1.013453092
        G_T(11, 20) = 1.0
        G_T(11, 21) = 1.0

        B_T(12, 13) = 1.0
        B_T(12, 14) = 1.0
        B_T(12, 15) = 1.0
        B_T(12, 16) = 1.0
        B_T(12, 17) = 1.0
        B_T(12, 18) = 1.0
        B_T(12, 19) = 1.0
        B_T(12, 20) = 1.0
        B_T(12, 21) = 1.0

        G_T(12, 13) = 1.000235044
        G_T(12, 14) = 1.007186267
        G_T(12, 15) = 2.191555216
        G_T(12, 16) = 1.0
        G_T(12, 17) = 1.276565536
        G_T(12, 18) = 0.662072469
        G_T(12, 19) = 1.0
        G_T(12, 20) = 1.0
        G_T(12, 21) = 1.0

        B_T(13, 14) = 1.0
        B_T(13, 15) = 1.0
        B_T(13, 16) = 1.0
        B_T(13, 17) = 1.0
        B_T(13, 18) = 1.0
        B_T(13, 19) = 1.0
        B_T(13, 20) = 1.0
        B_T(13, 21) = 1.0

        G_T(13, 14) = 1.000182392
        G_T(13, 15) = 2.23435404
        G_T(13, 16) = 1.0
        G_T(13, 17) = 1.294070556
        G_T(13, 18) = 1.0
        G_T(13, 19) = 1.086557826
        G_T(13, 20) = 1.0
        G_T(13, 21) = 1.0

        B_T(14, 15) = 1.064818089
        B_T(14, 16) = 1.0
        B_T(14, 17) = 1.049594632
        B_T(14, 18) = 0.897162268
        B_T(14, 19) = 0.973091413
        B_T(14, 20) = 1.0
        B_T(14, 21) = 1.0

        G_T(14, 15) = 3.786003724
        G_T(14, 16) = 1.0
        G_T(14, 17) = 1.803567587
        G_T(14, 18) = 0.740416402
        G_T(14, 19) = 1.103693489
        G_T(14, 20) = 1.0
        G_T(14, 21) = 1.0

        B_T(15, 16) = 1.0
        B_T(15, 17) = 1.0
        B_T(15, 18) = 1.0
        B_T(15, 19) = 1.0
        B_T(15, 20) = 1.0
        B_T(15, 21) = 1.0

        G_T(15, 16) = 1.0
        G_T(15, 17) = 1.377504607
        G_T(15, 18) = 1.0
        G_T(15, 19) = 1.0
        G_T(15, 20) = 1.0
        G_T(15, 21) = 1.0

        B_T(16, 17) = 1.0
        B_T(16, 18) = 1.0
        B_T(16, 19) = 1.0
        B_T(16, 20) = 1.0
        B_T(16, 21) = 1.000023103

        G_T(16, 17) = 1.0
        G_T(16, 18) = 0.964767932
        G_T(16, 19) = 1.0
        G_T(16, 20) = 1.0
        G_T(16, 21) = 0.990430423

        B_T(17, 18) = 1.0
        B_T(17, 19) = 1.025536736
        B_T(17, 20) = 1.0
        B_T(17, 21) = 1.0

        G_T(17, 18) = 1.0
        G_T(17, 19) = 1.022749748
        G_T(17, 20) = 1.0
        G_T(17, 21) = 0.954215746

        B_T(18, 19) = 1.0
        B_T(18, 20) = 1.0
        B_T(18, 21) = 1.0

        G_T(18, 19) = 0.940587083
        G_T(18, 20) = 1.0
        G_T(18, 21) = 1.070941866

        B_T(19, 20) = 1.0
        B_T(19, 21) = 1.0

        G_T(19, 20) = 1.0
        G_T(19, 21) = 1.0

        ' Last pair of the 21-component set. After this assignment, every i < j cell of both
        ' tables has been written.
        B_T(20, 21) = 1.0

        G_T(20, 21) = 1.0

    End Sub

    '******************************************************************************
    'Calc molar density from pressure with Laguerre deflation method
    '******************************************************************************

    Private Function Calc_Molar_D_rev1(ByRef P As Single, ByRef T As Single, ByRef X() As Decimal, ByRef T_R As Double, ByRef D_R As Double) As Double

        ' Finds the density at which the computed pressure meets P using a decimal staircase
        ' search. Each outer pass adds back one step, divides the step by 10, and walks down in up
        ' to ten steps until the computed pressure falls below P. The steps run 10, 1, 0.1, 0.01,
        ' 0.001 and 0.0001, so six passes give the answer to 0.0001 unless a trial lands within
        ' 0.000001 of P first. The additions total 100 + 10 + 1 + 0.1 + 0.01 + 0.001, so the
        ' result never exceeds 111.111. DELTA0 itself is returned, not the reduced DELTA.
        Dim i As Short
        Dim DELTA0, DELTA1 As Double
        Dim D As Double
        Dim PassCounter As Short = 0

        ' Starting step. The first pass adds it in full to DELTA0, which begins at 0, so the
        ' search starts at 100 before the step is cut to 10.
        Dim LoopDensity As Double = 100.0
        ' Stop threshold. The pass that walks in steps of 0.0001 is the first whose step falls
        ' below it, so that pass is the last one.
        Dim DeltaPrec As Double = 0.0005
        '-----------------------------------------------------------------------------------------
        'Calculation

        TAU = T_R / T

        Do

            ' Adds back the step that last took the pressure below P, so the finer walk restarts
            ' just above the crossing. Example: if the pass with step 10 stops at 60, the first
            ' value below P, the next pass adds 10 back to reach 70 and walks 69, 68 and onward in
            ' steps of 1.
            DELTA0 = DELTA0 + LoopDensity
            LoopDensity = LoopDensity / 10.0

            ' Ten trials of the reduced step span exactly the amount added at the top of the pass.
            For i = 1 To 10

                'Reduced density
                DELTA = DELTA0 * D_R
                'Get differentials of alpha up to first order  
                DELTA1 = Calc_AlphaR_Delta_1st(DELTA, TAU, X)

                'Pressure
                D = (DELTA0 * 8.314472 * T * (1 + DELTA1)) / 1000

                ' D is a pressure, DELTA0·R·T·(1 + DELTA1)/1000 with R = 8.314472, so P must be in
                ' the units this gives. A match this close ends both loops at once and skips the
                ' remaining finer passes.
                If Abs(D - P) < 0.000001 Then
                    PassCounter = 1
                    Exit For
                ElseIf D < P Then
                    ' First trial below P. This leaves DELTA0 on the low side of the crossing for
                    ' the next pass to step back from.
                    Exit For
                Else
                    DELTA0 = DELTA0 - LoopDensity
                End If

            Next

            ' After the pass with step 0.0001, this ends the search. DELTA0 is then the first
            ' value found below P, within 0.0001 of the crossing if pressure rises with density.
            If LoopDensity < DeltaPrec Then PassCounter = 1

        Loop Until PassCounter = 1

        'Return density
        Calc_Molar_D_rev1 = DELTA0

    End Function

    '******************************************************************************
    'Calc molar density for GERG-2008 VS5 with IAPWS-95
    '******************************************************************************

    Private Function Calc_GERG_08_Molar_D(ByRef pkpa As Double, ByRef tk As Double, ByRef x() As Decimal, ByRef t_r As Double, ByRef d_r As Double) As Double

        ' Solves for molar density by Newton iteration on ln density, starting from the ideal-gas
        ' value pkpa/(R·tk). SumDELTA1 carries −ln d. Each pass corrects it by (ln P_Calc − ln
        ' pkpa) times P_Calc over d·R·tk·(1 + 2·DELTA1 + SumDELTA2), then sets d =
        ' exp(−SumDELTA1). It stops when P_Calc is within 0.000001 of pkpa or after 100 passes,
        ' and returns the last density either way without signalling which. The reduced
        ' temperature must already be stored in the module-level TAU for this tk.
        Dim DELTA1 As Double

        Dim SumDELTA1 As Double = 0.0
        Dim SumDELTA2 As Double = 0.0
        Dim Sum_tmp As Double = 0.0
        Dim P_Calc As Double = 0.0
        Dim count As Short = 0
        Dim p As Double
        Dim d_kmol_m3 As Double
        Const R As Double = 8.314472

        ' Despite its name, p holds R·tk, the pressure per unit density of an ideal gas. Example:
        ' tk = 300 gives 2494.3416, so pkpa = 100 starts d at 0.040091.
        p = R * tk
        d_kmol_m3 = pkpa / p

        ' Equals −ln d for the starting density, so the first Newton step begins from the
        ' ideal-gas guess.
        SumDELTA1 = Log(p / pkpa)

        Do
            'Reduced density
            'alphar0 & density p use kmol/m3, alphar uses mol/cm3
            DELTA = d_kmol_m3 * d_r
            'Get 1st order differential of alphar 
            DELTA1 = Calc_AlphaR_Delta_1st(DELTA, TAU, x)
            'Get 2nd order differential of alphar
            SumDELTA2 = Calc_AlphaR_Delta_2nd(DELTA, TAU, x)
            P_Calc = d_kmol_m3 * p * (1.0# + DELTA1)
            ' Newton step in log space: the log-pressure error is scaled by the pressure over the
            ' slope term, so the step follows how fast pressure grows with ln d. Both P_Calc and
            ' pkpa must be above zero; otherwise Log returns NaN or −Infinity, which then carries
            ' into the returned density.
            Sum_tmp = SumDELTA1 + P_Calc / (d_kmol_m3 * p * (1.0# + 2 * DELTA1 + SumDELTA2)) * (Log(P_Calc) - Log(pkpa))

            d_kmol_m3 = Exp(-Sum_tmp)
            SumDELTA1 = Sum_tmp

            ' The test uses the P_Calc of the density that was just replaced, so the returned
            ' value is one Newton step beyond the one that met the tolerance. The tolerance is
            ' absolute and in the units of pkpa.
            If Abs(P_Calc - pkpa) <= 0.000001 Then Exit Do
            count = count + 1

        Loop While count < 100

        Calc_GERG_08_Molar_D = d_kmol_m3

    End Function

    ''' <summary>
    ''' Reduced Helmholtz energy as the sum of two parts. The ideal part takes T and the density
    ''' LITTLED; the residual part takes the reduced DELTA and TAU. These parameters hide the module
    ''' fields with the same names, so the residual part uses exactly the values passed in.
    ''' </summary>
    Private Function Calc_GERG_08_Helmholtz(ByRef DELTA As Double, ByRef TAU As Double, ByRef T As Double, ByRef LITTLED As Double, ByRef X() As Decimal) As Double


        Dim ALPHA0 As Double = Calc_Alpha0(T, LITTLED, X)
        Dim ALPHAR As Double = Calc_AlphaR(DELTA, TAU, X)

        'Calc Helmholtz
        Calc_GERG_08_Helmholtz = ALPHA0 + ALPHAR

    End Function

    '******************************************************************************
    'Calc alpha0 of Helmholtz Forenergy
    'Eq 6.1 of the GERG Technical Monograph 15 by KUNZ/WAGNER
    '******************************************************************************

    Friend Function Calc_Alpha0(ByRef T As Double, ByRef LITTLED As Double, ByRef X() As Decimal) As Double

        ' Ideal-gas part of the mixture. For each component with a nonzero fraction, it builds
        ' ln(LITTLED/D_0) plus the temperature terms from N_IK0 and the THETA arrays, and adds
        ' X(i)·(that + ln X(i)). Components are read at indices 1 to 21, so X, the THETA arrays
        ' and N_IK0 need at least that many entries. If LITTLED, D_0 or T is not positive, every
        ' component is skipped and the result is 0.
        Dim i As Short
        Dim ALPHA1_T, ALPHA2_T, ARG, TMP As Double
        Dim SUM_A1, SUM_A2, SUMALPHA0_T As Double

        SUMALPHA0_T = 0.0
        ' The same for every component, so it is computed once. With LITTLED or D_0 not positive
        ' it can be NaN or infinite, but the guard below then keeps it out of the sum.
        ALPHA2_T = Log(LITTLED / D_0)
        'Ln of T
        ALPHA1_T = Log(T)

        ' Zero fractions are skipped, which also keeps Log(X(i)) in the mixing term from being
        ' taken at 0.
        For i = 1 To 21

            'Teste ob i modelliert werden kann
            If X(i) <> 0.0D And LITTLED > 0.0 And D_0 > 0.0 And T > 0.0 Then

                ' Reset for each component so the previous component's terms do not carry over.
                ' SUM_A1 gathers the log-sinh terms and SUM_A2 the log-cosh terms.
                SUM_A1 = 0.0
                SUM_A2 = 0.0

                If THETA_4(i) <> 0.0D Then
                    ARG = THETA_4(i) / T
                    ' Abs keeps the logarithm defined if THETA_4 is negative, where sinh is
                    ' negative too. A THETA of 0 would make sinh 0 and the log −Infinity, which
                    ' the zero test above prevents.
                    SUM_A1 = N_IK0(i, 4) * Log(Abs(FNCT_CALC.SinH(ARG)))
                End If

                If THETA_5(i) <> 0.0 Then
                    ARG = THETA_5(i) / T
                    SUM_A2 = N_IK0(i, 5) * Log(Abs(FNCT_CALC.CosH(ARG)))
                End If

                If THETA_6(i) <> 0.0D Then
                    ARG = THETA_6(i) / T
                    SUM_A1 = SUM_A1 + N_IK0(i, 6) * Log(Abs(FNCT_CALC.SinH(ARG)))
                End If

                If THETA_7(i) <> 0.0D Then
                    ARG = THETA_7(i) / T
                    SUM_A2 = SUM_A2 + N_IK0(i, 7) * Log(Abs(FNCT_CALC.CosH(ARG)))
                End If

                ' Sign rule: sinh terms enter with +, cosh terms with −, and k3 enters as −(k3 −
                ' 1)·ln T, so k3 = 1 removes the ln T term. N_IK0(i,2)/T is added outside the
                ' scaled bracket, as is the density logarithm.
                TMP = ALPHA2_T + 1.0000045703443345 * (N_IK0(i, 1) - (N_IK0(i, 3) - 1.0) * ALPHA1_T + SUM_A1 - SUM_A2) + N_IK0(i, 2) / T

                'Eq. 6.1 of the GERG Technical Monograph 15
                SUMALPHA0_T = SUMALPHA0_T + X(i) * (TMP + Log(X(i)))

            End If

        Next

        'Result
        Calc_Alpha0 = SUMALPHA0_T

    End Function

    '******************************************************************************
    'Calc alphar of Helmholtz Forenergy
    'Eq. 6.4 & 6.5 of the GERG Technical Monograph 15 by KUNZ/WAGNER
    '******************************************************************************

    Private Function Calc_AlphaR(ByRef DELTA As Double, ByRef TAU As Double, ByRef X() As Decimal) As Double

        'NP = 1, 2, 4, 5, 6; DELTA *= d_reduced
        Dim SUMALPHAR As Double = Calc_AlphaR0(DELTA, TAU, X)
        'NP = 3, 7 - 58; DELTA *= Density/DIK(x)
        Dim SUMALPHAR_DELTA As Double = Calc_Delta_AlphaR(DELTA, TAU, X)
        'Result
        Calc_AlphaR = SUMALPHAR + SUMALPHAR_DELTA

    End Function

End Module
