Module FNCT_VERNO

    ''' <summary>
    ''' Every tag is the same six-character text, which fits within the ten characters VER_STR_LEN
    ''' allows. A tag longer than ten would exceed that width.
    ''' </summary>
    Public Const CLUT_VER As String = "GC.6.0"
    Public Const FLUT_VER As String = "GC.6.0"
    Public Const PLUT_VER As String = "GC.6.0"
    Public Const RLUT_VER As String = "GC.6.0"
    Public Const RVLUT_VER As String = "GC.6.0"
    Public Const VLUT_VER As String = "GC.6.0"
    Public Const WLUT_VER As String = "GC.6.0"
    Public Const MLUT_VER As String = "GC.6.0"
    Public Const ELUT_VER As String = "GC.6.0"
    Public Const ALUT_VER As String = "GC.6.0"
    Public Const REG_TBL_VER As String = "GC.6.0"


    Public Const VER_STR_LEN As Short = 10

End Module
