Module FNCT_HELP
    Public CALC_REF() As String
    Public CALC_STR() As String
    Public CALC_IDX() As Short




    ''' <summary>
    ''' Opens a help PDF from the web folder WWW_PATH &amp; DOCS_PATH in its default handler, so
    ''' FILENAME is passed without the ".pdf" extension. The connection is checked against the
    ''' folder first, then the full file URL; each failure ends in its own message box and nothing
    ''' is opened.
    ''' </summary>
    Public Sub Show_Help_PDF(ByVal FILENAME As String)

        Dim TARGET As String
        ' Left at 0 if ShellExecute raises an error under On Error Resume Next, so a failed call
        ' still lands in the 32-or-less error branch below.
        Dim RESULT As Integer

        'Build The Target File Name...
        TARGET = DOCS_PATH & FILENAME & ".pdf"


        'Check The Internet Connection...
        If Ck_Inet(WWW_PATH & DOCS_PATH, 0) = 0 Then
            MsgBox("No Internet Connection - Online Help Is Not Available.", MsgBoxStyle.Critical, "LantaNia Error...")
            Exit Sub
        End If


        'Check For The Target File...
        If HTTP_File_Ck(WWW_PATH & TARGET) = 0 Then

            'Suppress Any Errors...
            On Error Resume Next

            'Trigger The File...
            RESULT = ShellExecute(My.Forms.LantaNia.Handle.ToInt32, "OPEN", WWW_PATH & TARGET, "", "", 1)

            'Restore Error Checking...
            On Error GoTo 0

            'Check The Results...
            If RESULT <= 32 Then
                ' ShellExecute reports success with a value above 32; 32 or less is an error code,
                ' and the message shows the full URL that failed.
                MsgBox("An Error Occurred While Trying To Display The Help Guide (" & WWW_PATH & TARGET & ").", MsgBoxStyle.Critical, "LantaNia Error...")

            End If


            'Exit This Procedure - Action Completed...
            Exit Sub

        End If


        'If We Come This Far...
        'Display A Warning...
        MsgBox("Help Document Not Found.", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub


    Public Sub Enable_Help_CMD(ByVal FILENAME As String, ByVal CMD As Control)

        Dim _TARGET As String

        'Build The Target File Name...
        _TARGET = WWW_PATH & DOCS_PATH & FILENAME & ".pdf"

    End Sub


    Public Sub Set_Calc_Ref()

    End Sub


    Public Sub Create_Calc_Ref()

    End Sub

    ''' <summary>
    ''' Has the standard event-handler signature so it can be attached to a control's event; that
    ''' control's Tag must hold the document name without extension, read late-bound from sender.
    ''' </summary>
    Public Sub Calc_Ref_Handler(ByVal sender As Object, ByVal e As System.EventArgs)

        'Display The Reference File...
        Show_Help_PDF(sender.Tag)

    End Sub


    ''' <summary>
    ''' Returns a fixed contact block built from literal text, with lines separated by a carriage
    ''' return alone and a blank line after the name.
    ''' </summary>
    Public Function Get_CALRITEC_Contact() As String
        Dim CONTACT As String

        'Initialize The Default...
        CONTACT = ""


        'Build The Contact Information String...
        CONTACT = "CALRITEC LLC" & vbCr & vbCr

        CONTACT = CONTACT & "Telephone Number: 555-0100" & vbCr
        CONTACT = CONTACT & "Email: help@calritec.example" & vbCr
        CONTACT = CONTACT & "Website: www.calritec.example"


        'Return The Value...
        Return CONTACT

    End Function



End Module
