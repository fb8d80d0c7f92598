Option Strict Off
Option Explicit On

''' <summary>
''' Lets the user pick an anode size/type code either by narrowing manufacturer, material and weight
''' on the first tab or by choosing straight from the full list on the second, and stores the pick
''' in ANO_SELECT_LAST_CODE. Load fills the manufacturer list, then tries to reselect the anode
''' matching the last code, falling back to the choices saved in the form's .ini file. Choosing a
''' manufacturer rebuilds the material list, choosing a material rebuilds the weight list, and
''' choosing a weight rebuilds the type-code list. Each handler selects its first item, so one
''' change cascades through every later list. Apply writes the narrowing choices to the .ini file,
''' Cancel sets APP_CANCEL, and closing saves the form's placement and active tab under FORMNO.
''' </summary>
Friend Class SelectAnode
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Index shared by Place_Form, APPFORM(...).TAB_IDX and Save_Form, so the tab and position
    ''' saved on close are the ones restored on load.
    ''' </summary>
    Private Const FORMNO As Short = 111
	
    Private Sub CMD_APPLY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_APPLY.Click
		
		' Only the active tab's control is checked; a drop-down-list combo or a list box has empty
		' Text when nothing is selected, so the user is sent back to that control.
		Select Case TB.SelectedIndex
			Case 0
				If LST_TYPE.Text = "" Then
					MsgBox("No Anode Size/Type Code Selected.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Warning...")
					LST_TYPE.Focus()
					Exit Sub
				End If
			Case 1
				If FULL_LIST.Text = "" Then
					MsgBox("No Anode Size/Type Code Selected.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Warning...")
					FULL_LIST.Focus()
					Exit Sub
				End If
		End Select
		
		' Saving the remembered choices is best effort: a failed open or write is skipped and the
		' selection is still applied.
		On Error Resume Next
		
		Dim X As Short
		X = FreeFile
		' Four lines in the order manufacturer, material, weight, package; Load reads them back in
		' this same order.
		FileOpen(X, INI_PATH & Me.Name & ".ini", OpenMode.Output)
		PrintLine(X, LST_MAN.Text)
		PrintLine(X, LST_MTRL.Text)
		PrintLine(X, LST_WT.Text)
		PrintLine(X, LST_PKG.Text)
		FileClose(X)
		
		On Error GoTo 0
		
		' The code comes from whichever tab is active, so a choice left on the other tab is
		' ignored.
		Select Case TB.SelectedIndex
			Case 0
				ANO_SELECT_LAST_CODE = LST_TYPE.Text
			Case 1
				ANO_SELECT_LAST_CODE = FULL_LIST.Text
		End Select
		
		' Closing raises FormClosed, which saves the form placement and tab.
		Me.Close()
	End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' Load resets this flag to False, so it is True only when the latest showing ended through
        ' Cancel.
        APP_CANCEL = True

        Me.Close()
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Show_Help_PDF(Me.Name)
    End Sub

    Private Sub SelectAnode_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim X As Short
        Dim I As Short
        Dim TEMPSTR As String
        Dim LIDX As Short
        Dim TMP_STR As String
        Dim TMP_STR2 As String
        Dim RESULT As Short

        APP_CANCEL = False
        ' Set_App_Wait gets -1 here and 0 at the end of Load, bracketing the list building.
        RESULT = -1
        Set_App_Wait(RESULT)
        LST_MAN.Items.Clear()
        ' Element 0 of ANO_MAN holds the manufacturer count as text. Each name carries its ANO_MAN
        ' index because the sorted combo reorders items, and the manufacturer handler needs that
        ' index for ANO_MTRL.
        For I = 1 To Val(ANO_MAN(0))
            With LST_MAN
                .Items.Add(New LISTITEM(ANO_MAN(I), I))
            End With
        Next I
        With LST_PKG
            ' Item data 0 and 1 are the values LST_PKG_SelectedIndexChanged compares with
            ' ANODE(I).PKG.
            .Items.Add(New LISTITEM("No", 0))
            .Items.Add(New LISTITEM("Yes", 1))
        End With
        Make_List_Prop(FULL_LIST, "ANODE", 1)
        LIDX = 0
        ' LIDX becomes 1 only when the last code matches a displayed anode. That anode's make,
        ' material and weight are then reselected in cascade order, since each change rebuilds the
        ' list below it.
        If ANO_SELECT_LAST_CODE <> "" Then
            TMP_STR = MakeStr(ANO_SELECT_LAST_CODE)
            LIDX = 0

            For I = 1 To ANO_CNT
                If ANODE(I).DISPLAY Then
                    If MakeStr(ANODE(I).TYPE) = TMP_STR Then
                        Set_List(LST_MAN, MakeStr(ANODE(I).MAKE))
                        Set_List(LST_MTRL, MakeStr(ANODE(I).MTRL))
                        ' A weight of 17 with unit text "lb" gives "17 lb", the same expression
                        ' the weight handler compares against when it builds LST_TYPE.
                        TMP_STR2 = Format(ANODE(I).WT, "") & " " & ANODE(I).WTUS
                        Set_List(LST_WT, TMP_STR2)
                        LST_PKG.Enabled = True
                        Set_List(LST_TYPE, MakeStr(ANODE(I).TYPE))
                        LIDX = 1
                        Exit For
                    End If
                End If
            Next I
        End If

        ' With no match, the choices saved by Apply are restored. On Error Resume Next skips a
        ' missing or short file, and the fourth (package) line is read but not applied.
        If LIDX = 0 Then
            X = FreeFile
            On Error Resume Next
            FileOpen(X, INI_PATH & Me.Name & ".ini", OpenMode.Input)
            TEMPSTR = LineInput(X)
            Set_List(LST_MAN, TEMPSTR)
            TEMPSTR = LineInput(X)
            Set_List(LST_MTRL, TEMPSTR)
            TEMPSTR = LineInput(X)
            Set_List(LST_WT, TEMPSTR)
            TEMPSTR = LineInput(X)
            FileClose(X)
            On Error GoTo 0
            ' If nothing reached the type list, selecting the first manufacturer starts the
            ' cascade so every list gets filled.
            If String.IsNullOrEmpty(LST_TYPE.Text) Then LST_MAN.SelectedIndex = 0
        End If

        ' The full list is pointed at the same last code, whichever tab is restored.
        Set_List(FULL_LIST, ANO_SELECT_LAST_CODE)
        Enable_Help_CMD(Me.Name, CMD_HELP)
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        ' Setting an unchanged tab index raises no SelectedIndexChanged, which is one reason Shown
        ' calls the handler directly.
        TB.SelectedIndex = APPFORM(FORMNO).TAB_IDX

        RESULT = 0
        Set_App_Wait(RESULT)
    End Sub

    Private Sub SelectAnode_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Save_Form(Me, FORMNO, TB.SelectedIndex, 1)
    End Sub

    Private Sub FULL_LIST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FULL_LIST.KeyPress
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub LST_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_PKG.KeyPress, LST_TYPE.KeyPress, LST_MAN.KeyPress, LST_MTRL.KeyPress, LST_WT.KeyPress
        Form_Key_Press_Clear(Me, e, False)
    End Sub

    Private Sub LST_MAN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_MAN.SelectedIndexChanged
        Dim X As Short
        Dim I As Short
        Dim NO_MTRL As Short

        ' X is the ANO_MAN index stored with the item, not its sorted position; ANO_MTRL(X, 0)
        ' holds that manufacturer's material count.
        X = CShort(Get_List_Itemdata(LST_MAN))
        LST_MTRL.Items.Clear()
        NO_MTRL = CShort(ANO_MTRL(X, 0))
        For I = 1 To NO_MTRL
            LST_MTRL.Items.Add(ANO_MTRL(X, I))
        Next I
        ' Selecting the first material raises LST_MTRL_SelectedIndexChanged, continuing the
        ' cascade.
        LST_MTRL.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Lists the weight of every displayed anode whose make and material match the current
    ''' selections.
    ''' </summary>
    Private Sub LST_MTRL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_MTRL.SelectedIndexChanged
        Dim I As Short
        Dim WTSTR As String
        Dim TMP_MAN As String
        Dim TMP_MTRL As String

        TMP_MAN = LST_MAN.Text
        TMP_MTRL = LST_MTRL.Text

        LST_WT.Items.Clear()
        For I = 1 To ANO_CNT
            If ANODE(I).DISPLAY Then
                If MakeStr(ANODE(I).MAKE) = TMP_MAN Then
                    If MakeStr(ANODE(I).MTRL) = TMP_MTRL Then
                        WTSTR = Format(ANODE(I).WT, "") & " " & MakeStr(ANODE(I).WTUS)
                        LST_WT.Items.Add(WTSTR)
                    End If
                End If
            End If
        Next I
        ' Selecting the first weight raises LST_WT_SelectedIndexChanged, which fills the type
        ' codes.
        LST_WT.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Same filter as the weight handler, plus ANODE(I).PKG must equal the selected package's item
    ''' data (0 for No, 1 for Yes).
    ''' </summary>
    Private Sub LST_PKG_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim I As Short
        Dim X As Short
        Dim WTSTR As String
        Dim TMP_MAN As String
        Dim TMP_MTRL As String
        Dim TMP_WT As String

        TMP_MAN = LST_MAN.Text
        TMP_MTRL = LST_MTRL.Text
        TMP_WT = LST_WT.Text

        X = CShort(Get_List_Itemdata(LST_PKG))

        LST_TYPE.Items.Clear()
        For I = 1 To ANO_CNT
            If ANODE(I).DISPLAY Then
                If MakeStr(ANODE(I).MAKE) = TMP_MAN Then
                    If MakeStr(ANODE(I).MTRL) = TMP_MTRL Then
                        WTSTR = Format(ANODE(I).WT, "") & " " & ANODE(I).WTUS
                        If WTSTR = TMP_WT Then
                            If ANODE(I).PKG = X Then LST_TYPE.Items.Add(MakeStr(ANODE(I).TYPE))
                        End If
                    End If
                End If
            End If
        Next I
        If LST_TYPE.Items.Count > 0 Then LST_TYPE.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Enables LST_PKG when at least one displayed anode matches the current make, material and
    ''' weight, then selects the first package entry.
    ''' </summary>
    Private Sub LST_WT_SelectedIndexChanged_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim I As Short
        Dim WTSTR As String
        Dim TMP_MAN As String
        Dim TMP_MTRL As String
        Dim TMP_WT As String

        TMP_MAN = LST_MAN.Text
        TMP_MTRL = LST_MTRL.Text
        TMP_WT = LST_WT.Text

        For I = 1 To ANO_CNT
            If ANODE(I).DISPLAY Then
                If MakeStr(ANODE(I).MAKE) = TMP_MAN Then
                    If MakeStr(ANODE(I).MTRL) = TMP_MTRL Then
                        WTSTR = Format(ANODE(I).WT, "") & " " & ANODE(I).WTUS
                        If WTSTR = TMP_WT Then
                            LST_PKG.Enabled = True
                        End If
                    End If
                End If
            End If
        Next I
        LST_PKG.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Only the active tab's group box is enabled, so the other tab's controls take no input or
    ''' focus.
    ''' </summary>
    Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged
        Select Case TB.SelectedIndex
            Case 0
                FRM_ST.Enabled = True
                FRM_LIST.Enabled = False
                LST_MAN.Focus()
            Case 1
                FRM_LIST.Enabled = True
                FRM_ST.Enabled = False
                FULL_LIST.Focus()
        End Select
    End Sub

    Private Sub TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    ''' <summary>
    ''' Runs the tab handler once the form is visible, because Focus has no effect on controls that
    ''' are not yet shown.
    ''' </summary>
    Private Sub SelectAnode_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TB_SelectedIndexChanged(TB, New EventArgs())
    End Sub
    ''' <summary>
    ''' Rebuilds the type codes from displayed anodes matching the make, material and weight text.
    ''' If none match, the list stays empty and Apply on this tab reports no selection.
    ''' </summary>
    Private Sub LST_WT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LST_WT.SelectedIndexChanged
        Dim I As Short
        Dim WTSTR As String
        Dim TMP_MAN As String
        Dim TMP_MTRL As String
        Dim TMP_WT As String

        TMP_MAN = LST_MAN.Text
        TMP_MTRL = LST_MTRL.Text
        TMP_WT = LST_WT.Text

        LST_TYPE.Items.Clear()

        For I = 1 To ANO_CNT
            If ANODE(I).DISPLAY Then
                If MakeStr(ANODE(I).MAKE) = TMP_MAN Then
                    If MakeStr(ANODE(I).MTRL) = TMP_MTRL Then
                        WTSTR = Format(ANODE(I).WT, "") & " " & ANODE(I).WTUS
                        If WTSTR = TMP_WT Then
                            LST_TYPE.Items.Add(MakeStr(ANODE(I).TYPE))
                        End If
                    End If
                End If
            End If
        Next I
        If LST_TYPE.Items.Count > 0 Then LST_TYPE.SelectedIndex = 0

    End Sub
End Class
