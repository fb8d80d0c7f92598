Option Strict Off
Option Explicit On
''' <summary>
''' Lets the user pick a meter size/type code in one of two ways: by narrowing manufacturer, model
''' and style in linked combo boxes on the first tab, or straight from FULL_LIST on the second.
''' Apply returns the choice in the shared MTR_SELECT_LAST_CODE and leaves APP_CANCEL at 0, while
''' Cancel sets APP_CANCEL to -1. The lists are linked through their SelectedIndexChanged handlers:
''' choosing a manufacturer rebuilds LST_MODEL and selects its first entry, which rebuilds LST_STYLE
''' and LST_SIZE, and the first style then rebuilds LST_CODE. Load restores an earlier choice from
''' MTR_SELECT_LAST_CODE or, failing that, from a four-line ini file that Apply rewrites.
''' </summary>
Friend Class SelectMeter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key into APPFORM for this form, passed to both Place_Form and Save_Form, so the saved
    ''' placement and tab are read back from the same slot.
    ''' </summary>
    Private Const FORMNO As Short = 61

    Private Sub SelectMeter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim SELECT_QTY As Short
        Dim TEMP_TYPE As String
        Dim LOAD_IDX As Short
        Dim TEMP_STRING As String
        Dim K As Short
        Dim WAIT_STATE As Short

        ' Reset on every open, so the caller sees 0 unless Cancel is pressed during this showing.
        APP_CANCEL = 0

        ' Every handler that rebuilds lists sets the wait state to -1 on entry and back to 0
        ' before returning.
        WAIT_STATE = -1
        FNCT_APP.Set_App_Wait(WAIT_STATE)

        'Load Manufacturer selections into the LST_MAN list.
        LST_MAN.Items.Clear()
        ' MTR_MAN is 1-based, and element 0 holds the count as text, so "3" loads entries 1 to 3.
        LOAD_IDX = 1
        SELECT_QTY = Val(MTR_MAN(0))
        Do While LOAD_IDX <= SELECT_QTY
            ' Each entry carries its array index as item data, because LST_MAN is sorted and the
            ' display position no longer matches MTR_MAN; LST_MAN_SelectedIndexChanged uses that
            ' index as the row key into MTR_MDL.
            LST_MAN.Items.Add(New FNCT_LIST.LISTITEM(MTR_MAN(LOAD_IDX), ((LOAD_IDX))))
            LOAD_IDX = LOAD_IDX + 1
        Loop

        'Load the full list of meters
        Call FNCT_LIST.Make_List_Prop(FULL_LIST, MTR_SELECT_STR, 1)

        '------------------------------------------------------------------------------------------------
        ' Check to see if a meter has been used, if so displays information
        ' about last computer meter for the selected style and the actual
        ' calibration code.
        '------------------------------------------------------------------------------------------------
        If MTR_SELECT_LAST_CODE <> "" Then
            ' The lists are restored in dependency order (manufacturer, model, style, code),
            ' because each selection's handler rebuilds the list that the next call searches.
            TEMP_TYPE = MTR_SELECT_LAST_CODE
            For K = 1 To METER_CNT
                If METER(K).DISPLAY Then
                    ' Only the first displayed meter whose type matches is looked at: Exit For
                    ' leaves the loop on that match whether or not its style agrees, so the lists
                    ' are set only when that first match also has style MTR_SELECT_STYLE.
                    If MakeStr(METER(K).TYPE) = TEMP_TYPE Then
                        If MTR_SELECT_STYLE = METER(K).STYLE Then
                            Call FNCT_LIST.Set_List(LST_MAN, MakeStr(METER(K).MAKE))
                            Call FNCT_LIST.Set_List(LST_MODEL, MakeStr(METER(K).MODEL))
                            ' Style is found by item data rather than text, because LST_STYLE
                            ' shows a name from Get_Meter_Str but keys each entry on the numeric
                            ' STYLE.
                            FNCT_LIST.Set_List_Itemdata(LST_STYLE, METER(K).STYLE)
                            Call FNCT_LIST.Set_List(LST_CODE, METER(K).TYPE)
                        End If
                        Exit For
                    End If
                End If
            Next K
            '--------------------------------------------------------------------------------------------
            '   If no meter has been used yet, look at the last INI file data.
            '--------------------------------------------------------------------------------------------
        Else
            ' No code has been applied yet this session, so the last choice is read from the ini
            ' file that CMD_APPLY_Click writes.
            LOAD_IDX = FreeFile()
            ' If the file is missing or short, each failing step is skipped and the lists keep
            ' whatever the earlier steps set.
            On Error Resume Next
            ' The file name comes from the form name, giving SelectMeter.ini under INI_PATH.
            FileOpen(LOAD_IDX, INI_PATH & Me.Name & ".ini", OpenMode.Input)
            TEMP_STRING = LineInput(LOAD_IDX)
            Call FNCT_LIST.Set_List(LST_MAN, TEMP_STRING)
            TEMP_STRING = LineInput(LOAD_IDX)
            Call FNCT_LIST.Set_List(LST_MODEL, TEMP_STRING)
            TEMP_STRING = LineInput(LOAD_IDX)
            ' The third line is LST_STYLE item data, converted back to a number in the same order
            ' in which Apply wrote it.
            Call FNCT_LIST.Set_List_Itemdata(LST_STYLE, FNCT_CVAL.CVal(TEMP_STRING))
            TEMP_STRING = LineInput(LOAD_IDX)
            Call FNCT_LIST.Set_List(LST_CODE, TEMP_STRING)

            FileClose(LOAD_IDX)
            On Error GoTo 0
            ' When nothing matched, selecting the first manufacturer starts the cascade, so the
            ' lists still end up with a model, style and code chosen.
            If Len(LST_CODE.Text) = 0 Then LST_MAN.SelectedIndex = 0
        End If
        '----------------------------------------------------------------------------------------------
        '   End of setup portion of select meter...
        '----------------------------------------------------------------------------------------------

        Call FNCT_LIST.Set_List(FULL_LIST, MTR_SELECT_LAST_CODE)

        '--------------------------------------------------------------------------------------------
        '   Enable the help command button if we find the associated help file.
        '--------------------------------------------------------------------------------------------
        Call FNCT_HELP.Enable_Help_CMD((Me.Name), CMD_HELP)

        ' Restores the saved placement for FORMNO before the saved tab is selected.
        Call FNCT_FORMS.Place_Form((Me), FORMNO, 0.5, 0.5, 1, 0)
        TB.SelectedIndex = APPFORM(FORMNO).TAB_IDX
        WAIT_STATE = 0
        Call FNCT_APP.Set_App_Wait(WAIT_STATE)

    End Sub

    Private Sub SelectMeter_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves placement together with the current tab, which Load reads back through
        ' APPFORM(FORMNO).TAB_IDX.
        Call FNCT_FORMS.Save_Form((Me), FORMNO, TB.SelectedIndex, 1)
    End Sub


    Private Sub FULL_LIST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FULL_LIST.KeyPress

        Call FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)

    End Sub

    ''' <summary>
    ''' Enables only the group on the visible tab and moves focus into it, so the hidden tab's
    ''' controls can't take input.
    ''' </summary>
    Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged
        Select Case TB.SelectedIndex
            Case 0 ' MAN/MDL Selection
                FRM_1.Enabled = True
                FRM_2.Enabled = False
                LST_MAN.Focus()
            Case 1 ' Display Full List of Codes
                FRM_2.Enabled = True
                FRM_1.Enabled = False
                FULL_LIST.Focus()
        End Select
    End Sub

    Private Sub TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress

        Call FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)

    End Sub

    Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
        ' The designer makes this the form's CancelButton, so Escape also arrives here and sets
        ' -1.
        APP_CANCEL = -1
        Me.Close()
    End Sub

    Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
        Call FNCT_HELP.Show_Help_PDF((Me.Name))
    End Sub

    Private Sub CMD_APPLY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_APPLY.Click
        Dim LOAD_IDX As Short

        ' Only the list on the open tab is checked, because that list is the one the result is
        ' taken from below.
        Select Case TB.SelectedIndex
            Case 0 'Man/Mdl
                If LST_CODE.Text = "" Then
                    MsgBox("No Meter Size/Type Code Selected.", MsgBoxStyle.Critical, "LantaNia Warning...")
                    LST_CODE.Focus()
                    Exit Sub
                End If
            Case 1
                If FULL_LIST.Text = "" Then
                    MsgBox("No Meter Size/Type Code Selected.", MsgBoxStyle.Critical, "LantaNia Warning...")
                    FULL_LIST.Focus()
                    Exit Sub
                End If
        End Select

        ' Errors while writing the ini file are ignored, so a failed save still lets Apply finish
        ' and close.
        On Error Resume Next
        LOAD_IDX = FreeFile()
        ' The four lines are always the first tab's manufacturer, model, style item data and code,
        ' even when the choice came from FULL_LIST; Load reads them back in this order.
        FileOpen(LOAD_IDX, INI_PATH & Me.Name & ".ini", OpenMode.Output)
        PrintLine(LOAD_IDX, LST_MAN.Text)
        PrintLine(LOAD_IDX, LST_MODEL.Text)
        PrintLine(LOAD_IDX, FNCT_LIST.Get_List_Itemdata(LST_STYLE))
        PrintLine(LOAD_IDX, LST_CODE.Text)
        FileClose(LOAD_IDX)
        On Error GoTo 0

        ' The result comes from the list on the open tab, for example FULL_LIST.Text when the
        ' second tab is showing.
        Select Case TB.SelectedIndex
            Case 0 'Man/Mdl
                MTR_SELECT_LAST_CODE = LST_CODE.Text
            Case 1
                MTR_SELECT_LAST_CODE = FULL_LIST.Text
        End Select

        Me.Close()
    End Sub

    Private Sub LST_MAN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_MAN.SelectedIndexChanged
        Dim LIST_KEY As Short
        Dim LOAD_IDX As Short
        Dim WAIT_STATE As Short

        '------------------------------------------------------------------------------------------------
        ' When new manufacturer is selected clears the MODEL NO list and loads
        ' the appropriate type codes into list.  Finally, sets list cursor to
        ' the first model number for certain manufacturer.
        '------------------------------------------------------------------------------------------------
        WAIT_STATE = -1
        FNCT_APP.Set_App_Wait(WAIT_STATE)

        ' The selected manufacturer's item data is its MTR_MAN index, which selects the row of
        ' MTR_MDL; column 0 of that row holds the model count.
        LIST_KEY = FNCT_LIST.Get_List_Itemdata(LST_MAN)
        LST_MODEL.Items.Clear()
        For LOAD_IDX = 1 To CInt(MTR_MDL(LIST_KEY, 0))
            LST_MODEL.Items.Add(MTR_MDL(LIST_KEY, LOAD_IDX))
        Next LOAD_IDX
        ' After Clear, SelectedIndex is -1, so setting 0 is a change that fires
        ' LST_MODEL_SelectedIndexChanged and rebuilds the style and size lists.
        LST_MODEL.SelectedIndex = 0 'Move cursor to the top of list

        WAIT_STATE = 0
        FNCT_APP.Set_App_Wait(WAIT_STATE)
    End Sub

    ''' <summary>
    ''' Rebuilds LST_STYLE and LST_SIZE from the displayed METER entries whose make and model text
    ''' equal the current selections, adding each distinct value once.
    ''' </summary>
    Private Sub LST_MODEL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_MODEL.SelectedIndexChanged
        Dim SEARCH_MFG As String
        Dim SEARCH_MDL As String
        Dim SEARCH_IDX As Short
        Dim SEACH_CNT As Short
        Dim ITEM_EXISTS As Short
        Dim WAIT_STATE As Short

        WAIT_STATE = -1
        FNCT_APP.Set_App_Wait(WAIT_STATE)

        SEARCH_MFG = LST_MAN.Text
        SEARCH_MDL = LST_MODEL.Text

        '------------------------------------------------------------------------------------------------
        ' Clears lists for type codes and style codes, then adds any meters whose
        ' style code does not yet exist in the list.
        '------------------------------------------------------------------------------------------------
        LST_STYLE.Items.Clear()
        LST_SIZE.Items.Clear()
        LST_CODE.Items.Clear()
        For SEARCH_IDX = 1 To METER_CNT
            If METER(SEARCH_IDX).DISPLAY Then
                If MakeStr(METER(SEARCH_IDX).MAKE) = SEARCH_MFG Then
                    If MakeStr(METER(SEARCH_IDX).MODEL) = SEARCH_MDL Then

                        '------------------------------------------------------------------------
                        ' If the item does not already exist within the list -- ADD IT...
                        '------------------------------------------------------------------------
                        ITEM_EXISTS = 0
                        With LST_STYLE
                            For SEACH_CNT = 0 To .Items.Count - 1
                                ' Duplicates are matched on the numeric style, so two meters with
                                ' the same style add only one entry.
                                If FNCT_LIST.Get_List_ItemData_Idx(LST_STYLE, SEACH_CNT) = METER(SEARCH_IDX).STYLE Then
                                    ITEM_EXISTS = 1
                                    Exit For
                                End If
                            Next SEACH_CNT
                            If ITEM_EXISTS = 0 Then
                                .Items.Add(New FNCT_LIST.LISTITEM(FNCT_PROP.Get_Meter_Str(METER(SEARCH_IDX).STYLE), METER(SEARCH_IDX).STYLE))
                            End If
                        End With

                        With LST_SIZE
                            '------------------------------------------------------------------------
                            ' If the item does not already exist within the list -- ADD IT...
                            '------------------------------------------------------------------------
                            ITEM_EXISTS = 0
                            For SEACH_CNT = 0 To .Items.Count - 1
                                ' Sizes are matched by text, because LST_SIZE holds plain strings
                                ' rather than LISTITEM entries.
                                If .Items.Item(SEACH_CNT).ToString = MakeStr(METER(SEARCH_IDX).SIZE) Then
                                    ITEM_EXISTS = 1
                                    Exit For
                                End If
                            Next SEACH_CNT
                            If ITEM_EXISTS = 0 Then
                                .Items.Add(MakeStr(METER(SEARCH_IDX).SIZE))
                            End If
                        End With
                    End If
                End If
            End If
        Next SEARCH_IDX
        ' LST_STYLE is sorted, so this picks the alphabetically first style name and fires the
        ' style handler, which fills LST_CODE.
        LST_STYLE.SelectedIndex = 0

        WAIT_STATE = 0
        FNCT_APP.Set_App_Wait(WAIT_STATE)
    End Sub

    ''' <summary>
    ''' Also handles LST_SIZE, so changing the size rebuilds the code list with the current style.
    ''' </summary>
    Private Sub LST_STYLE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_STYLE.SelectedIndexChanged, LST_SIZE.SelectedIndexChanged
        Dim SEARCH_MFG As String
        Dim SEARCH_MDL As String
        Dim SEARCH_IDX As Short
        Dim SEARCH_STY As Short
        Dim WAIT_STATE As Short

        '------------------------------------------------------------------------------------------------
        ' Loads list of appropriate type codes when new style is selected.  Finally,
        ' sets list cursor to the first type code in the list.
        '
        ' If the orifice size combobox is visible, then filter list of type codes so it
        ' only shows the meters of the same size.
        '------------------------------------------------------------------------------------------------
        WAIT_STATE = -1
        FNCT_APP.Set_App_Wait(WAIT_STATE)

        SEARCH_MFG = LST_MAN.Text
        SEARCH_MDL = LST_MODEL.Text
        ' The style is compared by item data, the numeric STYLE stored when the list was built.
        SEARCH_STY = FNCT_LIST.Get_List_Itemdata(LST_STYLE)

        LST_CODE.Items.Clear()
        For SEARCH_IDX = 1 To METER_CNT
            If METER(SEARCH_IDX).DISPLAY Then
                If MakeStr(METER(SEARCH_IDX).MAKE) = SEARCH_MFG Then
                    If MakeStr(METER(SEARCH_IDX).MODEL) = SEARCH_MDL Then
                        If METER(SEARCH_IDX).STYLE = SEARCH_STY Then
                            ' The designer sets LST_SIZE.Visible to False, so while it stays
                            ' hidden every matching type is listed.
                            If LST_SIZE.Visible Then 'FilterBy SIZE
                                If MakeStr(METER(SEARCH_IDX).SIZE) = LST_SIZE.Text Then
                                    LST_CODE.Items.Add(MakeStr(METER(SEARCH_IDX).TYPE))
                                End If
                            Else 'Do not filter by size
                                LST_CODE.Items.Add(MakeStr(METER(SEARCH_IDX).TYPE))
                            End If
                        End If
                    End If
                End If
            End If
        Next SEARCH_IDX
        ' LST_CODE is sorted, so the alphabetically first code becomes the default choice.
        LST_CODE.SelectedIndex = 0

        WAIT_STATE = 0
        FNCT_APP.Set_App_Wait(WAIT_STATE)
    End Sub

    Private Sub LST_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_MAN.KeyPress, LST_MODEL.KeyPress, LST_STYLE.KeyPress, LST_CODE.KeyPress, LST_SIZE.KeyPress, FULL_LIST.KeyPress

        Call FNCT_FORMS.Form_Key_Press_Clear(Me, e, False)

    End Sub

    ''' <summary>
    ''' Changing TB.SelectedIndex to the value it already has raises no event, so calling the
    ''' handler here makes sure the tab's enabling and focus are applied once the form is visible.
    ''' </summary>
    Private Sub SelectMeter_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TB_SelectedIndexChanged(TB, New System.EventArgs())
    End Sub
End Class
