Imports System

Imports System.Net.Mail
Imports System.Net
Imports System.Text.RegularExpressions

Imports LantaNia.FNCT_GLOBAL
Imports LantaNia.FNCT_APP
Imports LantaNia.FNCT_STARTUP
Imports LantaNia.FNCT_FORMS
Imports LantaNia.FNCT_PRINT


Partial Friend Class SendEmail
    Inherits System.Windows.Forms.Form

    'Release Date:	02/04/2021

    'Form ID Constant
    Const FORMNO As Short = 29

    'CANCEL BUTTON2
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click

        'SET CANCEL VALUE
        APP_CANCEL = True

        'UNLOAD FORM
        Me.Close()

    End Sub

    'CLS3
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

        ' Every input box is emptied, including the attachment path. SendEmail_Load relies on this
        ' running before Get_Ini, so that only the remembered reply address and name come back and
        ' the other fields start blank.
        DAT_MSG.Text = ""
        DAT_NAME.Text = ""
        DAT_EMAIL.Text = ""
        DAT_SUBJECT.Text = ""
        DAT_FILE.Text = ""

    End Sub

    'SAVE BUTTON6
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEND.Click

        'CHECK REQUIRED INFORMATION
        If Compose_Email() < 0 Then
            ' A negative result means a check or the send failed. Compose_Email has already shown
            ' the message and moved focus, so the dialog stays open for the user to correct the
            ' input and try again.
            Exit Sub
        End If

        'DISPLAY EMAIL SENT MESSAGE
        MsgBox("Help Request Sent - A Customer Support Representative Will Respond As Soon As Possible.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "LantaNia Message...")

        'SAVE PREFERENCES
        Save_Data(INI_PATH & Name & ".ini")

        'SET CANCEL VALUE
        APP_CANCEL = True

        'UNLOAD FORM
        Me.Close()

    End Sub

    'INPUT BOX1
    Private Sub DAT_PREPARER_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SUBJECT.Enter
        Form_Got_Focus(DAT_SUBJECT)
    End Sub
    Private Sub DAT_PREPARER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SUBJECT.KeyPress
        ' The subject, email and name boxes all send their Enter and KeyPress events to the same
        ' shared helpers. The value False is passed every time.
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    'INPUT BOX4
    Private Sub DAT_PROJECT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_EMAIL.Enter
        Form_Got_Focus(DAT_EMAIL)
    End Sub
    Private Sub DAT_PROJECT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_EMAIL.KeyPress
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    'INPUT BOX7
    Private Sub DAT_REVIEWER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    'INPUT BOX8
    Private Sub DAT_TITLE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_NAME.Enter
        Form_Got_Focus(DAT_NAME)
    End Sub
    Private Sub DAT_TITLE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_NAME.KeyPress
        Form_Key_Press_Clear(eventSender, eventArgs, False)
    End Sub

    'INITIALIZE FORM
    Private Sub CalcNotes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

    End Sub

    'SAVE LOCATION OF THE FORM
    Private Sub CalcNotes_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs)

        Save_Form(Me, FORMNO, 0, 1)

    End Sub

    'INITIALIZE EMAIL FORM
    Private Sub SendEmail_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'PLACE THE SCREEN POSITION
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        'CLEAR SCREEN
        CMD_CLEAR_Click(CMD_CLEAR, New System.EventArgs())

        'LOAD INI VALUES
        Get_Ini(INI_PATH & Name & ".ini")

    End Sub

    'SAVE LOCATION OF THE FORM
    Private Sub SendEmail_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' This runs however the dialog closes, whether through Send, Cancel or the window close
        ' box, so the position is always saved under FORMNO.
        Save_Form(Me, FORMNO, 0, 1)

    End Sub

    'SET FOCUS2
    Private Sub SendEmail_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown

        'SET FOCUS TO THE FIRST INPUT BOX
        DAT_NAME.Focus()

    End Sub

    ''' <summary>
    ''' Returns 0 when the message is sent, because a Short result defaults to zero. A failure
    ''' returns the first failing step, in order: -1 name, -2 address, -3 subject, -4 message, -5
    ''' attachment, -6 send. Callers only test for a result below zero.
    ''' </summary>
    Public Function Compose_Email() As Short

        Dim LETMSG As String = ""
        Dim EmailSubject As String = ""
        Dim EmailMessage As String = ""
        Dim EmailFile As String = ""
        Dim LetterEmail As MailMessage
        Dim EmAddress As String = ""
        Dim SMTPPwd As String = "<SMTP_PASSWORD>"
        Dim SMTPIn As String = "smtp.office365.com"
        Dim LicName As String = ""
        Dim EmailClient As SmtpClient
        Dim EMFROM As String = "help@helpdesk.example"
        Dim SendFrom As MailAddress
        Dim SendTo As MailAddress

        'GET USER NAME
        LicName = DAT_NAME.Text
        ' Only a completely empty name is rejected, so a name made only of spaces passes. The same
        ' rule applies to the subject and message below.
        If LicName = "" Then
            MsgBox("Enter A Name.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_NAME.Focus()
            Compose_Email = -1
            Exit Function
        End If

        'CHECK EMAIL ADDRESS
        EmAddress = DAT_EMAIL.Text.ToLower()
        ' The address is lower-cased before it is checked. The same lower-cased value is later
        ' used in the details block and as the reply-to address.
        If Not Valid_Email(EmAddress) Then
            MsgBox("A Valid Email Address Is Required.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_EMAIL.Focus()
            Compose_Email = -2
            Exit Function
        End If

        'GET EMAIL SUBJECT
        EmailSubject = DAT_SUBJECT.Text
        If EmailSubject = "" Then
            MsgBox("Enter The Subject Of The Help Request.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_SUBJECT.Focus()
            Compose_Email = -3
            Exit Function
        End If

        'GET EMAIL MESSAGE
        EmailMessage = DAT_MSG.Text
        If EmailMessage = "" Then
            MsgBox("Type The Details Of The Help Request In The Message Field.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_MSG.Focus()
            Compose_Email = -4
            Exit Function
        End If

        'GET EMAIL FILE
        If Not String.IsNullOrWhiteSpace(DAT_FILE.Text) Then
            ' A path is needed only when the box holds visible characters. A blank or
            ' whitespace-only entry means no attachment, and EmailFile stays empty.
            EmailFile = DAT_FILE.Text
            If Not IO.File.Exists(EmailFile) Then
                MsgBox("Invalid File Name - Type The Full File Path Or Use The 'Browse' Button To Select A File.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_FILE.Focus()
                Compose_Email = -5
                Exit Function
            End If
        End If

        'SET BUSY CURSOR
        Set_App_Wait(True)

        'FORMAT THE DETAILS INFORMATION
        LETMSG = LINEFEED & LINEFEED
        ' The details block goes after two line breaks below the user's text. It holds the name,
        ' address, licence holder and PRGM_VER, with no line break after the last one.
        LETMSG = LETMSG & "User Name: " & LicName & LINEFEED
        LETMSG = LETMSG & "Email Address: " & EmAddress & LINEFEED
        LETMSG = LETMSG & "Licensed To: " & CUST_NAME & LINEFEED
        LETMSG = LETMSG & PRGM_VER

        'UPDATE THE EMAIL MESSAGE
        EmailMessage &= LETMSG

        'SET THE EMAIL FROM ASNAME
        SendFrom = New System.Net.Mail.MailAddress(EMFROM, LicName)
        ' The sender and the recipient are the same desk address. The user is identified only by
        ' the display name given to SendFrom and by the reply-to entry added below.
        SendTo = New System.Net.Mail.MailAddress(EMFROM)

        'COMPOSE THE EMAIL MESSAGE TO BE SENT
        LetterEmail = New MailMessage(SendFrom, SendTo)
        ' Adding the user's address to ReplyToList makes replies from the desk go to the user, not
        ' back to the desk address.
        With LetterEmail
            .Body = EmailMessage
            .Subject = EmailSubject

            'SEND EMAIL REPLIES TO THE USER ADDRESS
            .ReplyToList.Add(EmAddress)

            'ADD EMAIL ATTACHMENT
            If EmailFile <> "" Then
                .Attachments.Add(New Attachment(EmailFile))
            End If

        End With

        'CREATE MAIL PROTOCOL CLIENT
        If Environ("LANTANIA_SMTP") <> "" Then SMTPIn = Split(Environ("LANTANIA_SMTP"), ":")(0)
        EmailClient = New SmtpClient(SMTPIn)
        With EmailClient
            .UseDefaultCredentials = False
            .Credentials = New NetworkCredential(EMFROM, SMTPPwd)
            ' Port 587 with EnableSsl set makes SmtpClient upgrade the connection with STARTTLS
            ' before it sends the credentials.
            .Port = 587
            If InStr(Environ("LANTANIA_SMTP"), ":") Then .Port = CInt(Split(Environ("LANTANIA_SMTP"), ":")(1))
            .EnableSsl = True

            'SEND EMAIL TO PROVIDER
            Try
                ' Send blocks the UI thread until the server accepts the message or an error
                ' occurs. This is why the wait cursor is set first.
                .Send(LetterEmail)
            Catch ex As Exception
                MsgBox("An Error Occurred - Check Internet Connection & Try Again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
                ' The failure result keeps the dialog open. Execution then continues past the Try
                ' block, so the wait cursor is still turned off.
                Compose_Email = -6
            End Try

        End With

        'RELEASE THE MESSAGE, ATTACHMENT AND CONNECTION
        LetterEmail.Dispose()
        EmailClient.Dispose()

        'SET CURSOR BACK TO NORMAL
        Set_App_Wait(False)

    End Function

    ''' <summary>
    ''' Returns False for an empty string, a failed match or an exception, because the Boolean
    ''' result is only ever set to True.
    ''' </summary>
    Public Function Valid_Email(ByVal EMAIL As String) As Boolean

        Dim PATTEMP As String

        'CHECK EMAIL ADDRESS FOR BLANK VALUE
        If EMAIL = "" Then

        Else

            'GET REGULAR EXPRESSION FOR EMAIL ADDRESS
            PATTEMP = "^([a-zA-Z0-9_\-\.\+]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([a-zA-Z0-9\-]+\.)+))([a-zA-Z]{2,}|[0-9]{1,3})(\]?)$"

            'CHECK EMAIL ADDRESS SYNTAX
            Try
                If Regex.IsMatch(EMAIL, PATTEMP, RegexOptions.IgnoreCase) Then

                    'EMAIL MATCHES REQUIRED FORMAT
                    Valid_Email = True
                Else

                    'INVALID EMAIL FORMAT
                End If
            Catch ex As Exception

            End Try
        End If

    End Function

    Private Sub CMD_BROWSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BROWSE.Click

        Dim FILEVAL As String
        Dim FILENAME As String = ""

        'RUN THE FILE BROWSER
        FILEVAL = File_IO(1, "*", FILENAME, "File To Attach", 1)

        ' When File_IO returns "CANCEL", the box keeps whatever path it held before. Otherwise
        ' FILENAME has been filled through the ByRef argument.
        If FILEVAL = "CANCEL" Then Exit Sub

        'SET THE FILE LOCATION VALUE
        DAT_FILE.Text = FILENAME

    End Sub

    ''' <summary>
    ''' OpenMode.Output replaces the settings file each time. Line one is the address and line two
    ''' is the name, and Get_Ini depends on this order.
    ''' </summary>
    Private Sub Save_Data(ByRef FILE As String)

        'SAVES FORM INFORMATION

        Dim FF As Short

        Try

            'OPEN SETTINGS FILE
            FF = FreeFile()
            FileOpen(FF, FILE, OpenMode.Output)
            PrintLine(FF, DAT_EMAIL.Text)
            PrintLine(FF, DAT_NAME.Text)

            '01/16/2018 - PREVENT DIALOG BOXES FOR ERRORS ENCOUNTERED LOADING THE DEFAULT SETTINGS
        Catch ex As Exception
        Finally
            FileClose(FF)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the two lines written by Save_Data in the same order. If the file is missing or short,
    ''' the exception is swallowed and the fields that were not reached stay blank.
    ''' </summary>
    Public Sub Get_Ini(ByRef DATAFILE As String)

        Dim FF As Short
        Dim LINE_IN As String

        Try

            'OPEN SETTINGS FILE
            FF = FreeFile()
            FileOpen(FF, DATAFILE, OpenMode.Input)

            'EMAIL ADDRESS
            LINE_IN = LineInput(FF)
            DAT_EMAIL.Text = LINE_IN

            'LICENSEE
            LINE_IN = LineInput(FF)
            DAT_NAME.Text = LINE_IN

        Catch ex As Exception

        Finally
            FileClose(FF)
        End Try

    End Sub
End Class
