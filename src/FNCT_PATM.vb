Option Strict Off
Option Explicit On
''' <summary>
''' Converts between atmospheric pressure and elevation by passing a method code (the constants
''' below) to the licensed API routines. Each conversion first checks the license, then calls the
''' API and turns its -99 failure result into 0.
''' </summary>
Module FNCT_PATM

	'Different Atmospheric Pressure methods
	Public Const PATM_METHOD_NONE As Integer = 0
	Public Const PATM_METHOD_ISHM_OLD As Integer = 1
	Public Const PATM_METHOD_HCP As Integer = 2
	Public Const PATM_METHOD_AGA As Integer = 3
    Public Const PATM_METHOD_PSCO  As Integer = 4
    Public Const PATM_METHOD_NOAA As Integer = 5
    Public Const PATM_METHOD_ISHM As Integer = 6
    Public Const PATM_METHOD_ASHRAE As Integer = 7
    Public Const PATM_METHOD_ENTERED As Integer = 11

	''' <summary>
	''' Returns 0 when the license check fails and also when the API reports -99, so callers cannot
	''' tell those cases apart.
	''' </summary>
	Public Function Calc_Elev(ByRef patm As Single, ByRef pa_method As Short) As Single

        Dim var_elev As Single = 0

        If Ck_API_Lic(True) = True Then
            var_elev = CalcElev_API(pa_method, patm)
            If var_elev = -99 Then
                var_elev = 0
            End If
        End If

        Calc_Elev = var_elev

	End Function

    Function Calc_Patm(ByRef z1 As Single, ByRef z2 As Single, ByRef pa_method As Short) As Single

        ' Starts at -1 so an unlicensed call returns -1, while a failed calculation returns 0.
        Dim var_patm As Single = -1

        If Ck_API_Lic(True) = True Then

            ' PATM_METHOD_NONE never reaches the API and yields 0.
            If pa_method <> PATM_METHOD_NONE Then
                var_patm = CalcPatm_API(pa_method, z1, z2)
            Else
                var_patm = 0
            End If
            If var_patm = -99 Then
                var_patm = 0
            End If

        End If

        Calc_Patm = var_patm 'returns -1 if API license is missing

    End Function

    Function Ck_Patm_Lic_API(ByRef verbose As Short) As Short

        ' Because the return type is Short, False is stored as 0 and True as -1.
        Ck_Patm_Lic_API = False

        If api_lic_ok <> False Then

            Ck_Patm_Lic_API = True

            If verbose <> False Then
                verbose = True
                MsgBox("An Error Occurred - The Atmospheric Pressure Calculation Module Is Not Enabled.", vbCritical + vbOKOnly, "LantaNia Error...")
            End If

        End If

    End Function

End Module
