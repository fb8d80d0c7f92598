Option Strict Off
Option Explicit On

''' <summary>
''' Holds shared message texts and MsgBox settings. Ck_Verbose clamps a negative verbose level to 0
''' in place.
''' </summary>
Module FNCT_MSG
    '
    Public Sub Ck_Verbose(ByRef verbose As Short)
        '
        If verbose < 0 Then verbose = 0
        '
    End Sub
    '
    Public Const MB_OK_INFO As Short = 64
    ''' <summary>
    ''' Placeholder texts written in place of values that are bad, not calculated, not applicable or
    ''' not found.
    ''' </summary>
    Public Const MSG_BAD_VAL As String = "XXXXXXXXXXXXXXXXXXXXXXXXX"
    Public Const MSG_NOT_CALC As String = "*Not Calculated*"
    Public Const MSG_NA As String = "N/A"
    Public Const MSG_NC As String = "*N/C*"
    Public Const MSG_NOT_FOUND As String = "*Not Found*"
    Public Const MSG_LIC As String = "License Error..."

    '-------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------
    Public Const MSG_ASK_OK = 0                ' Display OK button only
    ''' <summary>
    ''' Style values are sums of the standard MsgBox flags. For example, 33 = 32 (question) + 1
    ''' (OK/Cancel).
    ''' </summary>
    Public Const MSG_ASK_OK_CANCEL = 33        ' Display OK and Cancel buttons
    Public Const MSG_ASK_OK_ERR = 16           ' Display critical error
    Public Const MSG_ASK_OK_WARN = 48          ' Display warning icon.
    Public Const MSG_ASK_OK_INFO = 64          ' Display information message.

    Public Const MSG_ASK_YN_QUESTION = 36      ' Display Yes/No buttons with question
    ''' <summary>
    ''' 308 = 256 (second button as default) + 48 (warning) + 4 (Yes/No).
    ''' </summary>
    Public Const MSG_ASK_YN_WARN = 308         ' Display Yes/No buttons with warning and defalt button=No
    Public Const MSG_ASK_YN_WARN_Y = 52        ' Display Yes/No buttons with warning and defalt button=Yes
    Public Const MSG_ASK_YNC_WARN = 51         ' Display Yes/No/Cancel buttons with warning
    Public Const MSG_ASK_YNC_QUESTION = 35     ' Display Yes/No/Cancel buttons with question
    ''' <summary>
    ''' 291 = 256 + 32 (question) + 3 (Yes/No/Cancel).
    ''' </summary>
    Public Const MSG_ASK_YNC_QUESTION_N = 291  ' Display Yes/No/Cancel buttons with question default button No
    Public Const MSG_ASK_RETRY_CANCEL = 53     ' Display Retry and Cancel buttons
    '
    Public Const MSG_ERR As String = "LantaNia Error..."
    Public Const MSG_MSG As String = "LantaNia Message..."
    ''' <summary>
    ''' Caption used by Find_Val and Grid_Columns for their warnings.
    ''' </summary>
    Public Const MSG_WRN As String = "LantaNia Warning..."
    '
    Public Const MSG_RTRN_Y As Short = 6  ' Value from MsgBox
    Public Const MSG_RTRN_N As Short = 7  ' Value from MsgBox
    Public Const MSG_RTRN_C As Short = 2  ' Value from MsgBox
    '
End Module
