Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module FNCT_TABLE
    ''' <summary>
    ''' Starts as False. Because it is a module-level Public field, any code in the program can
    ''' change it, and that change is seen everywhere until it is set again.
    ''' </summary>
    Public calc_tbl_units_are_abs As Boolean = False
    '*************************************************
    '*********CALCULATION TABLE VARIABLE***************
    '*************************************************
    'Specific variables which are needed for various tables
    Public calc_tbl_patm As Single
    ''' <summary>
    ''' Module fields are never reset between tables. Each Single and Short starts at 0 and each
    ''' String at Nothing, and each keeps the last value stored.
    ''' </summary>
    Public calc_tbl_pb As Single
    Public calc_tbl_tb As Single
    Public calc_tbl_hv As Single
    Public calc_tbl_sg As Single
    Public calc_tbl_sg_real As Short
    Public calc_tbl_tf As Single
    Public calc_tbl_mu As Single
    Public calc_tbl_cpcv As Single
    Public calc_tbl_zb As Single
    Public calc_tbl_zf As Single
    Public calc_tbl_z_method As Short
    Public calc_tbl_calc_method As Short
    Public calc_tbl_calc_item As String
    Public calc_tbl_prp As String
    Public calc_tbl_calc_method_str As String
    Public calc_tbl_tbl_name As String


    Public calc_tbl_reg_idx As Short
    Public calc_tbl_reg_cg As Single
    Public calc_tbl_reg_size_type As String
    Public calc_tbl_reg_cg_style As Short

    Public calc_tbl_rlf_idx As Short
    Public calc_tbl_rlf_cv As Single
    Public calc_tbl_rlf_size_type As String

    Public calc_tbl_diaph_mtr_idx As Short
    Public calc_tbl_diaph_z1 As Single
    Public calc_tbl_diaph_size_type As String

    Public calc_tbl_turb_mtr_idx As Short
    Public calc_tbl_turb_range As Single
    Public calc_tbl_turb_size_type As String

    Public calc_tbl_rot_mtr_idx As Short
    Public calc_tbl_rot_size_type As String


    Public calc_tbl_orf_calc_item As Short
    Public calc_tbl_orf_dptap As Short
    Public calc_tbl_orf_d As Single
    Public calc_tbl_orf_ignored As Short
    Public calc_tbl_orf_ptap As Short
    Public calc_tbl_orf_tr_orf As Single
    Public calc_tbl_orf_x_orf As Single
    Public calc_tbl_orf_detail As String
    Public calc_tbl_orf_tr_tube As Single
    Public calc_tbl_orf_x_tube As Single
    Public calc_tbl_orf_roe As Single
    Public calc_tbl_orf_roestp As Single
    Public calc_tbl_orf_zs As Single
    Public calc_tbl_orf_size As String

    Public calc_tbl_cone_y_style As Short
    Public calc_tbl_cone_orf As Single
    Public calc_tbl_cone_d As Single
    Public calc_tbl_cone_ignored As Short
    Public calc_tbl_vel_pipe As Single
    Public calc_tbl_cone_tr_orf As Single
    Public calc_tbl_cone_x_orf As Single
    Public calc_tbl_cone_detail As String
    Public calc_tbl_cone_tr_tube As Single
    Public calc_tbl_cone_x_tube As Single
    Public calc_tbl_cone_roe As Single
    Public calc_tbl_cone_cf As Single
    Public calc_tbl_vel_throat As Single
    Public calc_tbl_cone_mf As Single
    Public calc_tbl_z_roe As Single

    Public calc_tbl_sonic_detail As String

    Public calc_tbl_pipeflow_d_calc As Single
    Public calc_tbl_pipeflow_l_calc As Single
    Public calc_tbl_pipeflow_e As Single
    Public calc_tbl_pipeflow_r As Single
    Public calc_tbl_pipeflow_z1 As Single
    Public calc_tbl_pipeflow_z2 As Single
    Public calc_tbl_pipeflow_p1a As Single
    Public calc_tbl_pipeflow_p2a As Single
    Public calc_tbl_pipeflow_size_type As String

    Public calc_tbl_qstd_p2 As Single
    Public calc_tbl_qstd_q1 As Single
    ''' <summary>
    ''' This is declared Double while q1 and the other qstd numbers are Single. With Option Strict
    ''' Off, assigning it to a Single narrows its precision silently instead of failing to compile.
    ''' </summary>
    Public calc_tbl_qstd_q2 As Double
    Public calc_tbl_qstd_t2 As Single
    Public calc_tbl_qstd_qus1 As String
    Public calc_tbl_qstd_qus2 As String

    ''' <summary>
    ''' These arrays are declared without bounds, so they are Nothing until they are allocated with
    ''' ReDim. Indexing them or reading Length before then throws a NullReferenceException.
    ''' </summary>
    Public calc_tbl_hydrate_x() As Single
    Public calc_tbl_therm_x() As Double
    Public calc_tbl_therm_pp() As Single

    ''' <summary>
    ''' The constants run from 1 to 14 with no gaps or duplicates, so every Case in
    ''' Get_Table_Ini_Suffix can be reached. A new table type needs an unused value and a matching
    ''' Case, or its suffix comes back empty.
    ''' </summary>
    Public Const CALC_TABLE_REG As Short = 1
    Public Const CALC_TABLE_RLF As Short = 2
    Public Const CALC_TABLE_DIAPH As Short = 3
    Public Const CALC_TABLE_TURBINE As Short = 4
    Public Const CALC_TABLE_ROTARY As Short = 5
    Public Const CALC_TABLE_ORIFICE As Short = 6
    Public Const CALC_TABLE_CONE As Short = 7
    Public Const CALC_TABLE_ZF As Short = 8
    Public Const CALC_TABLE_SOS As Short = 9
    Public Const CALC_TABLE_PIPEFLOW As Short = 10
    Public Const CALC_TABLE_QSTD As Short = 11
    Public Const CALC_TABLE_HYDRATE As Short = 12
    Public Const CALC_TABLE_PATM As Short = 13
    Public Const CALC_TABLE_THERM As Short = 14

    Public calc_tbl_gp As FNCT_PROP.BASE_PROP
    ''' <summary>
    ''' This is a plain Short, and nothing here limits it to the 1–14 range the constants use.
    ''' </summary>
    Public calc_table_idx As Short

    ''' <summary>
    ''' This is typed as Object, so with Option Strict Off every member access on it is late-bound
    ''' and resolved at run time. A misspelled member, or a call while it is Nothing, fails only
    ''' when that line runs.
    ''' </summary>
    Public thermo_form As Object
    ''' <summary>
    ''' Maps a table-type constant to its settings-file suffix with one Select Case on the value.
    ''' For example, idx 7 (CALC_TABLE_CONE) gives "cone", idx 10 gives "pipe" and idx 1 gives
    ''' "reg". The suffixes are two to four characters long, so they are not all the same length.
    ''' </summary>
    Public Function Get_Table_Ini_Suffix(ByVal idx As Short) As String
        ' Because this starts as an empty string, any idx outside 1–14, such as 0, 15 or a
        ' negative value, returns "" rather than Nothing. Callers must check for an empty suffix
        ' themselves.
        Dim result As String = ""
        Select Case idx
            Case CALC_TABLE_REG
                result = "reg"
            Case CALC_TABLE_RLF
                result = "rlf"
            Case CALC_TABLE_DIAPH
                result = "dph"
            Case CALC_TABLE_TURBINE
                result = "trb"
            Case CALC_TABLE_ROTARY
                result = "rtr"
            Case CALC_TABLE_ORIFICE
                result = "orf"
            Case CALC_TABLE_CONE
                result = "cone"
            Case CALC_TABLE_ZF
                result = "zf"
            Case CALC_TABLE_SOS
                result = "sos"
            Case CALC_TABLE_PIPEFLOW
                result = "pipe"
            Case CALC_TABLE_QSTD
                result = "qst"
            Case CALC_TABLE_HYDRATE
                result = "hyd"
            Case CALC_TABLE_PATM
                result = "patm"
            Case CALC_TABLE_THERM
                result = "thm"
        End Select
        ' Assigning to the function name sets the return value, so there is one exit point that
        ' returns whatever the Select Case stored.
        Get_Table_Ini_Suffix = result
    End Function
End Module
