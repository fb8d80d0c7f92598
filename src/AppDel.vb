Option Strict Off
Option Explicit On
''' <summary>
''' Fills the list on load from the user application names XAPP_D(1) through XAPP_D(XAPP_COUNT), so
''' list row N-1 always corresponds to application N. Delete checks that a row is selected and asks
''' for confirmation, then passes that 1-based number to Del_App_Menu and calls Set_App_Menu before
''' closing. Cancel closes with no change. The position is restored on load and saved on every close
''' through the shared FORMNO slot.
''' </summary>
Friend Class AppDel
    Inherits System.Windows.Forms.Form
    '========= M A I N T   A P P L I C A T I O N  F U N C T I O N S ============
    '========= T H I S  F O R M  I S  D E S I G N E D  TO ======================
    '========= D E L E T E  A N  A P P L I C A T I O N  C A T E G O R Y =========
    '========= U S I N G  T H E  A P P L I C A T I O N  D R O P  S C R E E N ===
    '========
    Const FORMNO As Short = 81
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        Me.Close()
    End Sub
    Private Sub CMD_DELETE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DELETE.Click
        ' Selecting the first row gives SelectedIndex 0 and AppIndex 1, which matches XAPP_D(1) as
        ' loaded.
        Dim AppIndex As Short
        ' See which Application is highlighted. #1 = Application #1 
        AppIndex = LST_APPS.SelectedIndex + 1
        ' With nothing selected SelectedIndex is -1, so AppIndex would be 0 and outside the loaded
        ' range.
        If LST_APPS.SelectedIndex < 0 Then
            MsgBox("No Application Selected (Highlighted).", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_APPS.Focus()
            Exit Sub
        End If
        If MsgBox("Really Delete The " & XAPP_D(AppIndex) & " Application.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Message...") <> MsgBoxResult.Yes Then
            LST_APPS.Focus()
            Exit Sub
        End If
        ' The delete must come first so that the menu rebuild sees the changed application list.
        Call Del_App_Menu(AppIndex) 'Delete Application Menu
        Call Set_App_Menu()         'Setup Main Menu
        Me.Close() 'Return To Main Screen
    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub
    Private Sub App_Del_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Short
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Call Enable_Help_CMD(Me.Name, CMD_HELP)
        ' Load User App Names
        LST_APPS.Items.Clear()
        For I = 1 To XAPP_COUNT
            LST_APPS.Items.Add(XAPP_D(I))
        Next I
    End Sub
    Private Sub App_Del_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' This also runs after a delete, because both buttons leave through Close.
        Call Save_Form(Me, FORMNO, 0, 1)
    End Sub
    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_APPS.KeyPress
        Call Form_Key_Press_Clear(Me, e, False)
    End Sub
    Private Sub App_Del_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' This gives keyboard focus to the list once the form is visible, so arrow keys work at
        ' once.
        LST_APPS.Focus()
    End Sub
End Class
