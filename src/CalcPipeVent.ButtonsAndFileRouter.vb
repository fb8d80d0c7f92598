Option Strict Off
Option Explicit On

Imports System.IO
Imports System.IO.Compression

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Partial Friend Class CalcPipeVent
	Inherits System.Windows.Forms.Form

    Private Const FORM_TITLE As String = "Pipe Vent Time"

    Private Const FILE_EXT As String = "vnt" 'FILE EXTENSION


    ''' <summary>
    ''' Cancel stops the close entirely, Yes saves to the existing FILENAME first, and No closes
    ''' without saving.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		If FILENAME <> "" And CHANGED Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "LantaNia Message...")
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					Save_Data(FILENAME)
			End Select
		End If

		' The profile window is shared, so it is closed only if this form was the last one to plot
		' into it, as recorded by CMD_PLOT_Click.
		If PROFILE_HWND = Me.Handle.ToInt32 Then
			If APPFORM(95).OPEN Then
                View_Profile.Close() 'CLOSE PROFILE IF OPEN
            End If
		End If
		' Cleared just before the form closes.
		CANCEL_OK = 0
		Me.Close()
	End Sub

	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub

	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub

	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' The form is cleared and its title changed only when Get_File reports a successful load.
		If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = 0 'NOT SOLVED YET
			Call Clear_Form()
			CHANGED = False
			Me.Text = "Pipe Vent Time - " & LCase(FILENAME) & "..."
		End If
	End Sub
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog
        ' The calculation is printed only if APP_CANCEL is not set after the print setup dialog
        ' closes.
        If APP_CANCEL Then Exit Sub
        Print_Calc(Me)
    End Sub
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' Saving is skipped when the file dialog returns "CANCEL"; otherwise the title shows the
        ' file name in lower case.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = "Pipe Vent Time - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_ADD1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ADD1.Click
        ' Results are cleared only when Comp_Add returns 0 after editing the pipe gas list. The
        ' other list handlers below follow the same pattern for their own list.
        If Comp_Add(COMP_PIPE, 1, 0) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_ADD2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ADD2.Click
        ' Same as CMD_ADD1_Click, but for the vented gas list and with 1 as the last argument.
        If Comp_Add(COMP_VENT, 1, 1) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        ' New base properties are read back into GP, the atmospheric pressure method is applied
        ' and the results are cleared only if the dialog was not cancelled.
        Set_Base_Props(0, GP)
        If APP_CANCEL = 0 Then Call Get_Base_Props(0, GP) : Call Set_Patm(GP.PATM_METHOD) : Call Clear_Form() 'NEW DATA, GET AND SET IT
    End Sub

    Private Sub CMD_CLR1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLR1.Click
        COMP_PIPE.Items.Clear()
        Call Clear_Form()
    End Sub

    Private Sub CMD_CLR2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLR2.Click
        COMP_VENT.Items.Clear()
        Call Clear_Form()
    End Sub

    Private Sub CMD_DEL1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DEL1.Click
        If Comp_Del(COMP_PIPE) = 0 Then Call Clear_Form()
    End Sub


    Private Sub CMD_DEL2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DEL2.Click
        If Comp_Del(COMP_VENT) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_INS1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INS1.Click
        If Comp_Insert(COMP_PIPE, 1, 0) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_INS2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INS2.Click
        If Comp_Insert(COMP_VENT, 1, 0) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_PLOT_Click(sender As Object, e As EventArgs) Handles CMD_PLOT.Click
        ' The profile window reads PROFILE_TYPE and PROFILE_HWND, so both are set before
        ' View_Profile is shown.
        PROFILE_TYPE = FORMNO 'PR_PF 'PRESSURE LOSS
        ' Any open profile is closed first so that it reopens for this form and plot type.
        If APPFORM(95).OPEN Then View_Profile.Close()
        PROFILE_HWND = Me.Handle.ToInt32 'SAVE ACTIVE FORM HANDLE
        View_Profile.Show()
    End Sub

    Private Sub DAT_LST_EQ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DAT_LST_EQ.SelectedIndexChanged
        ' Changing the selected equation runs CK_Calc again.
        Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        ' The outlet and final pressure share one unit choice. Results are cleared because values
        ' shown in the old unit no longer apply.
        UNITS_POUT.Text = UNIT_LST_PUS.Text
        UNITS_PF.Text = UNIT_LST_PUS.Text
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_VOLUS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_VOLUS.SelectedIndexChanged
        ' The volume unit applies to both volume labels, and results are cleared for the same
        ' reason as a pressure unit change.
        UNITS_VOLF.Text = UNIT_LST_VOLUS.Text
        UNITS_DVOL.Text = UNIT_LST_VOLUS.Text
        Call Clear_Form()
    End Sub

    Private Sub CALC_LBL_PF_Click(sender As Object, e As EventArgs) Handles CALC_LBL_PF.Click
        ' Each result label passes itself and its matching text box to Calc_Click, which picks the
        ' quantity to solve for.
        Calc_Click(CALC_LBL_PF, DAT_PF)
    End Sub

    Private Sub CALC_LBL_TIME_Click(sender As Object, e As EventArgs) Handles CALC_LBL_TIME.Click
        Calc_Click(CALC_LBL_TIME, DAT_TIME)
    End Sub

    Private Sub CalcPipeVent_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call DAT_POUT.Focus() 'SET FOCUS
    End Sub

    ''' <summary>
    ''' Chooses the loader from the version tag read out of the file. It returns 1 when a loader
    ''' ran, 0 for "CANCEL" and -1 for an unknown tag. For example, "GC51_PVENT" calls
    ''' Get_GC50(filename, 1) and returns 1, while both GC6x tags go to Get_GC60 with 61 or 60.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        File_Router = 0 'INIT TO NO VERSION MATCH

        Select Case ver_str
            Case VER_NO 'CURRENT VERSION (NO UPDATE NEEDED)
                Get_GC60(filename, 61) 'CALL IN CASE OLD VERSION IN FUTURE AND NEEDS CONVERSION
            Case "GC60_PVENT"
                Get_GC60(filename, 60) 'CALL IN CASE OLD VERSION IN FUTURE AND NEEDS CONVERSION

            Case "GC51_PVENT"
                Get_GC50(filename, 1)

            Case "GC50_PVENT"
                Get_GC50(filename, 0)

            Case "CANCEL"
                Exit Function 'GET OUT OF HERE
            Case Else
                File_Router = -1 'SET PARENT OBJECT ERROR
                Exit Function
        End Select

        File_Router = 1 'MATCH, NO UPDATE
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        ' Opens CON_MEN at the button that was clicked.
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click

        ' A new instance of this form is created and handed with this one to Open_Duplicate_Form.
        Dim FORM_OBJ As New CalcPipeVent
        Open_Duplicate_Form(Me, FORM_OBJ)

    End Sub
End Class
