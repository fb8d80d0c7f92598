Option Strict OFF
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Shows the report style dialog and keeps PRINT_OUTPUT_STYLE in step with its radio buttons: 0
''' standard, 1 short, 2 inspection checklist. Load copies the shared value into the buttons.
''' Continue writes the choice back and sets APP_CANCEL to 0. Cancel sets APP_CANCEL to -1 and
''' leaves the style as it was.
''' </summary>
Friend Class SetOutput
	Inherits System.Windows.Forms.Form
	'=========================================================================
	'Sets the printing option
	
	
	Const FORM_NO As Short = 98
	
	
	Private Sub SetOutput_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Reset on every load so that a -1 left by an earlier cancel does not carry over.
		APP_CANCEL = 0
		
		Place_Form(Me, FORM_NO, 0.5!, 0.5!, 1, 0)
		
		' Any value other than 1 or 2, for example 5, selects the standard button.
		Select Case PRINT_OUTPUT_STYLE
			Case 2
				OPT_INSPEC.Checked = True
			Case 1
				OPT_SHORT.Checked = True
			Case Else
				OPT_STD.Checked = True
		End Select
		
	End Sub
	
	
	Private Sub SetOutput_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		Save_Form(Me, FORM_NO, PRINT_OUTPUT_STYLE, 1)
		
	End Sub
	
	
	Private Sub OPT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_SHORT.KeyPress, OPT_INSPEC.KeyPress, OPT_STD.KeyPress
		
		Form_Key_Press_Clear(eventSender, eventArgs, False)
		
	End Sub
	
	
	Private Sub CMD_CONT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CONT.Click
		
		'Select which option has been chosen
		If OPT_INSPEC.Checked = True Then
			' This uses the same numbering as the load, so reopening the dialog shows the
			' choice just made.
			PRINT_OUTPUT_STYLE = 2
		ElseIf OPT_SHORT.Checked = True Then 'short report
			PRINT_OUTPUT_STYLE = 1
		Else 'standard output
			PRINT_OUTPUT_STYLE = 0
		End If
		
		APP_CANCEL = 0
		Close()
		
	End Sub
	
	
	
	Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
		
		APP_CANCEL = -1
		Close()
		
	End Sub
End Class
