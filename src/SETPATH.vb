Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Edits four shared path globals. Load copies them into the text boxes, and Close writes them
''' back. Cancel only closes the form, so the globals are never touched and typed edits are dropped.
''' Both buttons end in Me.Close, so the FormClosed handler saves the form's placement either way.
''' </summary>
Friend Class SetPath
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Passed to both Place_Form and Save_Form so that both calls refer to the same saved placement
    ''' record for this form.
    ''' </summary>
    Const FORM_NO As Short = 43
	
	''' <summary>
	''' One dialog is shared by every double-click handler through GET_FOLDER. Its SelectedPath and
	''' Description are overwritten on each use, so nothing carries over from one field to the next.
	''' </summary>
	Private Folder_Browser As New FolderBrowserDialog
	
	Private Sub SetPath_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Wait state is turned on here and turned off just before focus is set, so it covers
		' placement, help setup, tooltips and filling the boxes.
		Call Set_App_Wait(True)
        Place_Form(Me, FORM_NO, CSng(0.5), CSng(0.5), 0, 0)
		
		'---ENABLED THE HELP COMMAND BUTTON AS NECESSARY.
		Call Enable_Help_CMD(Me.Name, CMD_HELP)
		
		'---SET THE TOOLTIPS FOR THIS FORM.
		Call Set_ToolTips()
		
		'---SET THE DEFAULT VALUES FOR THIS FORM.
		DAT_CALC.Text = FILE_PATH
		' The boxes show the current globals, so pressing Close with no edits writes back the same
		' values, only lowercased.
		DAT_INI.Text = INI_PATH
		DAT_PROP.Text = PROP_PATH
		DAT_SPEC.Text = SPEC_PATH
		
		Call Set_App_Wait(False)
		
		' Focus goes to the first path box after the wait state ends, so typing can start at once.
		Me.ActiveControl = DAT_CALC
		DAT_CALC.Focus()
		
	End Sub
	
	Private Sub SetPath_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		'---SAVES THE FORM SETTINGS FOR THE CURRENT FORM.
        Call Save_Form(Me, FORM_NO, False, False)
		
	End Sub
	
	Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
		
		'---CANCEL ANY CHANGES & EXIT THIS SCREEN.
		
		Me.Close()
		
	End Sub
	
	Private Sub CMD_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click
		
		' Holds the property path before it is overwritten. Both sides are lowercased, so a change
		' only in case does not count: for example "C:\Props\" versus "c:\props\" compares equal
		' and the tables are not read again.
		Dim PATH_B4 As String
		
		'---ENSURE THAT THE DEFAULT FILE PATH DOES HAVE A TRAILING "\CHARACTER ON IT.
		FILE_PATH = VB.LCase(MakeStr(DAT_CALC.Text))
		
		'---ENSURE THAT THE INITIALIZATION FILE PATH DOES HAVE A TRAILING "\CHARACTER ON IT.
        INI_PATH = VB.LCase(MakeStr(DAT_INI.Text))
		
		'---CHECK ONE OF THE MOST IMPORTANT PATHS FOR CHANGES.
		PATH_B4 = VB.LCase(PROP_PATH)
		
		'---ENSURE THAT THE PROPERTIES FILE PATH DOES HAVE A TRAILING "\CHARACTER ON IT.
        PROP_PATH = VB.LCase(MakeStr(DAT_PROP.Text))
        
		'---ENSURE THAT THE SPECIFICATIONS FILE PATH DOES HAVE A TRAILING "\CHARACTER ON IT.
        SPEC_PATH = VB.LCase(MakeStr(DAT_SPEC.Text))

		'---IF THE PROPERTIES PATH HAS CHANGED, READ IN THE NEW PROPERTIES.
        If PATH_B4 <> PROP_PATH Then
            ' Runs after all four globals are assigned, so Read_Prop sees the new PROP_PATH.
            Call Read_Prop()
        End If

		' Passes the main window's state, position and size to Ini_IO after every path has been
		' updated.
		Call Ini_IO(0, LantaNia.WindowState, LantaNia.Left, LantaNia.Top, LantaNia.Width, LantaNia.Height)
		
		Me.Close()
		
	End Sub
	
	''' <summary>
	''' One handler serves the Enter event of all four path boxes.
	''' </summary>
	Private Sub DAT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_CALC.Enter, DAT_SPEC.Enter, DAT_PROP.Enter, DAT_INI.Enter
		
		'---HIGHLIGHT THE CONTENTS OF THE CONTROL.
        Call Form_Got_Focus(sender)
		
	End Sub
	
	Private Sub Set_ToolTips()
		
		'---SET THE TOOLTIPS FOR THIS FORM ONLY IF THE DISPLAY TOOLTIPS USER OPTION IS ON.
		If PREF(PREF_IDX_SHOW_TT) = 0 Then Exit Sub
		
		With TT
			.SetToolTip(DAT_CALC, "Type A Value Or Double-Click To Select A Path Location")
			.SetToolTip(DAT_INI, "Type A Value Or Double-Click To Select A Path Location")
			.SetToolTip(DAT_PROP, "Type A Value Or Double-Click To Select A Path Location")
			.SetToolTip(DAT_SPEC, "Type A Value Or Double-Click To Select A Path Location")
			.SetToolTip(CMD_CANCEL, "Click To Exit Without Saving Changes")
			.SetToolTip(CMD_CLOSE, "Click To Exit & Save Changes")
			.SetToolTip(CMD_HELP, "Click To View Help Information For This Screen")
		End With
		
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
		
		'---LINKS THE CURRENT SCREEN TO AN APPROPRIATE HELP FILE.
		
		Call Show_Help_PDF(Me.Name)
		
	End Sub
	
	Private Sub DAT_CALC_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_CALC.DoubleClick
		
		Dim SCRATCH As String
		'---DISPLAYS THE FOLDER BROWSER TO THE USER.
		
        SCRATCH = "Select The Folder To Use For The Default Location For The Calculation Files."
        ' sender is the box that was double-clicked, so GET_FOLDER writes the chosen folder back
        ' into that same box.
        Call GET_FOLDER(SCRATCH, sender)

	End Sub
	
	''' <summary>
	''' Reads and writes the Text property through late binding on Object, which compiles only
	''' because Option Strict is Off. The dialog opens at the box's current text. On OK a backslash
	''' is appended, so picking C:\Data gives "C:\Data\". Any other result leaves the box unchanged.
	''' </summary>
	Private Sub GET_FOLDER(ByVal SCRATCH As String, ByVal DAT As Object)

        '---DISPLAYS THE FOLDER BROWSER TO THE USER.

        Folder_Browser.SelectedPath = DAT.TEXT
        Folder_Browser.Description = SCRATCH

        If Folder_Browser.ShowDialog() = DialogResult.OK Then
            DAT.TEXT = Folder_Browser.SelectedPath & "\"
        End If

    End Sub
	
	Private Sub DAT_INI_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_INI.DoubleClick
		
		Dim SCRATCH As String
		'---DISPLAYS THE FOLDER BROWSER TO THE USER.
		
        SCRATCH = "Select The Folder To Store The Initialization Files In."
        Call GET_FOLDER(SCRATCH, sender)

    End Sub
	
	Private Sub DAT_LIC_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
		
		Dim SCRATCH As String
		'---DISPLAYS THE FOLDER BROWSER TO THE USER.
		
        SCRATCH = "Select The Folder Containing The License File."
        Call GET_FOLDER(SCRATCH, sender)

    End Sub
	
	Private Sub DAT_PROP_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_PROP.DoubleClick
		
		Dim SCRATCH As String
		'---DISPLAYS THE FOLDER BROWSER TO THE USER.
		
        SCRATCH = "Select The Folder Containing The Property Tables."
        Call GET_FOLDER(SCRATCH, sender)

    End Sub
	
	Private Sub DAT_SPEC_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_SPEC.DoubleClick
		
		Dim SCRATCH As String
		'---DISPLAYS THE FOLDER BROWSER TO THE USER.
		
        SCRATCH = "Select The Folder Containing The Specification Files & Folders."
        Call GET_FOLDER(SCRATCH, sender)

    End Sub
	
	''' <summary>
	''' All four path boxes hand their key presses to Form_Key_Press_Clear with the same False
	''' argument, so they behave alike.
	''' </summary>
	Private Sub DAT_CALC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_CALC.KeyPress
		
		Call Form_Key_Press_Clear(sender, e, False)
		
	End Sub
	
	Private Sub DAT_INI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_INI.KeyPress
		
		Call Form_Key_Press_Clear(sender, e, False)
		
	End Sub
	
	Private Sub DAT_LIC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
		
		Call Form_Key_Press_Clear(sender, e, False)
		
	End Sub
	
	Private Sub DAT_PROP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PROP.KeyPress
		
		Call Form_Key_Press_Clear(sender, e, False)
		
	End Sub
	
	''' <summary>
	''' The specifications box is handled the same way as the other three path boxes.
	''' </summary>
	Private Sub DAT_SPEC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SPEC.KeyPress
		
		Call Form_Key_Press_Clear(sender, e, False)
		
	End Sub
End Class
