Module FNCT_THERM
    ''' <summary>
    ''' ITEM codes that Calc_Therm forwards unchanged to the method it selects.
    ''' </summary>
    Public Const idx_therm_calc_item_enthalpy As Short = 1
    Public Const idx_therm_calc_item_entropy As Short = 2
    Public Const idx_therm_calc_item_cv As Short = 3
    Public Const idx_therm_calc_item_cp As Short = 4
    Public Const idx_therm_calc_item_jt As Short = 5
    Public Const aga10_2003_therm_calc_method As Short = 1
    Public Const aga8_2017_therm_calc_method As Short = 2
    Public Const gerg_2008_therm_calc_method As Short = 3

    ''' <summary>
    ''' Dispatches on METHOD: 1 goes to Calc_AGA10_Therm, 2 to Calc_AGA8_17_Therm and 3 to
    ''' Calc_GERG_08_Therm. Each receives the same state arguments, with HR, SR, CV, CP, JT and both
    ''' detail strings passed by reference. Only the AGA8-2017 branch receives pb, tb and prp_file.
    ''' Any other METHOD matches no case and returns 0.
    ''' </summary>
    Function Calc_Therm(ByRef METHOD As Short, ByRef ITEM As Short, ByRef PF As Single, ByRef TF As Single, ByRef ZF As Single, ByRef ZB As Single, ByRef ROE As Single, ByRef PATM As Single, ByRef pp() As Single, ByRef pb As Single, ByRef tb As Single, ByRef HR As Single, ByRef SR As Single, ByRef CV As Single, ByRef CP As Single, ByRef JT As Single, ByRef DETAIL1 As String, ByRef DETAIL2 As String, ByRef prp_file As String) As Single

        Select Case METHOD
            '----------------- AGA10
            Case 1
                'At this time all THERM data returned for AGA10 method is the same as the METHOD.
                Calc_Therm = Calc_AGA10_Therm(ITEM, PF, TF, ZF, ZB, ROE, PATM, pp, HR, SR, CV, CP, JT, DETAIL1, DETAIL2, 1)

            '----------------- AGA8-2017
            Case 2
                Calc_Therm = Calc_AGA8_17_Therm(ITEM, PF, TF, ZF, ZB, ROE, PATM, pp, pb, tb, HR, SR, CV, CP, JT, DETAIL1, DETAIL2, prp_file)

            '----------------- GERG-08
            Case 3
                Calc_Therm = Calc_GERG_08_Therm(ITEM, PF, TF, ZF, ZB, ROE, PATM, pp, HR, SR, CV, CP, JT, DETAIL1, DETAIL2)

        End Select

    End Function

End Module
