Option Strict Off
Option Explicit On

''' <summary>
''' Holds the program-wide state that the rest of the calculator reads and writes directly: fixed
''' constants, preference switches, code-compliance selectors, solution tolerances, print and search
''' settings, file paths, licence fields and equipment lookup lists. Because it is a Module, every
''' member is shared, there is exactly one copy, and any code in the LantaNia namespace can reach a
''' member by its bare name. Nothing here assigns a value at run time, so numeric fields start at 0,
''' strings at Nothing, and unbounded arrays stay Nothing until some caller ReDims them. Any setup
''' order, such as sizing PREF or loading the lookup lists before they are indexed, is therefore
''' left to the callers.
''' </summary>
Module FNCT_GLOBAL
    ' Define global variables

    Public Const PI = 3.141592654
    ''' <summary>
    ''' With Option Strict Off, a constant with no As clause takes its type from its literal, so
    ''' this one and PI are Double, not Single. Mixing them with the Single fields below widens
    ''' those fields to Double for the calculation.
    ''' </summary>
    Public Const PAIR = 13.334
    Public Const R_UNIV_GPA = 0.00831448
    Public Const WT_STEEL As Short = 490
    Public Const WIN_BACK As Integer = &H80000005
    ''' <summary>
    ''' Two-state switches stored in Short flags. YES and ON are 1, the value the routines they are
    ''' handed to select on (Set_Calc's Case 1, Get_File's positive answer, Print_Base_Props' 1).
    ''' </summary>
    Public Const YES As Short = 1
    Public Const NO As Short = 0
    Public Const [ON] As Short = 1
    Public Const OFF As Short = 0
    ''' <summary>
    ''' The program's own TRUE and FALSE flag values, 1 and 0: the values Set_Calc,
    ''' Set_Calc_Tip_ and Set_Font_Underline select on, that Print_Base_Props compares its
    ''' BASE_PROP_OK flags with, and that a File_Router returns, where Get_File takes a positive
    ''' answer as success and -1 as an unknown file version.
    ''' </summary>
    Public Const TRUE_ As Short = 1
    Public Const FALSE_ As Short = 0
    ''' <summary>
    ''' Like every field in this module, this starts at its type's default (0 here) and keeps
    ''' whatever the last writer stored, because all forms share one copy.
    ''' </summary>
    Public STAMP As Single
    Public APP_CANCEL As Short
    Public WIN_BWIDTH_X As Integer
    Public WIN_BWIDTH_Y As Integer
    Public WIN_3D_X As Integer
    Public WIN_3D_Y As Integer
    Public WIN_TITLE As Integer
    Public WIN_MENU As Integer
    Public XAPP_COUNT As Short
    Public COMP_VAL As String

    'Printed notes export var
    Public G_NOTES As String
    Public G_TITLE As String
    Public G_PROJECT As String
    Public G_PREPARED As String
    Public G_REVIEWED As String

    'velocity and reynolds parameters
    Public VELOCITY_NORM As Single
    Public VELOCITY_FAIL As Single
    Public VEL_CK_UNITS As String
    Public HI_REG_CK As Single
    Public LO_REG_CK As Single
    Public HI_RLF_CK As Single
    Public LO_RLF_CK As Single
    Public HI_VLV_CK As Single
    Public LO_VLV_CK As Single

    'Count Codes: If, at some point, the software has to comply with a regionally
    '             dependent code, such as B31.8, the COUNT_CK variable should be 
    '             set AFTER the licence is verified based on INI parameters.  COUNT_CK
    '             will direct the program into the comliance-dependent portions 
    '             of each procedure.
    '
    '             If all calculations are consistant with all codes, then code check 
    '             should be code-independent and not included 
    '             in the PREF array.
    Public Const CODE_NONE As Short = 0
    Public Const CODE_DOT_2010 As Short = 1
    Public Const CODE_B318_2007 As Short = 2
    Public Const CODE_DOT_2019 As Short = 3
    Public Const CODE_CSA_2019 As Short = 4
    ''' <summary>
    ''' Holds one of the CODE_ values above. Until something assigns it, it is 0, which is
    ''' CODE_NONE, so code that branches on it sees no compliance code selected.
    ''' </summary>
    Public CODE_CK As Short

    'Global Preference Array. 
    '   Purpose: To store the user specific preferences for various functionality
    '            options used throughout the program.
    '   Values:  0) Switch Screen   (0=OFF/1=ON)
    '            1) Sonic Pipe Eq   (0=OFF/1=ON)
    '            2) Share Data      (0=OFF/1=ON)
    '            3) Tool Tips       (0=OFF/1=ON)
    '            4) Flash Schematic (0=OFF/1=ON)
    '            5) Flash Tab       (0=OFF/1=ON)
    '            6) Open Screens    (0=OFF/1=ON)
    '            7) Add Hourly Data (0=OFF/1=ON)
    '            8) Ignore RV Vel.  (0=OFF/1=ON)
    '            9) Apply Base Prop (0=OFF/1=ON)
    '            10)Ignore Screen   (0=OFF/1=ON)
    '            11)Ignore dp       (0=OFF/1=ON)
    '            12)Allow Empty     (0=OFF/1=ON)
    Public PREF() As Short
    Public PREF_CNT As Short
    ''' <summary>
    ''' These name the slots of PREF, so callers write PREF(PREF_IDX_SHOW_TT) rather than a bare
    ''' index. The ON/OFF meaning of each slot is the 0/1 value listed in the comment above.
    ''' </summary>
    Public Const PREF_IDX_EXT_DISPLAY As Short = 0
    Public Const PREF_IDX_SONIC_PIPE As Short = 1
    Public Const PREF_IDX_SHARE_DATA As Short = 2
    Public Const PREF_IDX_SHOW_TT As Short = 3
    Public Const PREF_IDX_FLASH_SCHEMATIC As Short = 4
    Public Const PREF_IDX_FLASH_TAB As Short = 5
    Public Const PREF_IDX_OPEN_SCREENS As Short = 6
    Public Const PREF_IDX_UPDATE_GP As Short = 7
    Public Const PREF_IDX_IGNORE_RV_VELOCITY As Short = 8
    Public Const PREF_IDX_APPLY_BASE As Short = 9
    Public Const PREF_IDX_IGNORE_SCREEN As Short = 10
    Public Const PREF_IDX_IGNORE_DP As Short = 11
    Public Const PREF_IDX_ALLOW_EMPTY As Short = 12
    ''' <summary>
    ''' Indices 13 and 14 run past the twelve slots listed in the comment above. PREF must therefore
    ''' be dimensioned to an upper bound of at least 14 before either is read, or the access throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Const PREF_IDX_IGNORE_JT As Short = 13
    Public Const PREF_IDX_UPDATES As Short = 14

    ''' <summary>
    ''' Until assigned, this is 0, which matches neither of the two print-style constants below, so
    ''' code comparing it to them takes neither branch.
    ''' </summary>
    Public RV_PRINT_STYLE As Short
    Public Const MIDWEST_PRINTING As Short = 1
    Public Const ALDEVO_PRINTING As Short = 2

    ''' <summary>
    ''' Only the value 1 has a named constant. The default 0 means no named style is selected.
    ''' </summary>
    Public PA_CALC_STYLE As Short
    Public Const PA_TELTATEC As Short = 1

    Public STA_TEXT As Short
    Public Const ALDEVO_TEXT As Short = 1
    ''' <summary>
    ''' The default 0 equals PRINT_STANDARD, so standard output is in effect until another style is
    ''' stored.
    ''' </summary>
    Public PRINT_OUTPUT_STYLE As Short
    Public Const PRINT_STANDARD As Short = 0
    Public Const PRINT_SHORT As Short = 1
    Public Const PRINT_INSPECT As Short = 2
    Public PRINT_DAT_VAL As Short
    Public PRINT_CALC_VAL As Short
    Public PRINT_PLOT_RES As Short

    Public LIC_OK As Short
    Public ALLOW_CKOUT As Short
    Public BASE_BLOCK As Short
    Public APP_COUNT As Short
    Public APP_LIMIT As Short
    Public APP_STYLE As Short
    Public APPSTART As Integer

    Public Const APP_NAME = "LantaNia"
    Public INI_DIR As String
    Public INI_PATH As String
    Public FILE_PATH As String
    Public APP_PATH As String
    Public PROP_PATH As String
    Public SPEC_PATH As String
    Public root_path As String
    Public WWW_PATH As String
    Public DOCS_PATH As String
    Public update_path As String
    Public FTP_CALRITEC As String
    Public FTP_UID As String
    Public FTP_PWD As String
    Public FTP_PATH As String
    Public COPYRIGHT_STR As String
    Public REV As String
    Public SER_NUM As String
    Public PRGM_VER As String
    Public CUST_ID As String
    Public CUST_NAME As String
    Public INI_VERNO As String
    Public lic_verno As String
    Public DEMO_DAYS As Integer
    Public Const DEMO_LIMIT As Short = 10

    Public PRNT_NAME As String
    Public SEARCH_VAL As String
    ''' <summary>
    ''' Holds a reference to whichever grid a search targets. It is Nothing until assigned, so
    ''' reading rows through it before then throws NullReferenceException.
    ''' </summary>
    Public SEARCH_TABLE As DataGridView
    Public SEARCH_REC As Integer
    Public SEARCH_ROW As Integer
    Public SEARCH_COL As Integer
    ''' <summary>
    ''' Declared as Object under Option Strict Off, so member calls made through it are late-bound.
    ''' They are resolved at run time and fail then, not at compile time, if the form lacks the
    ''' member.
    ''' </summary>
    Public SEARCH_FORM As Object
    Public GOTO_REC As Integer

    Public Const ST_LEN As Short = 20
    Public Const ID_LEN As Short = 20
    Public Const ID_LEN_2 As Short = 10
    Public Const US_LEN As Short = 10
    Public Const NODE_NAME_LEN As Short = 40
    Public DEV_SELECT_STYLE As Short
    Public DEV_SELECT_LAST_CODE As String

    'Type structure to hold all of the data points for the device selection display
    Structure DEV_SHOW_DATA
        Dim STYLE As Short
        Dim IDX As Short
        Dim PUS As String
        Dim DUS As String
        Dim AUS As String
        Dim MAX_1 As String
        Dim RQD_1 As String
        Dim MAX_2 As String
        Dim RQD_2 As String
    End Structure

    ''' <summary>
    ''' A single shared instance of the structure. Being a value type, it always exists, but its
    ''' string fields stay Nothing until filled.
    ''' </summary>
    Public DEV_SHOW As DEV_SHOW_DATA
    Public filename_show_graph As String

    'Pressure Regulator Parameters
    Public REG_MAN() As String
    ''' <summary>
    ''' The model, size and fitting lookup tables declared with (,) are two-dimensional, and the
    ''' rest are one-dimensional. All of them are Nothing until a ReDim gives them bounds, so they
    ''' must be loaded before any selection list reads them.
    ''' </summary>
    Public REG_MDL(,) As String
    Public REG_SIZE() As String
    Public REG_ORF() As String

    'Pressure Relief Parameters
    Public RLF_MAN() As String
    Public RLF_MDL(,) As String
    Public RLF_SIZE() As String
    Public RLF_ORF() As String

    'Pipe Parameter Types
    Public PIPE_MTRL() As String
    Public PIPE_SIZE(,) As String
    Public PIPE_GROUP() As String
    Public PIPE_SELECT_LAST_CODE As String

    'Fitting Parameter Types
    Public FITTING_MTRL() As String
    Public FITTING_TYPE() As String
    Public FITTING_SIZE(,) As String
    Public FITTING_SELECT_LAST_CODE As String

    'Meter Parameter Types
    Public MTR_MAN() As String
    Public MTR_MDL(,) As String
    Public MTR_STYLE() As String
    Public MTR_SELECT_LAST_CODE As String

    'Vent Parameter Types
    Public EFV_MDL(,) As String
    Public EFV_MAN() As String
    Public EFV_MAKE() As String
    Public EFV_SELECT_LAST_CODE As String
    Public GROUP_SELECT_LAST_CODE As String

    'Pipe Anomoly Parameter Types
    Public ANO_MAN() As String
    Public ANO_MTRL(,) As String
    Public ANO_WT() As String
    Public ANO_SELECT_LAST_CODE As String

    Public SET_SELECT_VAL As String
    Public SET_SELECT_UNIT As String
    Public SET_SELECT_STYLE As Short
    ''' <summary>
    ''' Selector values for SET_SELECT_STYLE, numbered contiguously from 0 to 20.
    ''' </summary>
    Public Const SET_HWY_WHEEL As Short = 0
    Public Const SET_RR_WHEEL As Short = 1
    Public Const SET_SMYS As Short = 2
    Public Const SET_MOE As Short = 3
    Public Const SET_EXP As Short = 4
    Public Const SET_PIPE_WT As Short = 5
    Public Const SET_SOIL_WT As Short = 6
    Public Const SET_PEYS As Short = 7
    Public Const SET_PEHDS As Short = 8
    Public Const SET_PECOMPYS As Short = 9
    Public Const SET_PEMOE As Short = 10
    Public Const SET_PEHDB As Short = 11
    Public Const SET_PELTHS As Short = 12
    Public Const SET_COND_PIPE As Short = 13
    Public Const SET_COND_SOIL As Short = 14
    Public Const SET_COND_INSUL As Short = 15
    Public Const SET_PERM As Short = 16
    Public Const SET_SOIL_R As Short = 17
    Public Const SET_RR_WHEEL_1102 As Short = 18
    Public Const SET_POISSON As Short = 19
    Public Const SET_PPI_DENSITY As Short = 20
    ''' <summary>
    ''' Negative, so it lies outside the 0 to 20 range of the other selector values and cannot
    ''' collide with any of them.
    ''' </summary>
    Public Const SET_SMYS_LOCKED As Short = -2

    Public PETEMP_VAL_1 As String
    Public PETEMP_VAL_2 As String
    Public PETEMP_UNIT As String
    Public PETEMP_TVAL_1 As String
    Public PETEMP_TVAL_2 As String
    Public PETEMP_TUNIT As String
    Public PETEMP_INI_OK As Short
    Public PETEMP_STYLE As Short
    Public Const TMR_INT As Short = 400

    'Design Pressure Parameters
    Public DESIGN_P_OPEN As Short
    Public DESIGN_P As Single
    Public LONG_P As Single
    Public DESIGN_PUS As String

    'Piping Open Parameters
    Public HOOP_OPEN As Short
    Public BEND_OPEN As Short
    Public THERMAL_OPEN As Short

    'MAOP Open Parameters
    Public MAOP_OPEN As Short

    'MAOP Calculated Pressure
    Public MAOP_P As Single


    'Email Parameters
    Public Const EMAIL_TO_HELP As String = "help@calcvendor.example"
    Public Const EMAIL_TO_REGNO As String = "registration@calcvendor.example"
    ''' <summary>
    ''' Starts as Nothing. It must be ReDim'd before elements are assigned or its length is read.
    ''' </summary>
    Public EMAIL_FILES() As String

    'Solution Tolerance Parameters
    Public P_TOL As Single
    Public Q_TOL As Single
    Public D_TOL As Single
    Public L_TOL As Single
    Public T_TOL As Single
    Public W_TOL As Single
    Public VEL_TOL As Single
    ''' <summary>
    ''' Being a Short, the iteration cap cannot exceed 32767. A stored value of 0, the default,
    ''' leaves no iterations allowed if a loop compares against it directly.
    ''' </summary>
    Public MAX_ITS As Short
    Public Z_TOL As Single

    'Parameter to set the column count within the table controls
    Public COL_SET As Short

    Public TABLE_REG_FILE As String
    Public PROFILE_TYPE As Short
    Public PROFILE_HWND As Integer
    Public EXIT_MODE As Short
    Public TBL_IDX As Short
    Public Const dont_contin As Short = -2367
    Public DEMO_GUIDE As String
    Public START_GUIDE As String

    'Last update
    Public last_update As String

    'Appendix Variables
    Public XAPP_D(10) As String
    ''' <summary>
    ''' In VB a declared bound of 10 gives indices 0 through 10, so this array and XAPP_D each hold
    ''' 11 strings. All of them start as Nothing.
    ''' </summary>
    Public XAPP_P(10) As String


End Module
