Module DLL_GCAPI
    ''' <summary>
    ''' 0 means the API is usable. Every failure branch in API_Set_License sets it to -99, and
    ''' Ck_API_Lic treats any nonzero value as unavailable.
    ''' </summary>
    Public api_lic_ok As Short = 0

    ''' <summary>
    ''' Checks the library in order: file present, file date, then the DLL's own SetLicense call.
    ''' Each early failure jumps to Ck_Ob with its error code.
    ''' </summary>
    Public Sub API_Set_License()
        Dim REGNO As Integer

        Const API_FILE As String = "gcapi.dll"
        Const AOK As Integer = 8
        Const ERR_LICENSE As Integer = -1
        Const ERR_VARS_MISSING As Integer = -2
        Const ERR_DATE_GONE As Integer = -3

        Const USE_DATE As String = "01/01/2000"

        Dim LICENSEE As String = ""
        Dim EXPDATE As String = ""
        Dim VERSION As String = ""
        Dim COPYRIGHT As String = ""
        Dim file_date As String

        ' Each text argument is set through Init_Str(257) before it is passed ByRef to SetLicense.
        LICENSEE = Init_Str(257)
        EXPDATE = Init_Str(257)
        VERSION = Init_Str(257)
        COPYRIGHT = Init_Str(257)

        ' Dir is asked to include hidden files when checking that the library exists. If the file
        ' is missing, the code is ERR_VARS_MISSING.
        If Dir(APP_PATH & API_FILE, vbHidden) <> "" Then
            ' The file's timestamp, as UTC, is compared in whole days with USE_DATE. A file dated
            ' earlier, or a date that cannot be converted, counts as out of date.
            file_date = FileDateTime(APP_PATH & API_FILE).ToUniversalTime
            Try
                If DateDiff(DateInterval.Day, CDate(USE_DATE), CDate(file_date)) < 0 Then
                    REGNO = ERR_DATE_GONE
                    GoTo Ck_Ob
                End If
            Catch
                REGNO = ERR_DATE_GONE
                GoTo Ck_Ob
            End Try
        Else
            REGNO = ERR_VARS_MISSING
            GoTo Ck_Ob
        End If

        ' If SetLicense throws, its message is shown and the result counts as an invalid licence.
        Try
            REGNO = SetLicense(0, LICENSEE, EXPDATE, VERSION, COPYRIGHT)
        Catch ex As Exception
            MsgBox(ex.Message)
            REGNO = ERR_LICENSE
        End Try
Ck_Ob:

        ' The specific negative codes match first. Any other value below AOK is an incomplete
        ' licence: for example, 5 shows that warning, while 8 or more leaves api_lic_ok unchanged.
        Select Case REGNO
            Case ERR_LICENSE
                MsgBox("The LantaNia API License Is Invalid - Certain Calculations May Not Be Available.", vbCritical, "LantaNia Error...")
                api_lic_ok = -99
            Case ERR_VARS_MISSING
                MsgBox("The LantaNia API File Is Missing - Reinstall The Software.", vbCritical, "LantaNia Error...")
                api_lic_ok = -99
            Case ERR_DATE_GONE
                MsgBox("The LantaNia API File Is Out-Of-Date - Restart & Choose To Update The Software.", vbCritical, "LantaNia Error...")
                api_lic_ok = -99
            Case Is < AOK
                MsgBox("The LantaNia API License Is Incomplete - Certain Calculations May Not Be Available.", vbCritical, "LantaNia Error...")
                api_lic_ok = -99
        End Select

    End Sub

    ''' <summary>
    ''' Returns True only while api_lic_ok is 0. The verbose flag decides whether the user is told
    ''' why the API is unavailable.
    ''' </summary>
    Public Function Ck_API_Lic(ByVal verbose As Boolean) As Boolean
        Ck_API_Lic = False

        If api_lic_ok Then
            If verbose Then
                MsgBox("One Or More Portions Of The Selected Calculation Requires The Use Of The LantaNia API - The API Is Not Currently Available.", vbCritical, "LantaNia Error...")
            End If
            Exit Function
        End If
        Ck_API_Lic = True
    End Function

    ''' <summary>
    ''' A Declare with no charset modifier marshals strings as ANSI. detail is passed ByRef so the
    ''' library can write text back into it.
    ''' </summary>
    Public Declare Function CalcTherm_API Lib "gcapi.dll" Alias "CalcTherm" (
        ByVal METHOD As Short,
        ByVal calc_item As Short,
        ByVal pf As Double,
        ByVal tF As Double,
        ByVal z_method As Short,
        ByRef PP As Double,
        ByRef detail_cnt As Short,
        ByRef detail As String,
        ByVal specific_ok As Short,
        ByVal zf As Double) As Double

    Public Declare Function SetLicense Lib "gcapi.dll" (
        ByVal REGNO As Integer,
        ByRef LICENSEE As String,
        ByRef EXPDATE As String,
        ByRef VERSION As String,
        ByRef COPYRIGHT As String) As Integer

    ''' <summary>
    ''' Unlike CalcTherm_API, these take and return Single values.
    ''' </summary>
    Public Declare Function CalcPatm_API Lib "gcapi.dll" Alias "CalcPatm" (ByVal pa_method As Short, ByVal z1 As Single, ByVal z2 As Single) As Single

    Public Declare Function CalcElev_API Lib "gcapi.dll" Alias "CalcElev" (ByVal pa_method As Short, ByVal patm As Single) As Single

    ''' <summary>
    ''' pp and roe are ByRef, so the library can return those values alongside the Double result.
    ''' </summary>
    Public Declare Function CalcZF_API Lib "gcapi.dll" Alias "CalcZF" (ByVal calc_method As Short,
                                    ByVal pf As Single,
                                    ByVal tf As Single,
                                    ByVal pb As Single,
                                    ByVal tb As Single,
                                    ByVal patm As Single,
                                    ByVal sg As Single,
                                    ByRef pp As Single,
                                    ByRef roe As Single,
                                    ByVal ck_ok As Short) As Double

End Module
