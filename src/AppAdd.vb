' Collects a description and a path for an external application, then adds it to the shared
' application list. Both fields must be non-blank. If the path names no existing file, the user
' must confirm before the entry is added. The entry is appended to XAPP_D and XAPP_P at the new
' XAPP_COUNT, and that index is passed to Add_App_Menu. Loading places the form by FORMNO, and
' closing saves it by the same number.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Friend Class AppAdd
	Inherits System.Windows.Forms.Form
	'
	'--------------------------------------------------------------------------------
	'   Module......: AppAdd
	'   Description.: External Application Add Form
	'--------------------------------------------------------------------------------
	'
	Const FORMNO As Short = 80
	'
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		Me.Close()
	End Sub
	'
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		'
		Dim XNAME As String
		Dim XSPOT As Short
		Dim Z As Short
		Dim TMP As String
		'
		If VB.Trim(DAT_DESC.Text) = "" Then
			MsgBox("Unacceptable Description Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
			DAT_DESC.Focus()
			Exit Sub
		End If
		'
		XNAME = VB.Trim(DAT_PATH.Text)
		If XNAME = "" Then
			MsgBox("Unacceptable Path & Name Value.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Error...")
			DAT_PATH.Focus()
			Exit Sub
		End If
		'
		XSPOT = Len(XNAME)
		' Cuts the checked path just after the first ".exe", so trailing arguments are not looked
		' up. For example, in "C:\a.exe -x" the match is at Z=5, so XSPOT=8 and "C:\a.exe" is
		' checked. If there is no match, or the path has four or fewer characters, the whole path
		' is checked.
		If XSPOT > 4 Then
			For Z = 1 To XSPOT
				If Mid(XNAME, Z, 4) = ".exe" Then
					XSPOT = Z + 3
					Exit For
				End If
			Next Z
		End If
		'
		'   Missing File Checking
		'
		TMP = ""
		' Dir can raise an error on a malformed path; any such error leaves TMP empty, which is
		' treated as file not found.
		On Error Resume Next
		TMP = Dir(VB.Left(XNAME, XSPOT), FileAttribute.Normal)
		On Error GoTo 0
		If TMP = "" Then
			If MsgBox("The Specified Filename Was Not Found - Continue...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Warning...") <> MsgBoxResult.Yes Then
				DAT_PATH.Focus()
				Exit Sub
			End If
		End If
		'
		XAPP_COUNT = XAPP_COUNT + 1
		XAPP_D(XAPP_COUNT) = VB.Trim(DAT_DESC.Text)
		XAPP_P(XAPP_COUNT) = VB.Trim(DAT_PATH.Text)
		'
		Call Add_App_Menu((XAPP_COUNT))
		'
		Me.Close()
		'
	End Sub
	'
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Call Show_Help_PDF((Me.Name))
	End Sub
	'
	Private Sub CMD_PATH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PATH.Click
		' Any error from the dialog goes to L1, which resumes at L0 and leaves the path box
		' unchanged.
		On Error GoTo L1
		'
		CMND.CMNDOpen.Title = "Application Filename..."
		CMND.CMNDOpen.Filter = "Executable Files (*.exe;*.com;*.bat)|*.exe;*.com;*.bat|Portable Document Files (*.pdf)|*.pdf|Web Pages (*.htm;*.html)|*.htm;*.html"
		CMND.CMNDOpen.FilterIndex = 1
		If CMND.CMNDOpen.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then GoTo L0
		'
		DAT_PATH.Text = CMND.CMNDOpen.FileName
		
L0:
		On Error GoTo 0
		Exit Sub
L1:
		Resume L0
		
	End Sub
	
	Private Sub Form_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DESC.Enter, DAT_PATH.Enter
		Call Form_Got_Focus((eventSender))
	End Sub
	'
	Private Sub Form_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DESC.KeyPress, DAT_PATH.KeyPress
		'
		Call Form_Key_Press_Clear((Me), eventArgs, False)
		'
	End Sub
	'
	Private Sub App_Add_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call Place_Form((Me), FORMNO, 0.5, 0.5, 1, 0)
		Call Enable_Help_CMD((Me.Name), CMD_HELP)
	End Sub
	'
	Private Sub App_Add_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Call Save_Form((Me), FORMNO, 0, 1)
	End Sub
    '
    Private Sub App_Add_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.DAT_DESC.Focus()
    End Sub
    '
End Class
