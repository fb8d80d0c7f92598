Option Strict Off
Option Explicit On
''' <summary>
''' Lets the user pick a device size/type code either through a cascade of lists (manufacturer, then
''' model, then body and orifice size, then code) or from one full list, and hands the chosen code
''' back in DEV_SELECT_LAST_CODE. DEV_SELECT_STYLE picks the data set. Styles 0 and 2 read the REG
''' arrays and the _reg.ini file, and style 1 reads the RLF arrays and the _rlf.ini file. Each
''' list's SelectedIndexChanged handler refills the next list and selects its first item, so one
''' selection ripples down to LST_ST. Load restores the lists either from the last code or from the
''' four lines that Apply saved to the ini file. FormClosed stores the open tab.
''' </summary>
Friend Class SelectDevice
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Form number passed to Place_Form, Save_Form and the APPFORM lookup, so this dialog's
    ''' placement and last tab are kept apart from other forms.
    ''' </summary>
    Const FORMNO As Short = 61

    ''' <summary>
    ''' Fills the manufacturer and full lists first, then restores an earlier choice, then places
    ''' the form. The restore needs LST_MAKE to be filled already, because each Set_List into a
    ''' lower list depends on the list above it having been refilled by its handler.
    ''' </summary>
    Private Sub SelectDevice_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '' Name: Select_Device Module: SELECT_DEVICE.FRM
        '' Synopsis: Form_Load procedure
        ''
        '' Description: This procedure is loaded by the CREATE Menu option in DISPATCH(Module)
        '' or by the EDIT Menu options in DISPATCH(Module)
        '' The form is used to select an associated set of Items (Device) from the
        '' appropriate .INI file or List for the appropriate name (Parameter) for
        '' all of the Object's Properties(Table Units) for all of the Items
        ''
        '' Variables:
        ''   System variables:
        ''   From Called Procedures:
        '' Calls: MakeStr
        ''        ENABLE_HELP_CMD
        ''        Set_App_Wait
        ''        Set_List
        ''
        '' Associated Module: SELECT_DEVICE.FRM
        '' Associated Procedures: SelectDevice CMD_APPLY_Click CMD_HELP_Click
        ''
        '' Tables:
        '' Special Conditions: None
        '' Tag/Switch/Resource:
        '' Date: 10/09/94
        ''
        '' Revisions:
        ''
        '' Declarations:
        Dim IDX, MAX_DX As Short
        Dim MakeINP As String
        Dim FileMan As String
        Dim FILENO As Short
        ' Reset on every opening, so a cancel from an earlier showing does not carry over. Only
        ' CMD_CANCEL_Click sets it to -1.
        APP_CANCEL = 0
        Set_App_Wait(True)
        LST_MAKE.Items.Clear()
        ' Styles 0 and 2 share the REG manufacturer list and records and differ only in the source
        ' key given to Make_List_Prop for FULL_LIST. Style 1 uses the RLF arrays throughout.
        Select Case DEV_SELECT_STYLE
            Case 0
                'Put the Manufacturers(MAKE_List) field into LST_MAKE(List)
                'USES THE Text Property if list is from a ( REG.MDB)
                For IDX = 1 To Val(REG_MAN(0))
                    With LST_MAKE
                        ' Element 0 of the manufacturer array holds the count, so REG_MAN(0) = "3"
                        ' adds entries 1 to 3. An empty count gives Val 0 and adds nothing. IDX
                        ' travels with the item because LST_MAKE is Sorted, so a list position no
                        ' longer equals the array index that LST_MAKE_SelectedIndexChanged needs
                        ' for REG_MDL.
                        .Items.Add(New LISTITEM(REG_MAN(IDX), IDX))
                    End With
                Next IDX
                ' Fills the Full List tab from the REG source, independently of the cascade on the
                ' first tab.
                Make_List_Prop(FULL_LIST, "REG", 1)
            Case 1
                'Put the Manufacturers(MAKE_List) field into LST_MAKE(List)
                'USES THE Text Property if list is from a ( REG.MDB)
                For IDX = 1 To Val(RLF_MAN(0))
                    With LST_MAKE
                        .Items.Add(New LISTITEM(RLF_MAN(IDX), IDX))
                    End With
                Next IDX
                Make_List_Prop(FULL_LIST, "RLF", 1)
            Case 2 'Original Make List (MAKE_TAB)
                'Put the Manufacturers(MAKE_List) field into LST_MAKE(List)
                'USES THE Text Property if list is from a ( REG.MDB)
                For IDX = 1 To Val(REG_MAN(0))
                    With LST_MAKE
                        .Items.Add(New LISTITEM(REG_MAN(IDX), IDX))
                    End With
                Next IDX
                ' Same manufacturer list as style 0. Only the full list comes from the
                ' REG_W_TABLES source.
                Make_List_Prop(FULL_LIST, "REG_W_TABLES", 1)
        End Select
        'Get the Old Code Values
        If DEV_SELECT_LAST_CODE <> "" Then
            ' The last code goes through MakeStr because every record field it is compared with
            ' below also goes through MakeStr.
            MakeINP = MakeStr(DEV_SELECT_LAST_CODE)
            Select Case DEV_SELECT_STYLE
                'Find the Item Number(Active) for the passed in Code(DevCode_tab) from Property
                Case 0, 2
                    MAX_DX = REG_CNT
                    For IDX = 1 To MAX_DX
                        If REG(IDX).DISPLAY Then 'this record is available for viewing
                            ' The first visible record with this code supplies all five values.
                            ' They are set top-down, make, model, body, orifice, then code,
                            ' because each Set_List selection refills the list below it through
                            ' the handlers further down. Setting the model before the make would
                            ' look it up in the wrong, or an empty, model list.
                            If MakeStr(REG(IDX).TYPE) = MakeINP Then
                                'Put the Manufacturer(MAKE), Body(BODY), and Size Type(TYPE) fields into
                                'LST_MAKE,LST_MODEL, LST_ST, LST_BODY, and LST_ORF(Lists) to coorespond with
                                'Current Code(DevCode_tab) from Property
                                Set_List(LST_MAKE, MakeStr(REG(IDX).MAKE))
                                Set_List(LST_MODEL, MakeStr(REG(IDX).MODEL))
                                Set_List(LST_BODY, MakeStr(REG(IDX).BODY))
                                Set_List(LST_ORF, MakeStr(REG(IDX).ORIFICE))
                                Set_List(LST_ST, MakeStr(REG(IDX).TYPE))
                                ' When several records share the same code, the first one in array
                                ' order decides the make, model and sizes shown.
                                Exit For 'only need to find 1 instance
                            End If
                        End If
                    Next IDX
                Case 1
                    MAX_DX = RLF_CNT
                    For IDX = 1 To MAX_DX
                        'Find the Item Number(Active) for the passed in Code(DevCode_tab) from Property
                        If RLF(IDX).DISPLAY Then 'this record is available for viewing
                        If MakeStr(RLF(IDX).TYPE) = MakeINP Then
                            'Put the Manufacturer(MAKE), Body(BODY), and Size Type(TYPE) fields into
                            'LST_MAKE,LST_MODEL, LST_ST, LST_BODY, and LST_ORF(Lists) to coorespond with
                            'Current Code(DevCode_tab) from Property
                            Set_List(LST_MAKE, MakeStr(RLF(IDX).MAKE))
                            Set_List(LST_MODEL, MakeStr(RLF(IDX).MODEL))
                            Set_List(LST_BODY, MakeStr(RLF(IDX).BODY))
                            Set_List(LST_ORF, MakeStr(RLF(IDX).ORIFICE))
                            Set_List(LST_ST, MakeStr(RLF(IDX).TYPE))
                            Exit For 'only need to find 1 instance
                        End If
                        End If
                    Next IDX
            End Select
        Else 'No Last CODE
            ' The ini path is used only when no last code was passed in, so a code from the caller
            ' always takes precedence over the saved list choices.
            FILENO = FreeFile()
            ' A missing file, or one with fewer than four lines, makes FileOpen or LineInput fail.
            ' Resume Next skips those failures, so the lists keep whatever was set before the
            ' failure.
            On Error Resume Next
            Select Case DEV_SELECT_STYLE
                Case 0, 2
                    ' Me.Name is "SelectDevice", so styles 0 and 2 share one saved file and style
                    ' 1 has its own.
                    FileOpen(FILENO, INI_PATH & Me.Name & "_reg.ini", OpenMode.Input)
                Case 1
                    FileOpen(FILENO, INI_PATH & Me.Name & "_rlf.ini", OpenMode.Input)
            End Select
            ' The lines are read in the same order CMD_APPLY_Click writes them: make, model, body,
            ' orifice. That is also the cascade order. The code itself is not stored. It is
            ' rebuilt by the body and orifice handlers from the restored sizes.
            FileMan = LineInput(FILENO)
            Set_List(LST_MAKE, FileMan) 'use saved value
            FileMan = LineInput(FILENO)
            Set_List(LST_MODEL, FileMan) 'use saved value
            FileMan = LineInput(FILENO)
            Set_List(LST_BODY, FileMan) 'use saved value
            FileMan = LineInput(FILENO)
            Set_List(LST_ORF, FileMan) 'use saved value
            FileClose(FILENO)
            ' Error trapping ends here, so failures in the default selection below are no longer
            ' skipped.
            On Error GoTo 0
            ' An empty LST_ST means the ini restore produced no code. Selecting the first
            ' manufacturer (alphabetically first, since LST_MAKE is sorted) cascades to the first
            ' model, the first body and orifice, and the first code.
            If String.IsNullOrEmpty(LST_ST.Text) Then
                'Nothing Was Selected
                LST_MAKE.SelectedIndex = 0
            End If
        End If

        ' On the ini path the last code is empty, so the Full List tab gets no selection from
        ' here.
        Set_List(FULL_LIST, DEV_SELECT_LAST_CODE) 'set full view
        Enable_Help_CMD(Me.Name, CMD_HELP)
        'Places a Form in a Paticular Place  - Added 07/16/97
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        'Brings up the screen in the Tab last selected.
        TB.SelectedIndex = APPFORM(FORMNO).TAB_IDX
        ' Closes the wait state opened at the top of Load. The ini read cannot bypass it, because
        ' its errors are resumed.
        Set_App_Wait(False)
    End Sub
    Private Sub SelectDevice_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs after both Apply (Me.Close) and Cancel (the button's DialogResult), so the open tab
        ' is stored either way. FORMNO is the same key Load uses to read APPFORM(FORMNO).TAB_IDX.
        Save_Form(Me, FORMNO, TB.SelectedIndex, 1)
    End Sub

    Private Sub FULL_LIST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FULL_LIST.KeyPress
        ' The full list, the combo boxes and the tab control all route key presses to the same
        ' Form_Key_Press_Clear call with False.
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    Private Sub LST_SelectedIndexChanged_OLD(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_MODEL.KeyPress, LST_ST.KeyPress, LST_BODY.KeyPress, LST_ORF.KeyPress, LST_MAKE.KeyPress
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    ''' <summary>
    ''' Only the group on the visible tab stays enabled, so the controls of the hidden tab are
    ''' disabled. Focus then moves to the first list of the tab just shown.
    ''' </summary>
    Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged
        Static TB_OPEN_SELIDX As Short = TB.SelectedIndex
        Select Case TB.SelectedIndex
            Case 0
                FRM_WIZARD.Enabled = True
                FRM_LIST.Enabled = False
                ' Focus goes to the manufacturer list, the top of the cascade, rather than to the
                ' code list.
                LST_MAKE.Focus()
            Case 1
                FRM_LIST.Enabled = True
                FRM_WIZARD.Enabled = False
                FULL_LIST.Focus()
        End Select
    End Sub

    Private Sub TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
        Form_Key_Press_Clear(Me, eventArgs, False)
    End Sub

    ''' <summary>
    ''' The check and the result both follow the tab that is open at the time of the click, so a
    ''' code chosen on the other tab is ignored.
    ''' </summary>
    Private Sub CMD_APPLY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_APPLY.Click
        '' Name: CMD_APPLY_Click Event procedure
        '' Synopsis: Called whenever the User clicks on the CMD_APPLY(Command) widget
        ''
        '' Description:
        '' Saves the current list selections and applies the selected Size/Type Code.
        '' Associated Module: SELECT_DEVICE.frm
        '' Associated Procedures: SelectDevice CMD_APPLY_Click
        '' Special Conditions:
        '' Tag/Resource:
        '' Date: 3/07/96
        ''
        '' Revisions:
        '' Declarations: (Not Needed)
        Select Case TB.SelectedIndex
            Case 0
                ' Text is empty when no code is selected. That happens, for example, when the
                ' chosen body and orifice matched no record, so the handler left LST_ST without
                ' items.
                If LST_ST.Text = "" Then
                    MsgBox("No Device Size/Type Code Selected.", MsgBoxStyle.Critical, "LantaNia Error...")
                    LST_ST.Focus()
                    Exit Sub
                End If
            Case 1
                If FULL_LIST.Text = "" Then
                    MsgBox("No Device Size/Type Code Selected.", MsgBoxStyle.Critical, "LantaNia Error...")
                    FULL_LIST.Focus()
                    Exit Sub
                End If
        End Select

        Dim FILENO As Short
        ' A failure to write the ini file does not stop the code from being applied below.
        On Error Resume Next
        'User selected to continue keeping current data
        FILENO = FreeFile()
        Select Case DEV_SELECT_STYLE
            Case 0, 2
                ' Output mode rewrites the file on every Apply, so only the most recent four
                ' choices are kept.
                FileOpen(FILENO, INI_PATH & Me.Name & "_reg.ini", OpenMode.Output)
            Case 1
                FileOpen(FILENO, INI_PATH & Me.Name & "_rlf.ini", OpenMode.Output)
        End Select

        ' The wizard lists are saved even when the Full List tab is active. The file therefore
        ' records what the first tab showed, which need not match the code applied from the full
        ' list.
        PrintLine(FILENO, LST_MAKE.Text)
        PrintLine(FILENO, LST_MODEL.Text)
        PrintLine(FILENO, LST_BODY.Text)
        PrintLine(FILENO, LST_ORF.Text)
        FileClose(FILENO)
        On Error GoTo 0
        ' The next Load sees this non-empty code and restores from it instead of from the ini
        ' file.
        Select Case TB.SelectedIndex
            Case 0
                DEV_SELECT_LAST_CODE = LST_ST.Text 'SetProperties will save current values
            Case 1
                DEV_SELECT_LAST_CODE = FULL_LIST.Text 'SetProperties will save current values
        End Select
        ' APP_CANCEL stays 0 on this path, which is what separates Apply from Cancel.
        Me.Close()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
        ' Only flags the cancel. The button's DialogResult of Cancel closes the dialog, and
        ' DEV_SELECT_LAST_CODE and the ini file are left untouched.
        APP_CANCEL = -1
    End Sub

    ''' <summary>
    ''' The help document is chosen by the form's name, the same name used for the ini file.
    ''' </summary>
    Private Sub CMD_HELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
        '' Name: CMD_HELP_Click
        '' Synopsis:
        ''
        ''
        '' Description:
        '' This procedure is called when the CMD_HELP Command button is
        '' clicked by the User.
        ''
        '' Called by Macro set(s):
        ''
        '' Variables:
        ''   From Called Procedures:
        '' Calls: Show_Help_PDF
        ''
        '' Associated Module: SELECT_DEVICE.FRM
        '' Associated Subroutines/Functions: None
        '' Tables: LFM_HELP
        '' Error Messages:
        '' Special Conditions:
        '' Tag/Resource: LST_WIZARD_CMD_Help_TAG_RESOURCE
        ''
        '' Date: 10/21/94
        ''
        '' Revisions:
        Show_Help_PDF(Me.Name)
    End Sub
    ''' <summary>
    ''' Rebuilds the model list for the selected manufacturer and selects its first entry. That
    ''' selection fires LST_MODEL_SelectedIndexChanged, which then refills the body, orifice and
    ''' code lists.
    ''' </summary>
    Private Sub LST_MAKE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_MAKE.SelectedIndexChanged
        '' Name: LST_SelectedIndexChanged
        '' Synopsis:
        ''
        '' Description:
        '' This procedure is called when an item is selected from the Manufacturer
        '' List (LST_MAKE). The corresponding Make (MAKE) is identified and is used
        '' to populate the Model List (LST_MODEL). The corresponding first Model (MODEL)
        '' is identified and is used to populate the Orifice Size (Orf_Size) and Body Size
        '' (Body_Size) Lists.
        '' Variables:  None
        '' Calls: Set_App_Wait
        '' Associated Module: SELECT_DEVICE.FRM
        '' Associated Procedures: LST_SelectedIndexChanged
        '' Tables: MAKE
        '' Special Conditions: None
        '' Tag/Resource:
        '' Date: 8/16/94
        ''
        '' Revisions:
        '' Declarations:
        Dim IDX As Short 'list index (current)
        Dim IDX_LEFT As Short 'list index (current)
        Dim MAX_DX As Short 'total # of items in the list to check
        Set_App_Wait(True)
        'grab the selected MAKE
        IDX_LEFT = Get_List_Itemdata(LST_MAKE)
        ' The model list is not Sorted, so models appear in the order of their row in the model
        ' array.
        LST_MODEL.Items.Clear()
        Select Case DEV_SELECT_STYLE
            Case 0, 2
                ' Column 0 of the manufacturer's row holds the model count. REG_MDL(3,0) = "2"
                ' adds REG_MDL(3,1) and REG_MDL(3,2).
                MAX_DX = CInt(REG_MDL(IDX_LEFT, 0))
                For IDX = 1 To MAX_DX
                    LST_MODEL.Items.Add(REG_MDL(IDX_LEFT, IDX))
                Next IDX
            Case 1
                MAX_DX = CInt(RLF_MDL(IDX_LEFT, 0))
                For IDX = 1 To MAX_DX
                    LST_MODEL.Items.Add(RLF_MDL(IDX_LEFT, IDX))
                Next IDX
        End Select
        'initialize to index(0) the first item in the MODEL list
        LST_MODEL.SelectedIndex = 0
        Set_App_Wait(False)
    End Sub
    ''' <summary>
    ''' Scans every record for the selected make and model and collects their distinct body and
    ''' orifice sizes. The code list is left to the body and orifice handler.
    ''' </summary>
    Private Sub LST_MODEL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_MODEL.SelectedIndexChanged

        Dim MAKE_CK As String
        Dim MODEL_CK As String
        Dim IDX, IDX1, MAX_DX As Short 'total # of items in the list to check
        Dim ITEMFOUND As Short

        Set_App_Wait(True)
        MAKE_CK = LST_MAKE.Text
        MODEL_CK = LST_MODEL.Text
        ' LST_ST is cleared here because the code list is refilled only when a body or orifice
        ' gets selected. With no matching records, neither selection happens and a stale code list
        ' would otherwise remain.
        LST_ST.Items.Clear()
        LST_BODY.Items.Clear()
        LST_ORF.Items.Clear()

        Select Case DEV_SELECT_STYLE
            Case 0, 2
                MAX_DX = REG_CNT
                For IDX = 1 To MAX_DX 'Filter by MAKE
                    'Filter the illegal Selections based on the selected Items(Active)
                    If REG(IDX).DISPLAY Then
                        ' Records are matched by the displayed text of the make and model, not by
                        ' the manufacturer index used to build the model list.
                        If MakeStr(REG(IDX).MAKE) = MAKE_CK Then
                            If MakeStr(REG(IDX).MODEL) = MODEL_CK Then
                                'Put BODY items In list
                                With LST_BODY
                                    ' The list is searched linearly for the value before it is
                                    ' added. For bodies "2", "1", "2" the list ends with "1" and
                                    ' "2", sorted by the ComboBox.
                                    ITEMFOUND = False
                                    For IDX1 = 0 To .Items.Count - 1
                                        If .Items.Item(IDX1).ToString = MakeStr(REG(IDX).BODY) Then
                                            ITEMFOUND = 1
                                            Exit For
                                        End If
                                    Next IDX1
                                    If ITEMFOUND = False Then
                                        ' A value is added only when the search found no equal
                                        ' entry, so each size appears once however many records
                                        ' carry it.
                                        .Items.Add(MakeStr(REG(IDX).BODY))
                                    End If
                                End With
                                With LST_ORF
                                    'Put ORIFICE items In List
                                    ITEMFOUND = False
                                    For IDX1 = 0 To .Items.Count - 1
                                        ' The orifice list is deduplicated the same way,
                                        ' independently of the body list. A body and an orifice
                                        ' listed together need not occur together in any one
                                        ' record.
                                        If .Items.Item(IDX1).ToString = MakeStr(REG(IDX).ORIFICE) Then
                                            ITEMFOUND = 1
                                            Exit For
                                        End If
                                    Next IDX1
                                    If ITEMFOUND = False Then
                                        .Items.Add(MakeStr(REG(IDX).ORIFICE))
                                    End If
                                End With
                            End If
                        End If
                    End If
                Next IDX
            Case 1
                MAX_DX = RLF_CNT
                For IDX = 1 To MAX_DX 'Filter by MAKE
                    'Filter the illegal Selections based on the selected Items(Active)
                    If RLF(IDX).DISPLAY Then
                        If MakeStr(RLF(IDX).MAKE) = MAKE_CK Then
                            If MakeStr(RLF(IDX).MODEL) = MODEL_CK Then
                                'Put BODY items In list
                                With LST_BODY
                                    ITEMFOUND = False
                                    For IDX1 = 0 To .Items.Count - 1
                                        If .Items.Item(IDX1).ToString = MakeStr(RLF(IDX).BODY) Then
                                            ITEMFOUND = 1
                                            Exit For
                                        End If
                                    Next IDX1
                                    If ITEMFOUND = False Then
                                        .Items.Add(MakeStr(RLF(IDX).BODY))
                                    End If
                                End With
                                With LST_ORF
                                    'Put ORIFICE items In List
                                    ITEMFOUND = False
                                    For IDX1 = 0 To .Items.Count - 1
                                        ' Same deduplication for RLF orifices. Unlike the REG
                                        ' path, each RLF record also passes the DISPLAY test
                                        ' before being listed.
                                        If .Items.Item(IDX1).ToString = MakeStr(RLF(IDX).ORIFICE) Then
                                            ITEMFOUND = 1
                                            Exit For
                                        End If
                                    Next IDX1
                                    If ITEMFOUND = False Then
                                        .Items.Add(MakeStr(RLF(IDX).ORIFICE))
                                    End If
                                End With
                            End If
                        End If
                    End If
                Next IDX
        End Select
        'initialize to index(0) the first item in the BODY & ORIFICE lists
        If LST_BODY.Items.Count > 0 Then
            ' This fires the body and orifice handler while LST_ORF has items but no selection
            ' yet. Its empty Text matches no record, so LST_ST stays empty until the orifice line
            ' below.
            LST_BODY.SelectedIndex = 0
        End If
        If LST_ORF.Items.Count > 0 Then
            ' The second firing sees both sizes selected and fills LST_ST with the codes of the
            ' matching records.
            LST_ORF.SelectedIndex = 0
        End If
        Set_App_Wait(False)
    End Sub
    ''' <summary>
    ''' Shared by both size lists. It always reads both LST_BODY.Text and LST_ORF.Text, so changing
    ''' either size re-filters the codes on all four values.
    ''' </summary>
    Private Sub LST_SelectedIndexChanged(ByVal LST As System.Windows.Forms.ComboBox, ByVal e As System.EventArgs) Handles LST_BODY.SelectedIndexChanged, LST_ORF.SelectedIndexChanged
        '' Name: LST_SelectedIndexChanged
        '' Synopsis:
        ''
        '' Description:
        '' This procedure is called when an item is selected from the Orifice
        '' Size (LST_ORIF_SIZE)or Body Size List Items (LST_BODY_SIZE)
        '' The corresponding size codes are identified and are used to populate
        '' the SELECT_DEVICE TAB LST_ST.
        '' Variables:  None
        '' Calls: Set_App_Wait
        '' Associated Module: SELECT_DEVICE.FRM
        '' Associated Procedures: LST_SelectedIndexChanged
        '' Tables: MAKE
        '' Special Conditions: None
        '' Tag/Resource:
        '' Date: 8/16/94
        ''
        '' Revisions:
        '' Declarations:
        Dim MAKE_CK, MODEL_CK As String
        Dim IDX, MAX_DX As Short
        Set_App_Wait(True)
        'grab the selected MAKE
        MAKE_CK = LST_MAKE.Text
        'grab the selected MODEL
        MODEL_CK = LST_MODEL.Text
        ' The list is rebuilt from scratch each time, so codes from an earlier body or orifice
        ' combination never linger.
        LST_ST.Items.Clear()
        Select Case DEV_SELECT_STYLE
            Case 0, 2
                MAX_DX = REG_CNT
                For IDX = 1 To MAX_DX
                    If REG(IDX).DISPLAY Then 'Select only the data set to be displayed
                        If MakeStr(REG(IDX).MAKE) = MAKE_CK Then
                            If MakeStr(REG(IDX).MODEL) = MODEL_CK Then
                                If MakeStr(REG(IDX).BODY) = LST_BODY.Text Then
                                    If MakeStr(REG(IDX).ORIFICE) = LST_ORF.Text Then
                                        ' Codes are not deduplicated. Two visible records with the
                                        ' same four values and the same code would list that code
                                        ' twice.
                                        LST_ST.Items.Add(MakeStr(REG(IDX).TYPE))
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next IDX
            Case 1
                MAX_DX = RLF_CNT
                For IDX = 1 To MAX_DX
                    If RLF(IDX).DISPLAY Then 'Select only the data set to be displayed
                        If MakeStr(RLF(IDX).MAKE) = MAKE_CK Then
                            If MakeStr(RLF(IDX).MODEL) = MODEL_CK Then
                                If MakeStr(RLF(IDX).BODY) = LST_BODY.Text Then
                                    If MakeStr(RLF(IDX).ORIFICE) = LST_ORF.Text Then
                                        LST_ST.Items.Add(MakeStr(RLF(IDX).TYPE))
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next IDX
        End Select
        'initialize to index(0) the first item in the size/type codes list
        If LST_ST.Items.Count > 0 Then
            ' LST_ST is sorted, so this picks the alphabetically first code. Nothing handles a
            ' change on LST_ST, so the cascade ends here.
            LST_ST.SelectedIndex = 0
        End If
        Set_App_Wait(False)
    End Sub
    ''' <summary>
    ''' Setting TB.SelectedIndex in Load raises no event when the restored tab equals the current
    ''' one. Calling the handler here sets the group enabling and the focus in every case, now that
    ''' the controls are visible.
    ''' </summary>
    Private Sub SelectDevice_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        TB_SelectedIndexChanged(TB, New System.EventArgs())
    End Sub
End Class
