Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports FIL_IO = System.IO.File
Partial Friend Class ShowDemoWords
    Inherits System.Windows.Forms.Form

    '=================================================================
    'Form Name:    ShowDemoWords
    'Form Number:   86
    'Form Use:      Demonstration Notes Placeholder
    '
    Const FORMNO As Short = 86
    Const ININAME As String = "demowords"
    '=================================================================

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Makes the form a child of the main LantaNia window and shows that parent, so the notes
        ' appear inside a visible MDI frame even when this form is the first one created.
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    Private Sub ShowDemoWords_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim LOCAL_TEXT As String
        Dim MSG_FLDR, MSG_FILE As String
        Dim ITEM_NAME As String
        Dim ITEM_MODE As Short
        Dim CURR_RECORD As Integer
        Dim ENGL_FLAG As Boolean

        '  Set the form location
        '  
        Me.Left = 10
        Me.Top = 10

        LOCAL_TEXT = vbCrLf
        LOCAL_TEXT = "This is a time limited demonstration version of the LantaNia software."
        LOCAL_TEXT = LOCAL_TEXT & " It contains all of the features of the full version."

        LOCAL_TEXT = LOCAL_TEXT & vbCrLf & vbCrLf
        LOCAL_TEXT = LOCAL_TEXT & "To get a quick overview of the software's use, we suggest that you work through the example described in the Demonstration Guide."
        LOCAL_TEXT = LOCAL_TEXT & " Once you have completed the example, you will find that the other calculations are performed in a similar manner."

        LOCAL_TEXT = LOCAL_TEXT & vbCrLf & vbCrLf
        LOCAL_TEXT = LOCAL_TEXT & "The introductory sections of the Demonstration Guide provide general instructions for using and navigating the LantaNia software."
        LOCAL_TEXT = LOCAL_TEXT & " Refer to those sections if you need general help using the software."

        LOCAL_TEXT = LOCAL_TEXT & vbCrLf & vbCrLf
        LOCAL_TEXT = LOCAL_TEXT & "If you have trouble using the software, please feel free to contact us. Our contact information is listed under the LantaNia Help -> Technical Support -> Contact Information item."

        LOCAL_TEXT = LOCAL_TEXT & vbCrLf & vbCrLf
        LOCAL_TEXT = LOCAL_TEXT & "Enjoy..."

        ' The read-only box holds the only copy of the notes; Print_Handler reads TXT.Text back,
        ' so whatever is put here is also what gets printed.
        TXT.Text = LOCAL_TEXT

    End Sub
    ''' <summary>
    ''' PrintPage handler that renders the notes through the shared print helpers: it stores the
    ''' event in PRINT_EVENT, measures line height, prints the title, skips one line, prints the
    ''' notes, then checks the page header. Every path that reaches EndPrint sets HasMorePages to
    ''' False, so printing always ends after this one page event.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Const FORMNO As Short = 86
        Dim LOCAL_TEXT As String
        Dim LINE_CNT As Single
        Dim ADD_PAGE As Boolean
        Dim L_STS, SET_SEL, CALC_NO As Short
        Dim CTL_IDX As Short
        Dim OPTN_TITLE As String
        Dim OPTN_SUBTITLE As String

        ' Shared flags are reset so a cancel or date setting left over from an earlier print
        ' cannot affect this one.
        APP_CANCEL = 0
        SET_SEL = 0
        CALC_NO = 1
        SKIP_DATE = 0

        PRINT_EVENT = e

        On Error GoTo PrintError

        ' Line height must be computed from this page's graphics before any text is drawn.
        Call Calc_Line_Height(PRINT_EVENT)

        OPTN_TITLE = "Demonstration Notes"
        OPTN_SUBTITLE = ""
        Call Do_Print_Title(OPTN_TITLE, OPTN_SUBTITLE, CALC_NO)

        ' Advances one line below the title to leave a gap before the notes.
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '  Get the current form notes... 
        LOCAL_TEXT = TXT.Text

        Call Do_Print_Notes(LOCAL_TEXT, 0.1, CALC_NO, 0)

        '  CHECK TO PRINT HEADER AT TOP OF NEW PAGE 
        Call Do_Print_Prgm(-CALC_NO)

        ' Lets pending window messages run so a cancel made during printing can set APP_CANCEL
        ' before it is checked.
        System.Windows.Forms.Application.DoEvents()

        ' SET_SEL ends as 0 for a normal finish, 2 after a cancel during printing or 3 after a
        ' cancelled print error, and Do_Print_Msg receives that value.
        If APP_CANCEL = 1 Then
            SET_SEL = 2
        End If

EndPrint:

        '   Wrap up printing
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0

        Call Set_App_Wait(0)
        Call Do_Print_Msg(SET_SEL)

        Exit Sub

PrintError:

        ' Only a Cancel answer abandons printing; any other answer drops to the Resume below.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", vbApplicationModal + vbOKCancel _
                  + vbCritical + vbYesNo, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = 1
            SET_SEL = 3
            Resume EndPrint
        End If
        ' Re-runs the statement that failed, so the error message keeps returning until printing
        ' succeeds or the user cancels.
        Resume

    End Sub


    'UPGRADE_WARNING: Event TXT.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub TXT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXT.KeyPress
        Call Form_Key_Press_Clear(eventSender, eventArgs, False)
    End Sub

    Private Sub CMD_CONT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CONT.Click
        ' The form closes before the pipe flow calculation is started from the main window's menu
        ' handler.
        Me.Close()
        LantaNia.mnu_pipe_flow_Click(sender, New System.EventArgs())
    End Sub

    Private Sub CMD_PRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PRINT.Click
        ' The print setup dialog sets APP_CANCEL when the user backs out, and in that case nothing
        ' is printed.
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub
        Call Print_Calc(Me)
    End Sub

    Private Sub CMD_VIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_VIEW.Click
        Dim ERR_NUMBER, L_STAT As Integer
        Dim PDF_NAME, PDF_PATH As String

        ERR_NUMBER = 0

        PDF_PATH = APP_PATH & "docs\"

        ' The guide is looked for only in the docs folder under APP_PATH.
        If FIL_IO.Exists(PDF_PATH & DEMO_GUIDE) Then
            On Error Resume Next
            ' ShellExecute returns a value greater than 32 on success; 1 asks for a normal window.
            ' If the call throws, ERR_NUMBER stays 0, so the error message below is shown.
            ERR_NUMBER = ShellExecute(LantaNia.Handle.ToInt32, "OPEN", PDF_PATH & DEMO_GUIDE, "", "", 1)
            On Error GoTo 0
            If Not ERR_NUMBER > 32 Then
                MsgBox("An Error Occurred While Trying To Display The LantaNia Demonstration Guide.", 16, "LantaNia Error...")
            End If
        Else
            MsgBox("The Demonstration Guide" & " " & "(" & PDF_PATH & DEMO_GUIDE & ")" & " " & "Could Not Be Found.", 16, "LantaNia Error...")
        End If

    End Sub


    Private Sub ShowDemoWords_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clears any text selection so the notes do not appear highlighted when the form first
        ' shows.
        TXT.SelectionLength = 0
    End Sub
End Class
