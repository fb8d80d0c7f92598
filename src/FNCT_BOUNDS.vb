''' <summary>
''' Module containing Program Limits for LantaNia Routines
''' </summary>
Module FNCT_BOUNDS
    ''' <summary>
    ''' Pressure and temperature are bounded below by zero and above by fixed ceilings.
    ''' </summary>
    Public Const min_abs_pressure As Double = 0.0
    Public Const max_abs_pressure As Double = 10000.0
    Public Const min_abs_temp As Double = 0.0
    Public Const max_abs_temp As Double = 910.67
    ''' <summary>
    ''' This limit is a Single, while the other limits here are Double.
    ''' </summary>
    Public Const MAX_PATM_ELEV As Single = 57000 ' feet (17375 meters)
    Public Const min_patm_elev As Double = -(41851290)
    Public Const max_compressibility As Double = 2.0

    Public Const max_velocity As Double = 983571056.0

    ''' <summary>
    ''' Row limit of 1000 per table, declared Long.
    ''' </summary>
    Public Const max_num_tbl_rows As Long = 1000

End Module
