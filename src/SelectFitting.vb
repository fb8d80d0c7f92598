Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
''' <summary>
''' Lets the user pick a fitting size/type code, either through linked type, size and code lists or
''' from one full list, and stores the pick in FITTING_SELECT_LAST_CODE. Load fills the type list
''' and then restores the earlier choice. It first matches the last code against the FTG table and
''' falls back to the type and size lines in this form's .ini file. Choosing a type refills the
''' sizes, and choosing a size refills the codes, so setting LST_TYPE drives the whole chain. Apply
''' checks the active tab, writes type and size to the .ini file and closes; Cancel sets APP_CANCEL
''' instead.
''' </summary>
Friend Class SelectFitting
  Inherits System.Windows.Forms.Form
  '========================================================================================
  '   LantaNia v6
  '
  '   SelectFitting.frm
  '                                                DATE WRITTEN   11/15/20
  '                                                DATE REVISED   05/04/23
  '========================================================================================
  Const FORMNO As Short = 89

  Private Sub SelectFitting_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Dim I As Short, X As Short, ID As Short
    Dim LTYPE As String, CHECK_CODE As String
    Dim CODE_FOUND As Short

    APP_CANCEL = False

    Call Set_App_Wait(-1)

    LST_TYPE.Items.Clear()

    ' FITTING_TYPE(0) holds the type count and entries 1 to X hold the names. Each item carries
    ' its index as item data, because LST_TYPE is sorted and a list position no longer matches the
    ' array index.
    X = Val(FITTING_TYPE(0))

    For I = 1 To X
      With LST_TYPE
        .Items.Add(New LISTITEM(FITTING_TYPE(I), I))
      End With
    Next

    Call Make_List_Prop(FULL_LIST, "FITTING", 1)

    '>>>  Modified 5/4/23.  Use last code saved if present (from stack file saved upon exit)
    CODE_FOUND = False
    ' The Set_List calls must run in this order. Setting the type fills LST_SIZE, and setting the
    ' size fills LST_STC, so each list has items before it is searched. Only displayed FTG entries
    ' are matched, and the first match wins.
    If FITTING_SELECT_LAST_CODE <> "" Then
      CHECK_CODE = MakeStr(FITTING_SELECT_LAST_CODE)
      CODE_FOUND = False
      For X = 1 To FTG_CNT
        If FTG(X).DISPLAY Then
          If MakeStr(FTG(X).TYPE) = CHECK_CODE Then
            Call Set_List(LST_TYPE, MakeStr(FTG(X).FTG_TYPE))
            Call Set_List(LST_SIZE, MakeStr(FTG(X).SIZE))
            Call Set_List(LST_STC, MakeStr(FTG(X).TYPE))
            CODE_FOUND = 1
            Exit For
          End If
        End If
      Next

    End If

    ' This is the fallback when no saved code matched. On Error Resume Next means a missing or
    ' short .ini file leaves the lists as they are instead of raising an error.
    If CODE_FOUND = False Then

      ID = FreeFile()
      On Error Resume Next
      FileOpen(ID, INI_PATH & Me.Name & ".ini", OpenMode.Input)

      LTYPE = LineInput(ID)
      Call Set_List(LST_TYPE, LTYPE)
      LTYPE = LineInput(ID)
      Call Set_List(LST_SIZE, LTYPE)

      FileClose(ID)
      On Error GoTo 0

      ' If restoring produced no code, selecting the first type starts the size and code cascade
      ' from the top.
      If String.IsNullOrEmpty(LST_STC.Text) Then
        LST_TYPE.SelectedIndex = 0
      End If

    End If

    ' The full list is restored from the saved code on both paths, so the Full List tab shows the
    ' last pick too.
    Call Set_List(FULL_LIST, FITTING_SELECT_LAST_CODE)

    Call Enable_Help_CMD(Me.Name, CMD_HELP)

    Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

    ' This restores the tab index that Save_Form receives when the form closes.
    TB.SelectedIndex = APPFORM(FORMNO).TAB_IDX
    Call Set_App_Wait(0)

  End Sub

  Private Sub SelectFitting_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Save_Form(Me, FORMNO, TB.SelectedIndex, 1)
  End Sub

  Private Sub FULL_LIST_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FULL_LIST.KeyPress
    Form_Key_Press_Clear(Me, eventArgs, False)
  End Sub

  Private Sub LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
  End Sub

  Private Sub LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_SIZE.KeyPress, LST_TYPE.KeyPress, LST_STC.KeyPress
    Form_Key_Press_Clear(Me, eventArgs, False)
  End Sub

  Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged
    ' Only the active tab's group box is enabled, so input and focus stay on the visible selection
    ' method.
    Select Case TB.SelectedIndex
      Case 0
        FRM_1.Enabled = True
        FRM_2.Enabled = False
        LST_TYPE.Focus()
      Case 1
        FRM_2.Enabled = True
        FRM_1.Enabled = False
        FULL_LIST.Focus()
    End Select
  End Sub

  Private Sub TB_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
    Form_Key_Press_Clear(Me, eventArgs, False)
  End Sub

  Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
    APP_CANCEL = True
    Me.Close()
  End Sub

  Private Sub CMD_APPLY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_APPLY.Click
    Dim ID As Short

    ' Only the code on the active tab is checked; the other tab may be empty.
    Select Case TB.SelectedIndex
      Case 0
        If LST_STC.Text = "" Then
          MsgBox("No Fitting Size/Type Code Selected.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "LantaNia Warning...")
          LST_STC.Focus()
          Exit Sub
        End If
      Case 1
        If FULL_LIST.Text = "" Then
          MsgBox("No Fitting Size/Type Code Selected.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "LantaNia Warning...")
          FULL_LIST.Focus()
          Exit Sub
        End If
    End Select

    ' Only type and size go to the file; the chosen code is kept in FITTING_SELECT_LAST_CODE.
    ' Write errors are ignored, so a failed save does not block Apply.
    ID = FreeFile()
    On Error Resume Next
    FileOpen(ID, INI_PATH & Me.Name & ".ini", OpenMode.Output)

    PrintLine(ID, LST_TYPE.Text)
    PrintLine(ID, LST_SIZE.Text)

    FileClose(ID)
    On Error GoTo 0

    Select Case TB.SelectedIndex
      Case 0
        FITTING_SELECT_LAST_CODE = LST_STC.Text
      Case 1
        FITTING_SELECT_LAST_CODE = FULL_LIST.Text
    End Select

    Me.Close()

  End Sub

  Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
    Call Show_Help_PDF(Me.Name)
  End Sub

  Private Sub LST_TYPE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_TYPE.SelectedIndexChanged
    Dim I As Short, X As Short
    Dim ID As Short

    Call Set_App_Wait(-1)

    ID = Get_List_Itemdata(LST_TYPE)

    LST_SIZE.Items.Clear()

    ' FITTING_SIZE(ID, 0) holds the number of sizes for type ID, and entries 1 to X hold the
    ' sizes. Selecting index 0 afterwards fires the size handler, which rebuilds the codes.
    X = CInt(FITTING_SIZE(ID, 0))

    For I = 1 To X
      LST_SIZE.Items.Add(FITTING_SIZE(ID, I))
    Next

    LST_SIZE.SelectedIndex = 0
    Call Set_App_Wait(0)

  End Sub

  Private Sub LST_SIZE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_SIZE.SelectedIndexChanged
    Dim LTYPE As String, LSIZE As String
    Dim I As Short
    Call Set_App_Wait(-1)

    LTYPE = LST_TYPE.Text
    LSIZE = LST_SIZE.Text

    LST_STC.Items.Clear()

    ' A code is listed only if its entry is displayed and both its type text and size text equal
    ' the current selections.
    For I = 1 To FTG_CNT
      If FTG(I).DISPLAY Then
        If MakeStr(FTG(I).FTG_TYPE) = LTYPE Then
          If MakeStr(FTG(I).SIZE) = LSIZE Then
            LST_STC.Items.Add(MakeStr(FTG(I).TYPE))
          End If
        End If
      End If
    Next

    If LST_STC.Items.Count > 0 Then
      LST_STC.SelectedIndex = 0
    End If

    Call Set_App_Wait(0)

  End Sub

  Private Sub SelectFitting_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    ' Load may set TB.SelectedIndex without raising the change event, for example when it is
    ' already 0. This call applies the enable and focus rules to whichever tab was restored.
    Call TB_SelectedIndexChanged(TB, New System.EventArgs)
  End Sub
End Class
