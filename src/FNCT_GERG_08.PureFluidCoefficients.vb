' Loads four module-level tables that describe each pure component's residual terms. N_IK holds
' the coefficients, and C_IK, D_IK and T_IK hold the matching exponents, all indexed as (row,
' term) with 21 component rows and up to 24 term columns. Each routine first zeroes all 21 by 24
' entries, then writes only the terms a row uses: 24 for rows 1, 2 and 4, 22 for row 3, 14 for row
' 15, 16 for row 18 and 12 for every other row. An entry (i, k) means something only together with
' the same (i, k) in the other three tables, so row order and term counts must agree across all
' four routines. Both property functions call all four routines before they solve for density.
Partial Module FNCT_GERG_08

    ''' <summary>
    ''' Fills N_IK, the coefficients of the pure-fluid residual terms, in the same row order as
    ''' Set_Critical_Values and with the same term counts as Set_C_Single, Set_D_Single and
    ''' Set_T_Single. Columns past a row's last term stay 0.
    ''' </summary>
    Private Sub Set_N_Single()

        ' Zeroing all 504 entries makes the result independent of whatever N_IK held before. Both
        ' property functions call this routine on every calculation, so the table always ends with
        ' the same contents. This routine never writes index 0 of either dimension.
        For i As Short = 1 To 21
            For j As Short = 1 To 24
                N_IK(i, j) = 0
            Next
        Next

        ' Methane
        N_IK(1, 1) = 0.57335704239162D
        ' Each literal carries the D type character, which makes it a Decimal in Visual Basic, and
        ' it is converted to N_IK's element type when stored. None of the coefficients written
        ' below is zero, so a 0 in N_IK appears only in a column past the row's last term.
        N_IK(1, 2) = -1.676068752373D
        N_IK(1, 3) = 0.23405291834916D
        N_IK(1, 4) = -0.21947376343441D
        N_IK(1, 5) = 0.016369201404128D
        N_IK(1, 6) = 0.01500440638928D
        N_IK(1, 7) = 0.098990489492918D
        N_IK(1, 8) = 0.58382770929055D
        N_IK(1, 9) = -0.7478686756039D
        N_IK(1, 10) = 0.30033302857974D
        N_IK(1, 11) = 0.20985543806568D
        N_IK(1, 12) = -0.018590151133061D
        N_IK(1, 13) = -0.15782558339049D
        N_IK(1, 14) = 0.12716735220791D
        N_IK(1, 15) = -0.032019743894346D
        N_IK(1, 16) = -0.068049729364536D
        N_IK(1, 17) = 0.024291412853736D
        N_IK(1, 18) = 0.0051440451639444D
        N_IK(1, 19) = -0.019084949733532D
        N_IK(1, 20) = 0.0055229677241291D
        N_IK(1, 21) = -0.0044197392976085D
        N_IK(1, 22) = 0.040061416708429D
        N_IK(1, 23) = -0.033752085907575D
        N_IK(1, 24) = -0.0025127658213357D

        ' Nitrogen
        N_IK(2, 1) = 0.59889711801201D
        ' Row 2 fills the same 24 columns as row 1. Set_C_Single, Set_D_Single and Set_T_Single
        ' give rows 1 and 2 identical exponents, so these two rows differ only in their N_IK
        ' coefficients.
        N_IK(2, 2) = -1.6941557480731D
        N_IK(2, 3) = 0.24579736191718D
        N_IK(2, 4) = -0.23722456755175D
        N_IK(2, 5) = 0.017954918715141D
        N_IK(2, 6) = 0.014592875720215D
        N_IK(2, 7) = 0.10008065936206D
        N_IK(2, 8) = 0.73157115385532D
        N_IK(2, 9) = -0.88372272336366D
        N_IK(2, 10) = 0.31887660246708D
        N_IK(2, 11) = 0.20766491728799D
        N_IK(2, 12) = -0.019379315454158D
        N_IK(2, 13) = -0.16936641554983D
        N_IK(2, 14) = 0.13546846041701D
        N_IK(2, 15) = -0.033066712095307D
        N_IK(2, 16) = -0.060690817018557D
        N_IK(2, 17) = 0.012797548292871D
        N_IK(2, 18) = 0.0058743664107299D
        N_IK(2, 19) = -0.018451951971969D
        N_IK(2, 20) = 0.0047226622042472D
        N_IK(2, 21) = -0.0052024079680599D
        N_IK(2, 22) = 0.043563505956635D
        N_IK(2, 23) = -0.036251690750939D
        N_IK(2, 24) = -0.0028974026866543D

        ' Carbon dioxide
        N_IK(3, 1) = 0.52646564804653D
        ' Row 3 ends at column 22, matching its 22 exponents in the other tables, so N_IK(3, 23)
        ' and N_IK(3, 24) keep the 0 from the clearing loop.
        N_IK(3, 2) = -1.4995725042592D
        N_IK(3, 3) = 0.27329786733782D
        N_IK(3, 4) = 0.12949500022786D
        N_IK(3, 5) = 0.15404088341841D
        N_IK(3, 6) = -0.58186950946814D
        N_IK(3, 7) = -0.18022494838296D
        N_IK(3, 8) = -0.095389904072812D
        N_IK(3, 9) = -0.0080486819317679D
        N_IK(3, 10) = -0.03554775127309D
        N_IK(3, 11) = -0.28079014882405D
        N_IK(3, 12) = -0.082435890081677D
        N_IK(3, 13) = 0.010832427979006D
        N_IK(3, 14) = -0.0067073993161097D
        N_IK(3, 15) = -0.0046827907600524D
        N_IK(3, 16) = -0.028359911832177D
        N_IK(3, 17) = 0.019500174744098D
        N_IK(3, 18) = -0.21609137507166D
        N_IK(3, 19) = 0.43772794926972D
        N_IK(3, 20) = -0.22130790113593D
        N_IK(3, 21) = 0.015190189957331D
        N_IK(3, 22) = -0.0153809489533D

        ' Ethane
        N_IK(4, 1) = 0.63596780450714D
        ' Row 4 returns to 24 columns and shares its exponent layout with rows 1 and 2, although
        ' each exponent routine writes that layout for row 4 as its own statements.
        N_IK(4, 2) = -1.7377981785459D
        N_IK(4, 3) = 0.28914060926272D
        N_IK(4, 4) = -0.33714276845694D
        N_IK(4, 5) = 0.022405964699561D
        N_IK(4, 6) = 0.015715424886913D
        N_IK(4, 7) = 0.11450634253745D
        N_IK(4, 8) = 1.0612049379745D
        N_IK(4, 9) = -1.2855224439423D
        N_IK(4, 10) = 0.39414630777652D
        N_IK(4, 11) = 0.31390924682041D
        N_IK(4, 12) = -0.021592277117247D
        N_IK(4, 13) = -0.21723666564905D
        N_IK(4, 14) = -0.28999574439489D
        N_IK(4, 15) = 0.42321173025732D
        N_IK(4, 16) = 0.04643410025926D
        N_IK(4, 17) = -0.13138398329741D
        N_IK(4, 18) = 0.011492850364368D
        N_IK(4, 19) = -0.033387688429909D
        N_IK(4, 20) = 0.015183171583644D
        N_IK(4, 21) = -0.0047610805647657D
        N_IK(4, 22) = 0.046917166277885D
        N_IK(4, 23) = -0.039401755804649D
        N_IK(4, 24) = -0.0032569956247611D

        ' Propane
        N_IK(5, 1) = 1.0403973107358D
        ' From this row on, most rows stop at column 12, so columns 13 to 24 of rows 5 to 14, 16,
        ' 17, 19, 20 and 21 hold only the cleared 0.
        N_IK(5, 2) = -2.8318404081403D
        N_IK(5, 3) = 0.84393809606294D
        N_IK(5, 4) = -0.076559591850023D
        N_IK(5, 5) = 0.09469737305728D
        N_IK(5, 6) = 0.00024796475497006D
        N_IK(5, 7) = 0.2774376042287D
        N_IK(5, 8) = -0.043846000648377D
        N_IK(5, 9) = -0.2699106478435D
        N_IK(5, 10) = -0.06931341308986D
        N_IK(5, 11) = -0.029632145981653D
        N_IK(5, 12) = 0.01404012675138D

        ' Isobutane
        N_IK(6, 1) = 1.04293315891D
        N_IK(6, 2) = -2.8184272548892D
        N_IK(6, 3) = 0.8617623239785D
        N_IK(6, 4) = -0.10613619452487D
        N_IK(6, 5) = 0.098615749302134D
        N_IK(6, 6) = 0.00023948208682322D
        N_IK(6, 7) = 0.3033000485695D
        N_IK(6, 8) = -0.041598156135099D
        N_IK(6, 9) = -0.29991937470058D
        N_IK(6, 10) = -0.080369342764109D
        N_IK(6, 11) = -0.029761373251151D
        N_IK(6, 12) = 0.01305963030314D

        ' n-Butane
        N_IK(7, 1) = 1.0626277411455D
        N_IK(7, 2) = -2.862095182835D
        N_IK(7, 3) = 0.88738233403777D
        N_IK(7, 4) = -0.12570581155345D
        N_IK(7, 5) = 0.10286308708106D
        N_IK(7, 6) = 0.00025358040602654D
        N_IK(7, 7) = 0.32325200233982D
        N_IK(7, 8) = -0.037950761057432D
        N_IK(7, 9) = -0.32534802014452D
        N_IK(7, 10) = -0.079050969051011D
        N_IK(7, 11) = -0.020636720547775D
        N_IK(7, 12) = 0.005705380933475D

        ' Isopentane
        N_IK(8, 1) = 1.0963D
        ' Rows 8, 13, 14, 17 and 19 are written with at most five significant digits, while most
        ' other rows carry about fourteen, so results for those components rest on the shorter
        ' values.
        N_IK(8, 2) = -3.0402D
        N_IK(8, 3) = 1.0317D
        N_IK(8, 4) = -0.1541D
        N_IK(8, 5) = 0.11535D
        N_IK(8, 6) = 0.00029809D
        N_IK(8, 7) = 0.39571D
        N_IK(8, 8) = -0.045881D
        N_IK(8, 9) = -0.35804D
        N_IK(8, 10) = -0.10107D
        N_IK(8, 11) = -0.035484D
        N_IK(8, 12) = 0.018156D

        ' n-Pentane
        N_IK(9, 1) = 1.0968643098001D
        N_IK(9, 2) = -2.9988888298061D
        N_IK(9, 3) = 0.99516886799212D
        N_IK(9, 4) = -0.16170708558539D
        N_IK(9, 5) = 0.11334460072775D
        N_IK(9, 6) = 0.00026760595150748D
        N_IK(9, 7) = 0.40979881986931D
        N_IK(9, 8) = -0.040876423083075D
        N_IK(9, 9) = -0.38169482469447D
        N_IK(9, 10) = -0.10931956843993D
        N_IK(9, 11) = -0.03207322332799D
        N_IK(9, 12) = 0.016877016216975D

        ' n-Hexane
        N_IK(10, 1) = 1.0553238013661D
        N_IK(10, 2) = -2.6120615890629D
        N_IK(10, 3) = 0.7661388296726D
        N_IK(10, 4) = -0.29770320622459D
        N_IK(10, 5) = 0.11879907733358D
        N_IK(10, 6) = 0.00027922861062617D
        N_IK(10, 7) = 0.46347589844105D
        N_IK(10, 8) = 0.011433196980297D
        N_IK(10, 9) = -0.48256968738131D
        N_IK(10, 10) = -0.093750558924659D
        N_IK(10, 11) = -0.0067273247155994D
        N_IK(10, 12) = -0.0051141583585428D

        ' n-Heptane
        N_IK(11, 1) = 1.0543747645262D
        N_IK(11, 2) = -2.6500681506144D
        N_IK(11, 3) = 0.81730047827543D
        N_IK(11, 4) = -0.30451391253428D
        N_IK(11, 5) = 0.122538687108D
        N_IK(11, 6) = 0.00027266472743928D
        N_IK(11, 7) = 0.4986582568167D
        N_IK(11, 8) = -0.00071432815084176D
        N_IK(11, 9) = -0.5423689552545D
        N_IK(11, 10) = -0.13801821610756D
        N_IK(11, 11) = -0.0061595287380011D
        N_IK(11, 12) = 0.00048602510393022D

        ' n-Octane
        N_IK(12, 1) = 1.0722544875633D
        N_IK(12, 2) = -2.4632951172003D
        N_IK(12, 3) = 0.65386674054928D
        N_IK(12, 4) = -0.36324974085628D
        N_IK(12, 5) = 0.12713269626764D
        N_IK(12, 6) = 0.0003071357277793D
        N_IK(12, 7) = 0.5265685698754D
        N_IK(12, 8) = 0.019362862857653D
        N_IK(12, 9) = -0.58939426849155D
        N_IK(12, 10) = -0.14069963991934D
        N_IK(12, 11) = -0.0078966330500036D
        N_IK(12, 12) = 0.0033036597968109D

        ' n-Nonane
        N_IK(13, 1) = 1.1151D
        N_IK(13, 2) = -2.702D
        N_IK(13, 3) = 0.83416D
        N_IK(13, 4) = -0.38828D
        N_IK(13, 5) = 0.1376D
        N_IK(13, 6) = 0.00028185D
        N_IK(13, 7) = 0.62037D
        N_IK(13, 8) = 0.015847D
        N_IK(13, 9) = -0.61726D
        N_IK(13, 10) = -0.15043D
        N_IK(13, 11) = -0.012982D
        N_IK(13, 12) = 0.0044325D

        ' n-Decane
        N_IK(14, 1) = 1.0461D
        N_IK(14, 2) = -2.4807D
        N_IK(14, 3) = 0.74372D
        N_IK(14, 4) = -0.52579D
        N_IK(14, 5) = 0.15315D
        N_IK(14, 6) = 0.00032865D
        N_IK(14, 7) = 0.84178D
        N_IK(14, 8) = 0.055424D
        N_IK(14, 9) = -0.73555D
        N_IK(14, 10) = -0.18507D
        N_IK(14, 11) = -0.020775D
        N_IK(14, 12) = 0.012335D

        ' Hydrogen
        N_IK(15, 1) = 5.3579928451252D
        ' Row 15 has 14 coefficients. Its terms 1 and 2, about 5.36 and -6.21, are the largest
        ' magnitudes written anywhere in N_IK.
        N_IK(15, 2) = -6.2050252530595D
        N_IK(15, 3) = 0.13830241327086D
        N_IK(15, 4) = -0.071397954896129D
        N_IK(15, 5) = 0.015474053959733D
        N_IK(15, 6) = -0.14976806405771D
        N_IK(15, 7) = -0.026368723988451D
        N_IK(15, 8) = 0.056681303156066D
        N_IK(15, 9) = -0.060063958030436D
        N_IK(15, 10) = -0.45043942027132D
        N_IK(15, 11) = 0.424788402445D
        N_IK(15, 12) = -0.021997640827139D
        N_IK(15, 13) = -0.01049952137453D
        N_IK(15, 14) = -0.0028955902866816D

        ' Oxygen
        N_IK(16, 1) = 0.88878286369701D
        N_IK(16, 2) = -2.4879433312148D
        N_IK(16, 3) = 0.59750190775886D
        N_IK(16, 4) = 0.0096501817061881D
        N_IK(16, 5) = 0.07197042871277D
        N_IK(16, 6) = 0.00022337443000195D
        N_IK(16, 7) = 0.18558686391474D
        N_IK(16, 8) = -0.03812936803576D
        N_IK(16, 9) = -0.15352245383006D
        N_IK(16, 10) = -0.026726814910919D
        N_IK(16, 11) = -0.025675298677127D
        N_IK(16, 12) = 0.0095714302123668D

        ' Carbon monoxide
        N_IK(17, 1) = 0.90554D
        N_IK(17, 2) = -2.4515D
        N_IK(17, 3) = 0.53149D
        N_IK(17, 4) = 0.024173D
        N_IK(17, 5) = 0.072156D
        N_IK(17, 6) = 0.00018818D
        N_IK(17, 7) = 0.19405D
        N_IK(17, 8) = -0.043268D
        N_IK(17, 9) = -0.12778D
        N_IK(17, 10) = -0.027896D
        N_IK(17, 11) = -0.034154D
        N_IK(17, 12) = 0.016329D

        ' Water
        N_IK(18, 1) = 0.82728408749586D
        ' Row 18 is the one 16-term row, so its columns 17 to 24 stay 0.
        N_IK(18, 2) = -1.8602220416584D
        N_IK(18, 3) = -1.1199009613744D
        N_IK(18, 4) = 0.15635753976056D
        N_IK(18, 5) = 0.87375844859025D
        N_IK(18, 6) = -0.36674403715731D
        N_IK(18, 7) = 0.053987893432436D
        N_IK(18, 8) = 1.0957690214499D
        N_IK(18, 9) = 0.053213037828563D
        N_IK(18, 10) = 0.013050533930825D
        N_IK(18, 11) = -0.41079520434476D
        N_IK(18, 12) = 0.1463744334412D
        N_IK(18, 13) = -0.055726838623719D
        N_IK(18, 14) = -0.0112017741438D
        N_IK(18, 15) = -0.0066062758068099D
        N_IK(18, 16) = 0.0046918522004538D

        ' Hydrogen sulfide
        N_IK(19, 1) = 0.87641D
        N_IK(19, 2) = -2.0367D
        N_IK(19, 3) = 0.21634D
        N_IK(19, 4) = -0.050199D
        N_IK(19, 5) = 0.066994D
        N_IK(19, 6) = 0.00019076D
        N_IK(19, 7) = 0.20227D
        N_IK(19, 8) = -0.0045348D
        N_IK(19, 9) = -0.2223D
        N_IK(19, 10) = -0.034714D
        N_IK(19, 11) = -0.014885D
        N_IK(19, 12) = 0.0074154D

        ' Helium
        N_IK(20, 1) = -0.45579024006737D
        ' Row 20 is the only row whose first coefficient is negative and whose second is positive.
        ' Every other row starts with a positive term 1 and a negative term 2.
        N_IK(20, 2) = 1.2516390754925D
        N_IK(20, 3) = -1.5438231650621D
        N_IK(20, 4) = 0.020467489707221D
        N_IK(20, 5) = -0.34476212380781D
        N_IK(20, 6) = -0.020858459512787D
        N_IK(20, 7) = 0.016227414711778D
        N_IK(20, 8) = -0.057471818200892D
        N_IK(20, 9) = 0.019462416430715D
        N_IK(20, 10) = -0.03329568012302D
        N_IK(20, 11) = -0.010863577372367D
        N_IK(20, 12) = -0.022173365245954D

        ' Argon
        N_IK(21, 1) = 0.85095714803969D
        ' Row 21 is the highest row that any of the four routines clears or writes, and every
        ' clearing loop is bounded at 21.
        N_IK(21, 2) = -2.400322294348D
        N_IK(21, 3) = 0.54127841476466D
        N_IK(21, 4) = 0.016919770692538D
        N_IK(21, 5) = 0.068825965019035D
        N_IK(21, 6) = 0.00021428032815338D
        N_IK(21, 7) = 0.17429895321992D
        N_IK(21, 8) = -0.033654495604194D
        N_IK(21, 9) = -0.13526799857691D
        N_IK(21, 10) = -0.016387350791552D
        N_IK(21, 11) = -0.024987666851475D
        N_IK(21, 12) = 0.0088769204815709D

    End Sub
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
            ' The inner loop covers rows 1 and 2, and the statement after it covers row 4, so row
            ' 3 is skipped. After these four loops, for example, C_IK(2, 9) is 1, C_IK(4, 15) is
            ' 2, C_IK(1, 19) is 3 and C_IK(4, 22) is 6.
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
            ' Six is the largest value C_IK holds, and it is used only in these columns of rows 1,
            ' 2 and 4 and in row 3 terms 21 and 22.
            For i As Short = 1 To 2
                C_IK(i, j) = 6
            Next
            C_IK(4, j) = 6
        Next

        ' Row 3 has its own 22-term layout, and here the loop variable i is the term (column)
        ' index, not the row. Terms 1-4 stay 0.
        For i As Short = 5 To 10
            ' After these loops, row 3 reads by term 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 2, 2, 3, 3, 3,
            ' 3, 3, 5, 5, 5, 6, 6. No loop assigns 4, so the values go straight from 3 to 5 at
            ' term 18.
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
            ' Each pass of j writes 14 rows: ten from the 5 to 14 loop, two from the 16 to 17
            ' loop, and rows 19 and 21 singly.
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
            ' Row 15 ends up as 0, 0, 0, 0, 0, 1, 1, 1, 1, 2, 2, 3, 3, 5, and its columns 15 to 24
            ' stay 0.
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
            ' Row 18 ends up as seven 0s followed by 1, 1, 1, 2, 2, 2, 3, 5, 5.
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
            ' Row 20 ends up as 0, 0, 0, 0, 1, 1, 1, 1, 1, 2, 3, 3. Its 1s and 2s split 5 and 1,
            ' where the shared layout splits them 2 and 2.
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
            ' In this layout, the six terms with C_IK 0 take D_IK 1, 1, 2, 2, 4, 4. From term 7
            ' on, each D_IK pairs with the C_IK set for the same column, so term 12, for instance,
            ' has D_IK 6 and C_IK 1.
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

        ' This block is needed because the loop above stops at row 2. Without these 24 lines,
        ' every column of row 4 would keep only the cleared 0.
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
            ' Rows 5 to 14, 16, 17, 19 and 21 receive the same C_IK, D_IK and T_IK values in all
            ' three exponent routines, so these 14 components differ only through N_IK. Term 6
            ' here has D_IK 7 with C_IK 0.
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

        ' Row 21 completes the same 14-row set that Set_C_Single groups into its shared loops.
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
        ' Paired with C_IK, term 11 has D_IK 1 and C_IK 2, and terms 18 to 20 have D_IK 5 and C_IK
        ' 5. Terms 1 to 4, whose C_IK is 0, take D_IK 1, 1, 2, 3.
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
        ' Term 6 is the first with a nonzero C_IK (1), and its D_IK is 1. Term 14, the only one
        ' with C_IK 5, also has D_IK 1.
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
        ' Terms 15 and 16 pair D_IK 1 with C_IK 5, while the seven leading terms with C_IK 0 take
        ' D_IK 1, 1, 1, 2, 2, 3, 4.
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
        ' Term 10, the only term in this row with C_IK 2, takes D_IK 2. Terms 7 to 9 take D_IK 5
        ' with C_IK 1.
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
                ' Across the four routines, each property calculation clears 4 times 504 entries
                ' before writing any values.
                T_IK(i, j) = 0
            Next
        Next

        ' Rows 1, 2 and 4 share these values again, and row 4 is a separate copy starting below.
        For i As Short = 1 To 2
            ' Every T_IK value, here and in the rows below, is a multiple of 0.125, so each is
            ' held exactly whether the element type is Decimal or Double. For row 1, term 19 has
            ' C_IK 3, D_IK 3 and T_IK 14, and term 24 has C_IK 6, D_IK 7 and T_IK 16.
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
            ' Term 1 is 0.25 here, against 0.125 in the 24-term layout. The last two terms, 14.5
            ' and 12, pair with C_IK 3 and with D_IK 3 and 4.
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
        ' As worked row 3 entries, term 18 has C_IK 5, D_IK 5 and T_IK 24, and term 22 has C_IK 6,
        ' D_IK 5 and T_IK 26.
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
        ' Term 7 pairs its T_IK of 0 with C_IK 1 and D_IK 5. Term 14 pairs T_IK 8 with C_IK 5 and
        ' D_IK 1.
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
        ' As worked row 18 entries, term 8 has C_IK 1, D_IK 1 and T_IK 1.5, and term 16 has C_IK
        ' 5, D_IK 1 and T_IK 6.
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
        ' Term 4, whose D_IK is 4 rather than the shared layout's 2, has T_IK 1 here. Terms 11 and
        ' 12 end the row with C_IK 3 and T_IK 4.5 and 5.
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
