Option Strict OFF
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Shows the print-parts dialog and keeps three shared flags, PRINT_DAT_VAL, PRINT_CALC_VAL and
''' PRINT_PLOT_RES, in step with its check boxes. Load copies the flags into the boxes, and Continue
''' copies them back. Continue closes the dialog with APP_CANCEL set to 0 only when at least one
''' flag is set. Cancel closes it with APP_CANCEL set to -1 and leaves the flags as they were.
''' </summary>
Friend Class SetTranOutput
	Inherits System.Windows.Forms.Form
	'=========================================================================
	Const FORM_NO As Short = 114
	
	
	Private Sub SetOutput_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		APP_CANCEL = 0
		Place_Form(Me, FORM_NO, 0.5!, 0.5!, 1, 0)
		
		CK_DAT_VAL.Checked = PRINT_DAT_VAL
		CK_CALC_VAL.Checked = PRINT_CALC_VAL
        CK_PLOT_RES.Checked = PRINT_PLOT_RES
		
		
	End Sub
	
	
	Private Sub SetOutput_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		Save_Form(Me, FORM_NO, PRINT_OUTPUT_STYLE, 1)
		
	End Sub
	
	
	Private Sub OPT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_DAT_VAL.KeyPress, CK_CALC_VAL.KeyPress, CK_PLOT_RES.KeyPress
		
		Form_Key_Press_Clear(eventSender, eventArgs, True)
		
	End Sub
	
	
	Private Sub CMD_CONT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CONT.Click
		
		' The flags are written before the check, so a rejected choice with nothing ticked still
		' leaves them cleared.
		PRINT_DAT_VAL = CK_DAT_VAL.Checked
		PRINT_CALC_VAL = CK_CALC_VAL.Checked
        PRINT_PLOT_RES = CK_PLOT_RES.Checked

        ' With nothing checked, the message box appears and the dialog stays open for another
        ' choice.
        If PRINT_DAT_VAL = 0 And PRINT_CALC_VAL = 0 And PRINT_PLOT_RES = 0 Then ' error
			MsgBox("Select One Option.", MsgBoxStyle.Critical, "LantaNia Error...")
			
		Else 
			APP_CANCEL = 0
			Close()
		End If
		
	End Sub
	
	
	
	Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
		
		APP_CANCEL = -1
		Close()
		
	End Sub
End Class
