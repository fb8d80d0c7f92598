Option Explicit On

''' <summary>
''' Dialog that hands the chosen size/type code to the rest of the program through
''' PIPE_SELECT_LAST_CODE and signals a cancel through APP_CANCEL.
''' </summary>
Friend Class SelectPipe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index into APPFORM for this form's stored placement and tab, shared by Place_Form on load
    ''' and Save_Form on close.
    ''' </summary>
    Const FORMNO As Short = 84

    Private Sub SelectPipe_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Only the Cancel button sets this to -1, so a close through Apply leaves it at 0.
        APP_CANCEL = 0
        Dim I As Short
        Dim F As Short
        Dim RDLN As String
        Dim CODE As String
        Call Set_App_Wait(-1)
        LST_MATERIAL.Items.Clear()
        For I = 1 To CShort(Val(PIPE_MTRL(0)))
            LST_MATERIAL.Items.Add(New LISTITEM(PIPE_MTRL(I), I))
        Next I
        Call Make_List_Prop(FULL_LIST, "PIPE", 1)
        ' To restore an earlier code, the first displayed PIPE row with that code supplies its
        ' material, size and code. They are set in that order because each selection change
        ' rebuilds the next list.
        If PIPE_SELECT_LAST_CODE <> "" Then
            CODE = PIPE_SELECT_LAST_CODE
            For I = 1 To PID_CNT
                If PIPE(I).DISPLAY Then
                    If MakeStr(PIPE(I).TYPE) = CODE Then
                        Call Set_List(LST_MATERIAL, MakeStr(PIPE(I).MTRL))
                        Call Set_List(LST_SIZE, MakeStr(PIPE(I).SIZE))
                        Call Set_List(LST_CODE, MakeStr(PIPE(I).TYPE))
                        Exit For
                    End If
                End If
            Next I
        Else
            F = FreeFile()
            On Error Resume Next
            FileOpen(F, INI_PATH & Me.Name & ".ini", OpenMode.Input)
            RDLN = LineInput(F)
            Call Set_List(LST_MATERIAL, RDLN)
            RDLN = LineInput(F)
            Call Set_List(LST_SIZE, RDLN)
            FileClose(F)
            On Error GoTo 0
            ' When nothing has been restored, picking the first material sets off the chain that
            ' fills and selects the first size and then the first code.
            If String.IsNullOrEmpty(LST_CODE.Text) Then
                LST_MATERIAL.SelectedIndex = 0
            End If
        End If
        Call Set_List(FULL_LIST, PIPE_SELECT_LAST_CODE)
        Call Enable_Help_CMD(Me.Name, CMD_HELP)
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        ' Restoring the tab to the value it already has raises no SelectedIndexChanged event, so
        ' SelectPipe_Shown calls the handler directly to enable the right frame.
        TB.SelectedIndex = CInt(APPFORM(FORMNO).TAB_IDX)
        Call Set_App_Wait(0)
    End Sub

    Private Sub SelectPipe_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Call Save_Form(Me, FORMNO, CShort(TB.SelectedIndex), 1)
    End Sub

    Private Sub FULL_LIST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FULL_LIST.KeyPress
        Call Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged
        ' Only the frame on the visible tab is enabled, so its list is the one that takes focus
        ' and input.
        Select Case TB.SelectedIndex
            Case 0 'PIPE SIZE/TYPE SELECTION
                FRM_1.Enabled = True
                FRM_2.Enabled = False
                Call LST_MATERIAL.Focus()
            Case 1
                FRM_2.Enabled = True
                FRM_1.Enabled = False
                Call FULL_LIST.Focus()
        End Select
    End Sub

    Private Sub TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
        Call Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub LST_MATERIAL_KeyPress(ByVal eventSender As System.Object, ByVal EventArgs As KeyPressEventArgs) Handles LST_MATERIAL.KeyPress
        Call Form_Key_Press_Clear(Me, EventArgs, False)
    End Sub

    Private Sub LST_MATERIAL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_MATERIAL.SelectedIndexChanged
        Dim I As Short
        Dim S As Short
        Call Set_App_Wait(-1)
        ' The item data is the PIPE_MTRL index stored at load, and it selects the row of
        ' PIPE_SIZE. Column 0 of that row holds the count of sizes.
        S = CShort(Get_List_Itemdata(LST_MATERIAL))
        LST_SIZE.Items.Clear()
        For I = 1 To CInt(PIPE_SIZE(S, 0))
            LST_SIZE.Items.Add(PIPE_SIZE(S, I))
        Next I
        ' Selecting the first size fires LST_SIZE_SelectedIndexChanged, which in turn rebuilds the
        ' code list.
        LST_SIZE.SelectedIndex = 0
        Call Set_App_Wait(0)
    End Sub

    Private Sub LST_CODE_KeyPress(ByVal eventSender As System.Object, ByVal EventArgs As KeyPressEventArgs) Handles LST_CODE.KeyPress
        Call Form_Key_Press_Clear(Me, EventArgs, False)
    End Sub

    Private Sub LST_SIZE_KeyPress(ByVal eventSender As System.Object, ByVal EventArgs As KeyPressEventArgs) Handles LST_SIZE.KeyPress
        Call Form_Key_Press_Clear(Me, EventArgs, False)
    End Sub

    Private Sub LST_SIZE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_SIZE.SelectedIndexChanged
        Dim I As Short
        Dim MTRL As String
        Dim SZ As String
        Call Set_App_Wait(-1)
        MTRL = LST_MATERIAL.Text
        SZ = LST_SIZE.Text
        LST_CODE.Items.Clear()
        ' A code is offered only when its row is displayed and matches both the material text and
        ' the size text exactly, as MakeStr renders them.
        For I = 1 To PID_CNT
            If PIPE(I).DISPLAY Then
                If MakeStr(PIPE(I).MTRL) = MTRL Then
                    If MakeStr(PIPE(I).SIZE) = SZ Then
                        LST_CODE.Items.Add(MakeStr(PIPE(I).TYPE))
                    End If
                End If
            End If
        Next I
        If LST_CODE.Items.Count > 0 Then
            LST_CODE.SelectedIndex = 0
        End If
        Call Set_App_Wait(0)
    End Sub

    Private Sub CMD_APPLY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_APPLY.Click
        Dim F As Short
        ' Only the list on the active tab is checked, because that list is where the returned code
        ' comes from.
        Select Case TB.SelectedIndex
            Case 0 'PIPE SIZE/TYPE SELECTION
                If LST_CODE.Text = "" Then
                    MsgBox("No Pipe Size/Type Code Selected.", MsgBoxStyle.Critical, "LantaNia Warning...")
                    Call LST_CODE.Focus()
                    Exit Sub
                End If
            Case 1 'FULL LIST SELECTION
                If FULL_LIST.Text = "" Then
                    MsgBox("No Pipe Size/Type Code Selected.", MsgBoxStyle.Critical, "LantaNia Warning...")
                    Call FULL_LIST.Focus()
                    Exit Sub
                End If
        End Select
        ' The file receives the Size/Type tab's material and size even when the code comes from
        ' the Full List tab. Write errors are ignored, so a failed save never blocks Apply.
        F = FreeFile()
        On Error Resume Next
        FileOpen(F, INI_PATH & Me.Name & ".ini", OpenMode.Output)
        PrintLine(F, LST_MATERIAL.Text)
        PrintLine(F, LST_SIZE.Text)
        FileClose(F)
        On Error GoTo 0
        Select Case TB.SelectedIndex
            Case 0 'PIPE SIZE/TYPE SELECTION
                PIPE_SELECT_LAST_CODE = LST_CODE.Text
            Case 1 'FULL LIST SELECTION
                PIPE_SELECT_LAST_CODE = FULL_LIST.Text
        End Select
        Call Me.Close()
    End Sub

    Private Sub CMD_CANCEL_Click(sender As Object, e As EventArgs) Handles CMD_CANCEL.Click
        ' CMD_CANCEL is the form's CancelButton with DialogResult.Cancel, so both the button and
        ' the Escape key land here and close the dialog. FormClosed still saves the tab index.
        APP_CANCEL = -1
    End Sub

    Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub

    Private Sub SelectPipe_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call TB_SelectedIndexChanged(TB, New EventArgs)
    End Sub
End Class
