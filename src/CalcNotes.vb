Option Strict Off
Option Explicit On

Partial Friend Class CalcNotes
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form number passed to both Place_Form and Save_Form, so both calls work with the same value;
    ''' keep them matched if it changes.
    ''' </summary>
    Const FORMNO As Short = 29

    ''' <summary>
    ''' Leaves the G_ globals untouched, so the values loaded into the fields are not saved.
    ''' </summary>
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        APP_CANCEL = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears only the on-screen fields; the globals keep their old values until Close copies the
    ''' fields back, so Clear followed by Cancel loses nothing.
    ''' </summary>
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        NOTES.Text = ""
        DAT_TITLE.Text = ""
        DAT_PROJECT.Text = ""
        DAT_PREPARER.Text = ""
        DAT_REVIEWER.Text = ""
    End Sub

    ''' <summary>
    ''' Title, project, preparer and reviewer pass through MakeStr before being stored, but the
    ''' notes text is stored as typed, its lines ending CR+LF as a Windows text box gives them
    ''' (Mono's gives LF alone), which Do_Print_Notes drops with the line end.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        G_TITLE = MakeStr((DAT_TITLE.Text))
        G_PROJECT = MakeStr((DAT_PROJECT.Text))
        G_PREPARED = MakeStr((DAT_PREPARER.Text))
        G_REVIEWED = MakeStr((DAT_REVIEWER.Text))
        G_NOTES = Replace(Replace(NOTES.Text, vbCrLf, vbLf), vbLf, vbCrLf)
        APP_CANCEL = True
        Me.Close()
    End Sub

    Private Sub DAT_PREPARER_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PREPARER.Enter
        Form_Got_Focus(DAT_PREPARER)
    End Sub

    ''' <summary>
    ''' Preparer, project and reviewer pass the form as the sender, while the title handler passes
    ''' the text box itself.
    ''' </summary>
    Private Sub DAT_PREPARER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PREPARER.KeyPress
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_PROJECT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PROJECT.Enter
        Form_Got_Focus(DAT_PROJECT)
    End Sub

    Private Sub DAT_PROJECT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PROJECT.KeyPress
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_REVIEWER_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_REVIEWER.Enter
        Form_Got_Focus(DAT_REVIEWER)
    End Sub

    Private Sub DAT_REVIEWER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_REVIEWER.KeyPress
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub DAT_TITLE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TITLE.Enter
        Form_Got_Focus(DAT_TITLE)
    End Sub

    Private Sub DAT_TITLE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TITLE.KeyPress
        Form_Key_Press_Clear(eventSender, eventArgs, False)
    End Sub

    ''' <summary>
    ''' Place the form first, then fill each field from the globals so the dialog shows the last
    ''' saved values.
    ''' </summary>
    Private Sub CalcNotes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        DAT_TITLE.Text = G_TITLE
        DAT_PROJECT.Text = G_PROJECT
        DAT_PREPARER.Text = G_PREPARED
        DAT_REVIEWER.Text = G_REVIEWED
        NOTES.Text = G_NOTES
    End Sub

    ''' <summary>
    ''' Runs on every close, Cancel included, so the form's placement is saved either way.
    ''' </summary>
    Private Sub CalcNotes_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Save_Form(Me, FORMNO, 0, 1)
    End Sub

    ''' <summary>
    ''' Reads from the current position of an already open file number to its end and does not close
    ''' it, so the caller must open and close the file.
    ''' </summary>
    Public Function Notes_IO(ByRef FILENO As Short) As String
        Dim C_LINE As String = ""
        Dim L_LINE As String = ""
        On Error Resume Next
        Do Until EOF(FILENO)
            C_LINE = LineInput(FILENO)
            ' A separator is added only once text exists, so leading blank lines drop out, while
            ' inner ones stay: lines "", "A", "", "B" give "A" & vbCrLf & vbCrLf & "B".
            If Len(L_LINE) > 0 Then
                L_LINE = L_LINE & vbCrLf
            End If
            L_LINE = L_LINE & C_LINE
        Loop
        On Error GoTo 0
        Notes_IO = L_LINE
        Exit Function

    End Function

    ''' <summary>
    ''' Focus is set in Shown because the form is visible by then.
    ''' </summary>
    Private Sub CalcNotes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        DAT_TITLE.Focus()
    End Sub
End Class
