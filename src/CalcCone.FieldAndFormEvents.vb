Partial Friend Class CalcCone
	Inherits System.Windows.Forms.Form
	
	
	
    ''' <summary>
    ''' Every input box uses this key pattern: the helper receives the form and key event, and only
    ''' a return value of 13, the carriage-return code, starts CK_Calc.
    ''' </summary>
    Private Sub DAT_CONE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_CONE.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Every Enter handler passes its own text box to Form_Got_Focus, so focus handling stays in
    ''' one shared routine.
    ''' </summary>
    Private Sub DAT_TR_CONE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TR_CONE.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_TR_CONE)
    End Sub
    Private Sub DAT_TR_CONE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TR_CONE.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_DP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DP.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_DP)
    End Sub
    Private Sub DAT_DP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DP.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_Z)
    End Sub
    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' A different pipe entry invalidates any shown result, so Clear_Form blanks the outputs and
    ''' restores the starred Calculate caption.
    ''' </summary>
    Private Sub DAT_LST_TUBE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_TUBE.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub DAT_LST_TUBE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_TUBE.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_METER_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_METER.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_METER)
    End Sub
    Private Sub DAT_METER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_METER.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_MFACTOR_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MFACTOR.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_MFACTOR)
    End Sub
    Private Sub DAT_MFACTOR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MFACTOR.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_Q)
    End Sub
    Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_SP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SP.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_SP)
    End Sub
    Private Sub DAT_SP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SP.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_TF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TF.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_TF)
    End Sub
    Private Sub DAT_TF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TF.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_XTUBE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_XTUBE.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_XTUBE)
    End Sub
    Private Sub DAT_XTUBE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_XTUBE.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_TR_TUBE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TR_TUBE.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_TR_TUBE)
    End Sub
    Private Sub DAT_TR_TUBE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TR_TUBE.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_ZB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZB.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_ZB)
    End Sub
    Private Sub DAT_ZB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_ZF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZF.Enter
        FNCT_FORMS.Form_Got_Focus(DAT_ZF)
    End Sub
    Private Sub DAT_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZF.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' On losing focus, this copies the current inputs and units as raw text into SHARED_METER_DATA
    ''' for other calculator forms. FORMNO is recorded as the source.
    ''' </summary>
    Private Sub CalcCone_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK Then Exit Sub
        ' Sharing is skipped when the form is being cancelled or when PREF(2) is 0. The same
        ' PREF(2) gate controls whether Paint reads shared data back.
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        FNCT_SHARED.Clear_Share(APPFORM(FORMNO).STYLE)
        ' Values are copied as displayed text with no parsing, so an empty or invalid box is
        ' shared as-is.
        With SHARED_METER_DATA
            .CODE = DAT_LST_TUBE.Text
            .DUS = UNIT_LST_DUS.Text
            .DP = DAT_DP.Text
            .DPUS = UNIT_LST_DPUS.Text
            .Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .SP = DAT_SP.Text
            .PUS = UNIT_LST_PUS.Text
            .Z = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .TF = DAT_TF.Text
            .TUS = UNIT_LST_TUS.Text
            .MF = DAT_MFACTOR.Text
            ' ZB and ZF are shared only while their boxes are visible, so hidden compressibility
            ' inputs leave the shared fields as Clear_Share left them.
            If DAT_ZB.Visible = True Then
                .ZB = DAT_ZB.Text
                .ZF = DAT_ZF.Text
            End If
            .Z_METHOD = GP.Z_METHOD
            ' The cone temperature and its material/size value go into the TR_ORF and X_ORF
            ' fields. These are the same fields Paint reads back into the cone boxes.
            If DAT_TR_CONE.Visible = True Then
                .TR_ORF = DAT_TR_CONE.Text
                .TR_US = UNIT_LST_TRUS.Text
                .X_ORF = DAT_XCONE.Text
                .X_US = UNIT_LST_XUS.Text
            End If
            ' The cone and tube blocks both write TR_US and X_US from the same two lists. If both
            ' are visible, the second write repeats the same values.
            If DAT_TR_TUBE.Visible = True Then
                .TR_TUBE = DAT_TR_TUBE.Text
                .TR_US = UNIT_LST_TRUS.Text
                .X_TUBE = DAT_XTUBE.Text
                .X_US = UNIT_LST_XUS.Text
            End If
            .VELUS = UNIT_LST_VELUS.Text
        End With
    End Sub
    Private Sub CalcCone_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CALC_OK = 0
        ' Set to 1 here and back to 0 in FormClosed.
        BASE_BLOCK = 1
        CALC_ITEM = CALC_ITEM_CONE
        ZF = 1.0#
        ' Raised before any list is filled, so selection events fired during setup reach
        ' Clear_Form while it returns early.
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        FNCT_FORMS.Place_Form(Me, FORMNO, 1 / 2, 1 / 2, 1, 0)
        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
        APPFORM(FORMNO).STYLE = 5
        ' All unit and property lists are filled before Form_Initialize runs.
        FNCT_LIST.Make_List_Prop(DAT_LST_TUBE, "PIPE", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_DUS, "DUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_DPUS, "PUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        ' The static pressure list is filled twice, from PUS and then PUS_ABS, with a last
        ' argument of 0 instead of -1. The DP list gets only PUS.
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_TRUS, "TUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_XUS, "XUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
        ' Each method item carries a value from 1 to 3. Selecting index 0 makes the first entry
        ' the default until anything else sets it.
        With LST_METHOD
            .Items.Add(New FNCT_LIST.LISTITEM("McCrometer - Adiabatic Expansion Method", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("McCrometer - V-Cone Flowmeters", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("McCrometer - Wafer-Cone Flowmeters", 3))
            .SelectedIndex = 0
        End With
        FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        DAT_VELTUBE.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_VELTHROAT.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        DAT_OTHER.BackColor = FNCT_COLOR.Set_VB_Color(FNCT_COLOR.CALC_COLOR)
        ' Cleared in the first Paint, which is where shared data is applied.
        FIRST_PAINT = -1
        FORM_LOADING = 0
    End Sub
    ''' <summary>
    ''' Closing always records the form state through Save_Form and resets BASE_BLOCK. The settings
    ''' file is written only when the close is not a cancel.
    ''' </summary>
    Private Sub CalcCone_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The file name is FRM_INI_PATH followed directly by the form's Name and ".ini".
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0
        Try
            form_calc_table.close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shared data is applied on the first paint instead of in Load, so it runs after Load and
    ''' Form_Initialize have finished and FORM_LOADING is back to 0.
    ''' </summary>
    Private Sub CalcCone_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        If FIRST_PAINT Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                ' Ck_Shared_Form(FORMNO) picks the action. 0 does nothing, 2 hands the form to
                ' Set_Shared_Form, and any other value copies the meter-run fields below.
                Select Case FNCT_SHARED.Ck_Shared_Form(FORMNO)

                    Case SHARE_FORMNO.NONE     'Nothing

                    Case SHARE_FORMNO.SAME
                        FNCT_SHARED.Set_Shared_Form(Me)

                    Case Else
                        With SHARED_METER_DATA 'add in the share data for the meter run

                            ' Each group is copied only when its main value is non-empty, so a
                            ' blank shared field never overwrites what is already on the form.
                            If .CODE <> "" Then
                                DAT_LST_TUBE.Text = .CODE
                                FNCT_LIST.Set_List(UNIT_LST_DUS, .DUS)
                            End If
                            If .DP <> "" Then
                                DAT_DP.Text = .DP
                                FNCT_LIST.Set_List(UNIT_LST_DPUS, .DPUS)
                            End If
                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                                FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)
                            End If
                            If .SP <> "" Then
                                DAT_SP.Text = .SP
                                FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                            End If
                            If .Z <> "" Then
                                ' Set_Patm runs before the elevation value is written, using the
                                ' method shared with it.
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z
                                FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .TF <> "" Then
                                DAT_TF.Text = .TF
                                FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                            End If
                            If .MF <> "" Then
                                DAT_MFACTOR.Text = .MF
                            End If
                            If .ZB <> "" Then
                                ' Set_ZF runs with the shared Z method before ZB and ZF are filled
                                ' in.
                                Set_ZF(.Z_METHOD)
                                DAT_ZB.Text = .ZB
                                DAT_ZF.Text = .ZF
                            End If

                            If .TR_ORF <> "" Then
                                DAT_TR_CONE.Text = .TR_ORF
                                DAT_XCONE.Text = .X_ORF
                                FNCT_LIST.Set_List(UNIT_LST_TRUS, .TR_US)
                                FNCT_LIST.Set_List(UNIT_LST_XUS, .X_US)
                                ' The XUS change handler is called explicitly after both unit
                                ' lists are set, so its work runs even when no selection event
                                ' reaches it.
                                UNIT_LST_XUS_SelectedIndexChanged(UNIT_LST_XUS, New System.EventArgs())
                            End If
                            If .TR_TUBE <> "" Then
                                DAT_TR_TUBE.Text = .TR_TUBE
                                DAT_XTUBE.Text = .X_TUBE
                            End If


                            If .VELUS <> "" Then FNCT_LIST.Set_List(UNIT_LST_VELUS, .VELUS)

                        End With

                End Select
            End If
            FIRST_PAINT = 0
            ' Setting the pipe text above can fire SelectedIndexChanged and so Clear_Form, which sets
            ' CHANGED to 1. Resetting it here leaves the freshly loaded form marked as unchanged.
            CHANGED = 0
        End If

    End Sub

    ''' <summary>
    ''' Writes the settings file line by line, in a fixed order that any reader of the file must
    ''' follow record for record.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        ' Any failing step, including open, write or close, closes the file and is reported.
        On Error GoTo SAVE_ERR

        ' FreeFile supplies a file number not already in use, and that number is used by every
        ' later write and the final close.
        Dim FF As Short = FreeFile()
        FileOpen(FF, FILE, OpenMode.Output)
        ' The header is VER_NO, then PRGM_VER, then the fourteen numbered values, written through
        ' WriteLine in its delimited format.
        PrintLine(FF, VER_NO)
        PrintLine(FF, PRGM_VER)
        With Me
            'DAT records

            WriteLine(FF, CVal(Me.DAT_METER.Text)) '1
            WriteLine(FF, CVal(Me.DAT_CONE.Text)) '2


            WriteLine(FF, CVal(Me.DAT_DP.Text)) '3
            WriteLine(FF, CVal(Me.DAT_Q.Text)) '4
            WriteLine(FF, CVal(Me.DAT_SP.Text)) '5
            WriteLine(FF, CVal(Me.DAT_Z.Text)) '6
            WriteLine(FF, CVal(Me.DAT_TF.Text)) '7
            WriteLine(FF, CVal(Me.DAT_ZB.Text)) '8
            WriteLine(FF, CVal(Me.DAT_ZF.Text)) '9
            WriteLine(FF, CVal(Me.DAT_TR_CONE.Text)) '10
            WriteLine(FF, CVal(Me.DAT_TR_TUBE.Text)) '11
            WriteLine(FF, CVal(Me.DAT_XCONE.Text)) '12
            WriteLine(FF, CVal(Me.DAT_XTUBE.Text)) '13
            WriteLine(FF, CVal(Me.DAT_MFACTOR.Text)) '14

            'units
            PrintLine(FF, Me.UNIT_LST_DUS.Text)
            ' Units, pipe and method are written with PrintLine as plain text lines, unlike the
            ' numeric records above.
            PrintLine(FF, Me.UNIT_LST_DPUS.Text)
            PrintLine(FF, Me.UNIT_LST_QUS.Text)
            PrintLine(FF, Me.UNIT_LST_PUS.Text)
            PrintLine(FF, Me.UNIT_LST_ZUS.Text)
            PrintLine(FF, Me.UNIT_LST_TUS.Text)
            PrintLine(FF, Me.UNIT_LST_TRUS.Text)
            PrintLine(FF, Me.UNIT_LST_XUS.Text)
            PrintLine(FF, Me.UNIT_LST_VELUS.Text)
            'props
            PrintLine(FF, Me.DAT_LST_TUBE.Text)
            ' The method is saved by its display text, not its item value.
            PrintLine(FF, Me.LST_METHOD.Text)

            'misc
            PrintLine(FF, CALC_ITEM)

        End With


        ' The GP structure goes after CALC_ITEM and before the five text fields, so its record
        ' count fixes where the title line falls.
        FNCT_GP.Write_GP(FF, GP)
        PrintLine(FF, LOCAL_TITLE)
        PrintLine(FF, LOCAL_PROJECT)
        PrintLine(FF, LOCAL_PREPARED)
        PrintLine(FF, LOCAL_REVIEWED)
        PrintLine(FF, LOCAL_NOTES)

        FileClose(FF)

        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(FF)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    ''' <summary>
    ''' Invalidates a finished calculation whenever an input changes. Outside loading, it blanks the
    ''' three boxes coloured in Load, clears CALC_DONE, restores the starred caption and closes any
    ''' open table.
    ''' </summary>
    Public Sub Clear_Form()
        ' CHANGED is set before the loading check, so it is raised even during Load. The first
        ' Paint, opening a file and saving one reset it.
        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        ' These three boxes are never saved or shared, so blanking them loses nothing that
        ' Save_Data writes.
        DAT_VELTUBE.Text = ""
        DAT_OTHER.Text = ""
        DAT_VELTHROAT.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        Try
            ' The table is closed so it no longer shows figures from before the change. A failed
            ' close is ignored.
            form_calc_table.close()
        Catch ex As Exception

        End Try
    End Sub
End Class
