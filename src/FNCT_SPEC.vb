Option Strict Off
Option Explicit On
Module FNCT_SPEC
	
	''' <summary>
	''' Opens SPECNAME from the subfolder of FNCT_GLOBAL.SPEC_PATH chosen by SPEC_IDX, using
	''' whatever program Windows associates with the file.
	''' </summary>
	Public Sub Show_Spec(ByVal SPEC_IDX As Short, ByVal SPECNAME As String)
		
		Dim SPEC_PATH, TYPE_NAME As String
		Dim RES As Integer
		
		TYPE_NAME = ""
		
		If SPECNAME = "" Then
            MsgBox("No Specification File Assigned To The Selected Record.", MsgBoxStyle.Critical, "LantaNia Error...")
			Exit Sub
		End If
		
		' An index outside 0 to 8 leaves TYPE_NAME empty, so the path becomes SPEC_PATH followed
		' directly by a backslash and the file name.
		Select Case SPEC_IDX
			Case 0 : TYPE_NAME = "pipe"
			Case 1 : TYPE_NAME = "regulator"
			Case 2 : TYPE_NAME = "compressor"
			Case 3 : TYPE_NAME = "valve"
			Case 4 : TYPE_NAME = "well"
			Case 5 : TYPE_NAME = "fitting"
			Case 6 : TYPE_NAME = "relief"
			Case 7 : TYPE_NAME = "meter"
			Case 8 : TYPE_NAME = "efv"
		End Select
		
		SPEC_PATH = FNCT_GLOBAL.SPEC_PATH & TYPE_NAME & "\" & SPECNAME
		
		If File_Ck(SPEC_PATH, 0) Then
		Else
		End If
		
		On Error Resume Next
		
		'show using default windows pgm
		RES = ShellExecute(My.Forms.LantaNia.Handle.ToInt32, "OPEN", SPEC_PATH, "", "", 1)
		
		On Error GoTo 0
		
		' ShellExecute returns a value above 32 on success; if the call raises an error, RES stays
		' 0 and the message is shown.
		If RES <= 32 Then
            MsgBox("An Error Occurred While Trying To Display The Specification (" & SPEC_PATH & ").", MsgBoxStyle.Critical, "LantaNia Error...")
		End If
	End Sub
End Module
