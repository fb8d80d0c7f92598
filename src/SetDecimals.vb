Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Talks to the caller through APP_CANCEL and DEC(NEW_DEC): Apply writes a new count and format
''' string and clears APP_CANCEL, while Cancel sets APP_CANCEL and leaves DEC untouched.
''' </summary>
Friend Class SetDecimals
	
	
	
	'The Get_Decimals Form...
	
	Const FORMNO As Short = 45
	
	
	Private Sub LST_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST.Enter
		'Highlight All Text In LST When It Gets Focus...
		With LST
			.SelectionStart = 0
			' A length past the end of the text selects everything typed, so the first keystroke
			' replaces the whole value.
			.SelectionLength = 32000
		End With
	End Sub
	
	''' <summary>
	''' The list is shown holding the current count, so pressing Apply without editing keeps the
	''' same setting.
	''' </summary>
	Private Sub SetDecimals_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'Get_Decimals Form Placement...

            Place_Form(Me, FORMNO, 0.5!, 0.5!, 0, 0)
        'Load List Boxes...
		Make_List("0TO10", LST, 1)
		'Set Value To Current Decimals Setting...
		LST.Text = Format(DEC(NEW_DEC).CNT)
	End Sub

    ''' <summary>
    ''' Both buttons end in Close, so the position is saved whether or not the setting changed.
    ''' </summary>
    Private Sub SetDecimals_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        '===================
        'Save Form Location
        '===================
        Save_Form(Me, FORMNO, 0, 1)
    End Sub

    Private Sub LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter (13) becomes a Tab keystroke; zeroing KeyAscii and setting Handled keeps the
        ' carriage return out of the box.
        If KeyAscii = 13 Then
            'IF CR PRESSED GO TO NEXT CONTROL...
            KeyAscii = 0
            Send_Key("{TAB}")
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	
	Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
		'Does Nothing But Exit Form Without Changes Or Calculations...
		
		APP_CANCEL = True
		Me.Close()
	End Sub
	
	
	Private Sub CMD_APPLY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_APPLY.Click
		' Above 10 or below 0 the dialog stays open with focus back in the list, so APP_CANCEL and
		' DEC keep their old values.
		If CVal(LST.Text) > 10 Then
			MsgBox("The Maximum Number Of Decimals Is Ten (10) - Try Again.", 16, "LantaNia Error...")
			LST.Focus()
            Exit Sub
		ElseIf CVal(LST.Text) < 0 Then
			MsgBox("The Minimum Number Of Decimals Is Zero (0) - Try Again.", 16, "LantaNia Error...")
			LST.Focus()
            Exit Sub
        Else
            'Apply New Decimals Setting...
            DEC(NEW_DEC).CNT = CVal(LST.Text)
            ' The format string is rebuilt from the new count so the two stay in step, e.g.
            ' entering 3 stores CNT 3 and Set_Dec(3)'s result.
            DEC(NEW_DEC).FORMAT_STR = Set_Dec(DEC(NEW_DEC).CNT)
            APP_CANCEL = False
            Me.Close()
        End If
		
	End Sub
End Class
