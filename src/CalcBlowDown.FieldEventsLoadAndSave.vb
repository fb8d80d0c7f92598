Option Strict Off
Option Explicit On

Partial Friend Class CalcBlowDown
    Inherits System.Windows.Forms.Form
	'SAVED IN CALC_PROPERTIES FILE
	'

    ''' <summary>
    ''' The three pipe-info handlers differ only in the list they read: DAT_LST_DIN, DAT_LST_D2 or
    ''' DAT_LST_D3. A result of -1 from Get_Pipe_Idx means the text matched no entry, and the user
    ''' gets a warning instead of the device view.
    ''' </summary>
    Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click
        Dim PIPE_WALL As Short
        Dim DEVICE As Short
        'GET PIPE INFO (OD & W. T.)
        PIPE_WALL = FNCT_PROP.Get_Pipe_Idx(DAT_LST_DIN.Text)
        If PIPE_WALL <> -1 Then
            DEVICE = 0
            FNCT_APP.Show_Device(0, DEVICE, PIPE_WALL, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_PIPE_INFO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO2.Click
        Dim PIPE_WALL As Short
        Dim DEVICE As Short
        'GET PIPE INFO (OD & W. T.)
        PIPE_WALL = FNCT_PROP.Get_Pipe_Idx(DAT_LST_D2.Text)
        If PIPE_WALL <> -1 Then
            DEVICE = 0
            FNCT_APP.Show_Device(0, DEVICE, PIPE_WALL, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_PIPE_INFO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO3.Click
        Dim PIPE_WALL As Short
        Dim DEVICE As Short
        'GET PIPE INFO (OD & W. T.)
        PIPE_WALL = FNCT_PROP.Get_Pipe_Idx(DAT_LST_D3.Text)
        If PIPE_WALL <> -1 Then
            DEVICE = 0
            FNCT_APP.Show_Device(0, DEVICE, PIPE_WALL, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    ''' <summary>
    ''' A double click opens the composition editor on this list. Only when Comp_Edit returns 0 does
    ''' Clear_Form run, the same call that follows edits to the text inputs.
    ''' </summary>
    Private Sub COMP_SEG_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COMP_SEG.DoubleClick
        If FNCT_COMP.Comp_Edit(COMP_SEG, 1, 0) = 0 Then
            Clear_Form()
        End If
    End Sub

    ''' <summary>
    ''' Every KeyPress handler here follows one pattern: Form_Key_Press_Clear handles the key, and
    ''' only a result equal to Keys.Return starts CK_Calc.
    ''' </summary>
    Private Sub COMP_SEG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_SEG.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub


    ''' <summary>
    ''' Changing a selection in any valve or pipe list calls CK_Calc at once. The text boxes differ:
    ''' on change they only call Clear_Form, and they calculate on Enter.
    ''' </summary>
    Private Sub DAT_LST_CF2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_CF2.SelectedIndexChanged
        CK_Calc()
    End Sub

    Private Sub DAT_LST_CF2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_CF2.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_LST_CF3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_CF3.SelectedIndexChanged
        CK_Calc()
    End Sub

    Private Sub DAT_LST_CF3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_CF3.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_LST_CHOKE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_CHOKE.SelectedIndexChanged
        CK_Calc()
    End Sub

    Private Sub DAT_LST_CHOKE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_CHOKE.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_LST_D2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_D2.SelectedIndexChanged
        CK_Calc()
    End Sub

    Private Sub DAT_LST_D2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_D2.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_LST_D3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_D3.SelectedIndexChanged
        CK_Calc()
    End Sub

    Private Sub DAT_LST_D3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_D3.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_LST_DIN_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_DIN.SelectedIndexChanged
        CK_Calc()
    End Sub

    Private Sub DAT_LST_DIN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_DIN.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' eventSender is read late-bound, which Option Strict Off allows. A change made while the box
    ''' is ReadOnly skips Clear_Form. Text set in code, such as shared values copied in during the
    ''' first Paint, also raises this event.
    ''' </summary>
    Private Sub DAT_PF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PF.TextChanged
        If Not eventSender.ReadOnly Then
            Clear_Form()
        End If
    End Sub


    ''' <summary>
    ''' Each Enter handler passes its own box to Form_Got_Focus when the box gains focus.
    ''' </summary>
    Private Sub DAT_PF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PF.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_PF)
    End Sub

    Private Sub DAT_PF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PF.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_PI_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PI.TextChanged
        If Not eventSender.ReadOnly Then
            Clear_Form()
        End If
    End Sub


    Private Sub DAT_PI_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PI.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_PI)
    End Sub

    Private Sub DAT_PI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PI.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_T_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.TextChanged
        If Not eventSender.ReadOnly Then
            Clear_Form()
        End If
    End Sub

    Private Sub DAT_T_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_T)
    End Sub

    Private Sub DAT_T_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_TIME_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TIME.TextChanged
        If Not eventSender.ReadOnly Then
            Clear_Form()
        End If
    End Sub

    Private Sub DAT_TIME_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TIME.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_TIME)
    End Sub

    Private Sub DAT_TIME_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TIME.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub DAT_Z_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.TextChanged
        If Not eventSender.ReadOnly Then
            Clear_Form()
        End If
    End Sub


    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_Z)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Publishes this form's inputs to the shared data when the form loses activation. It is
    ''' skipped when CANCEL_OK is set or when the sharing preference PREF(2) is 0. SHARED_FORMNO and
    ''' SHARED_FORM are set, and Clear_Share runs, before any field is filled.
    ''' </summary>
    Private Sub CalcBlowDown_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        'WRITE PIPEDATA

        If CANCEL_OK <> 0 Then
            Exit Sub
        End If

        'SHARING?
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then
            Exit Sub
        End If

        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)

        With SHARED_PIPE_DATA
            .CODE = DAT_LST_DIN.Text
            ' THICK is always published empty. Only the pipe code and its unit are shared.
            .THICK = ""
            .DUS = UNIT_LST_DUS.Text
            .P1 = DAT_PI.Text
            .PUS = UNIT_LST_PUS.Text
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .T1 = DAT_T.Text
            .TUS = UNIT_LST_TUS.Text
            .TIME = DAT_TIME.Text
            .TIMEUS = UNIT_LST_TIMEUS.Text
            .VOLUS = UNIT_LST_VOLUS.Text
            ' Slot 0 holds the component count as text, and the items fill slots 1 to count. With
            ' three components, COMP_0(0) is "3" and COMP_0(1) to COMP_0(3) hold the list entries
            ' in order.
            .COMP_0(0) = Format(COMP_SEG.Items.Count)
        End With
        Dim X As Short
        For X = 1 To COMP_SEG.Items.Count
            SHARED_PIPE_DATA.COMP_0(X) = COMP_SEG.Items.Item(X - 1).ToString
        Next X

    End Sub

    ''' <summary>
    ''' Prepares the form: flags and the Z factors are reset, BASE_BLOCK is set to 1 (FormClosed
    ''' sets it back to 0), and the form is placed. All unit, pipe and valve lists are filled before
    ''' Form_Initialize is called.
    ''' </summary>
    Private Sub CalcBlowDown_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        CALC_OK = 0
        BASE_BLOCK = 1
        'GET WORKING GAS PROPERITES
        ZF1 = 1
        ZF2 = 1
        ZB = 1
        FORM_LOADING = 1
        CALC_DONE = 0


        CMD_CALC.Text = "*** Ca&lculate ***"
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Enable_Help_CMD(Me.Name, CMD_HELP)
        APPFORM(FORMNO).STYLE = 1

        ' The pressure unit list is filled from two groups, "PUS" with -1 and then "PUS_ABS" with
        ' 0.
        Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)

        Make_List_Units(UNIT_LST_DUS, "DUS", -1)

        Make_List_Units(UNIT_LST_TIMEUS, "TIMESUS", -1)

        Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)

        Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Make_List_Units(UNIT_LST_VOLUS, "VOLUS", -1)

        Make_List_Prop(DAT_LST_DIN, "PIPE", -1)
        Make_List_Prop(DAT_LST_D2, "PIPE", -1)
        Make_List_Prop(DAT_LST_D3, "PIPE", -1)

        ' The three valve lists get identical entries. Each one starts with its number formatted
        ' to one decimal, so 1.6 becomes "1.6 - Full Port Gate Valve".
        With DAT_LST_CHOKE
            .Items.Add(Format(1, "0.0") & " - Full Port Ball Valve")
            .Items.Add(Format(1.6, "0.0") & " - Full Port Gate Valve")
            .Items.Add(Format(1.8, "0.0") & " - Regular Gate Valve")
            .Items.Add(Format(2, "0.0") & " - Lubricated Plug Valve")
            .Items.Add(Format(2.3, "0.0") & " - Venturi Port Ball Valve")
            .Items.Add(Format(3.2, "0.0") & " - Venturi Plug Valve")
        End With

        With DAT_LST_CF2
            .Items.Add(Format(1, "0.0") & " - Full Port Ball Valve")
            .Items.Add(Format(1.6, "0.0") & " - Full Port Gate Valve")
            .Items.Add(Format(1.8, "0.0") & " - Regular Gate Valve")
            .Items.Add(Format(2, "0.0") & " - Lubricated Plug Valve")
            .Items.Add(Format(2.3, "0.0") & " - Venturi Port Ball Valve")
            .Items.Add(Format(3.2, "0.0") & " - Venturi Plug Valve")
        End With

        With DAT_LST_CF3
            .Items.Add(Format(1, "0.0") & " - Full Port Ball Valve")
            .Items.Add(Format(1.6, "0.0") & " - Full Port Gate Valve")
            .Items.Add(Format(1.8, "0.0") & " - Regular Gate Valve")
            .Items.Add(Format(2, "0.0") & " - Lubricated Plug Valve")
            .Items.Add(Format(2.3, "0.0") & " - Venturi Port Ball Valve")
            .Items.Add(Format(3.2, "0.0") & " - Venturi Plug Valve")
        End With

        ' Entry 34 of DEC receives the format string from Set_Dec(2).
        DEC(34).FORMAT_STR = Set_Dec(2)
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        ' The two output boxes, volume out and volume remaining, get a distinct background colour
        ' to set them apart from the inputs.
        DAT_VOLOUT.BackColor = Set_VB_Color(&H80FFFFL)
        DAT_VOLREM.BackColor = Set_VB_Color(&H80FFFFL)

        ' FIRST_PAINT is raised before FORM_LOADING is cleared, so the first Paint after Load does
        ' the shared-data import.
        FIRST_PAINT = True
        FORM_LOADING = 0

    End Sub

    ''' <summary>
    ''' On the first paint only, with sharing on, Ck_Shared_Form(FORMNO) picks the action. A result
    ''' of 0 does nothing, 2 calls Set_Shared_Form, and any other value copies the shared fields
    ''' into the controls.
    ''' </summary>
    Private Sub CalcBlowDown_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim X As Single
        'CHECK FOR FIRST PAINT
        If FIRST_PAINT Then
            'SHARING?
            If PREF(PREF_IDX_SHARE_DATA) Then
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Set_Shared_Form(Me)
                    Case Else
                        With SHARED_PIPE_DATA
                            ' Each group is copied only when its key field is not empty, so a
                            ' partly filled share changes only those inputs. For pipe and
                            ' pressure, the unit handler is called directly after Set_List so the
                            ' unit change is processed straight away.
                            If MakeStr(.CODE) <> "" Then
                                DAT_LST_DIN.Text = .CODE
                                Set_List(UNIT_LST_DUS, .DUS)
                                UNIT_LST_DUS_SelectedIndexChanged(UNIT_LST_DUS, New System.EventArgs())
                            End If
                            If .P1 <> "" Then
                                DAT_PI.Text = .P1
                                Set_List(UNIT_LST_PUS, .PUS)
                                UNIT_LST_PUS_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
                            End If
                            If .Z1 <> "" Then
                                ' Set_Patm runs before the elevation text is set, so the
                                ' atmospheric-pressure method from the sharing form applies to the
                                ' elevation that follows.
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z1
                                Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .T1 <> "" Then
                                DAT_T.Text = .T1
                                Set_List(UNIT_LST_TUS, .TUS)
                            End If
                            If .TIME <> "" Then
                                DAT_TIME.Text = .TIME
                                Set_List(UNIT_LST_TIMEUS, .TIMEUS)
                            End If
                            If .VOLUS <> "" Then
                                Set_List(UNIT_LST_VOLUS, .VOLUS)
                            End If
                            ' Val of the count string is used as a condition: "0" or empty leaves
                            ' the composition list as it is. A count of 3 clears the list and adds
                            ' COMP_0(1) to COMP_0(3).
                            If Val(.COMP_0(0)) Then
                                COMP_SEG.Items.Clear()
                                For X = 1 To Val(.COMP_0(0))
                                    COMP_SEG.Items.Add(.COMP_0(X))
                                Next X
                            End If
                        End With
                End Select

            End If
            ' Cleared outside the sharing test, so later paints never import again, even when
            ' sharing was off on the first paint.
            FIRST_PAINT = False
            CHANGED = False
        End If


    End Sub

    ''' <summary>
    ''' Settings are saved only when CANCEL_OK is 0, but Save_Form always stores the window
    ''' position. BASE_BLOCK returns to 0 to pair with the 1 set in Load.
    ''' </summary>
    Private Sub CalcBlowDown_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        'SAVE DATA
        If CANCEL_OK = 0 Then
            Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If

        'SAVE FORM COORDS
        Save_Form(Me, FORMNO, 0, 1)

        BASE_BLOCK = 0

    End Sub

    ''' <summary>
    ''' Writes one value per line in a fixed order: version tags, the five numeric inputs through
    ''' CVal, the six pipe and valve list texts, the six unit texts, the composition list, both
    ''' check states, CALC_ITEM, GP and the file info. Any reader of this file must follow the same
    ''' order.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        ' A failed open or write closes the file and is reported.
        On Error GoTo SAVE_ERR
        Dim FNO As Short
        Dim X As Short
        ' FreeFile supplies an unused file number, so this write does not collide with files that
        ' other code has open.
        FNO = FreeFile()
        FileOpen(FNO, FILE, OpenMode.Output)
        PrintLine(FNO, VER_NO) 'write the program version tab
        WriteLine(FNO, PRGM_VER)
        WriteLine(FNO, CVal(DAT_PI.Text))
        WriteLine(FNO, CVal(DAT_PF.Text))
        WriteLine(FNO, CVal(DAT_TIME.Text))
        WriteLine(FNO, CVal(DAT_Z.Text))
        WriteLine(FNO, CVal(DAT_T.Text))
        PrintLine(FNO, DAT_LST_DIN.Text)
        PrintLine(FNO, DAT_LST_CHOKE.Text)
        PrintLine(FNO, DAT_LST_D2.Text)
        PrintLine(FNO, DAT_LST_CF2.Text)
        PrintLine(FNO, DAT_LST_D3.Text)
        PrintLine(FNO, DAT_LST_CF3.Text)
        PrintLine(FNO, UNIT_LST_PUS.Text)
        PrintLine(FNO, UNIT_LST_DUS.Text)
        PrintLine(FNO, UNIT_LST_TIMEUS.Text)
        PrintLine(FNO, UNIT_LST_ZUS.Text)
        PrintLine(FNO, UNIT_LST_TUS.Text)
        PrintLine(FNO, UNIT_LST_VOLUS.Text)
        With COMP_SEG
            ' The stored value is the last index, not the count. Three components write 2 and then
            ' three lines, and an empty list writes -1 and no lines.
            WriteLine(FNO, .Items.Count - 1)
            For X = 0 To .Items.Count - 1
                PrintLine(FNO, COMP_SEG.Items.Item(X).ToString)
            Next X
        End With
        ' CheckState is written as its enum value, the state of the second and third pipe check
        ' boxes.
        WriteLine(FNO, CK_D2.CheckState)
        WriteLine(FNO, CK_D3.CheckState)
        WriteLine(FNO, CALC_ITEM)
        Write_GP(FNO, GP)

        'FILE INFO
        PrintLine(FNO, LOCAL_TITLE)
        PrintLine(FNO, LOCAL_PROJECT)
        PrintLine(FNO, LOCAL_PREPARED)
        PrintLine(FNO, LOCAL_REVIEWED)
        PrintLine(FNO, LOCAL_NOTES)

        FileClose(FNO)
        CHANGED = False
        ' Normal error handling is restored before Clear_Form, so errors raised there are not
        ' suppressed.
        On Error GoTo 0

        ' Clear_Form runs after every save, including the save in FormClosed.
        Clear_Form()
        Exit Sub
SAVE_ERR:
        FileClose(FNO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

End Class
