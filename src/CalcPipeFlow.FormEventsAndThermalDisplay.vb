Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcPipeFlow
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Enables the R label, field and unit list only when the selected method's item data is 10, 14
    ''' or 34; for every other method it disables them.
    ''' </summary>
    Private Sub Ck_R_Enable()

        Dim EQ As Long

        ' Reads the item data attached to the selected entry, not its position in the list, so
        ' reordering the list does not change which methods match.
        EQ = FNCT_LIST.Get_List_Itemdata(LST_METHOD)

        Select Case EQ

            Case 10, 14, 34

                CALC_LBL_R.Enabled = True
                DAT_R.Enabled = True
                UNIT_LST_RUS.Enabled = True

            Case Else

                CALC_LBL_R.Enabled = False
                DAT_R.Enabled = False
                UNIT_LST_RUS.Enabled = False

                ' With R disabled and CALC_ITEM equal to 3, the calculated item is switched to Q
                ' by calling Calc_Click with the Q label and field.
                If CALC_ITEM = 3 Then Calc_Click(CALC_LBL_Q, DAT_Q)

        End Select


    End Sub
    Private Sub Comp_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COMP.DoubleClick

        ' Equivalent length and cleared results are refreshed only when Comp_Edit returns 0; any
        ' other return leaves the form as it was.
        If FNCT_COMP.Comp_Edit(COMP, 1, 1) = 0 Then
            Display_Eq_L()
            Clear_Form()
        End If

    End Sub
    ''' <summary>
    ''' On leaving the form, copies the current inputs into SHARED_PIPE_DATA for other calculation
    ''' forms; nothing is copied after a cancel or when PREF(2) is 0.
    ''' </summary>
    Private Sub CalcPipeFlow_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

        Dim i As Short

        '  Skip If Canceled
        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
        ' Marks FORMNO as the source of the shared data, then clears the shared record with this
        ' form's style before the fields are written.
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        FNCT_SHARED.Clear_Share(FNCT_FORMS.APPFORM(FORMNO).STYLE)

        With SHARED_PIPE_DATA

            .CODE = DAT_LST_D.Text
            ' THICK is always cleared here, so no thickness value is ever passed on from this
            ' form.
            .THICK = ""
            .DUS = UNIT_LST_DUS.Text
            .EQ = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
            .L = DAT_L.Text
            .LUS = UNIT_LST_LUS.Text
            .P_EFF = DAT_E.Text
            .EUS = UNIT_LST_EUS.Text
            .Q = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .P1 = DAT_P1.Text
            .P2 = DAT_P2.Text
            .PUS = UNIT_LST_PUS.Text
            .Z1 = DAT_Z1.Text
            .Z2 = DAT_Z2.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .T1 = DAT_T1.Text
            .T2 = DAT_T2.Text
            .TUS = UNIT_LST_TUS.Text
            ' VELMAX is written only while the allowable-velocity field is visible; otherwise it
            ' keeps whatever Clear_Share left.
            If DAT_VEL_ALLOW.Visible Then .VELMAX = DAT_VEL_ALLOW.Text
            .VELUS = UNIT_LST_VELUS.Text

            ' COMP_0(0) holds the item count as text and entries 1 to n hold the items, e.g. three
            ' components fill indexes 0 to 3; Paint reads this same layout back.
            .COMP_0(0) = Format(COMP.Items.Count, "")

            For i = 1 To COMP.Items.Count
                .COMP_0(i) = COMP.Items.Item(i - 1).ToString
            Next i

            If LST_SIZEGRP.Visible Then .SIZE_GROUP = LST_SIZEGRP.Text

        End With

    End Sub
    ''' <summary>
    ''' Sets the state flags and fills every list before restoring saved data, so restored text can
    ''' match list entries; FORM_LOADING stays set throughout, which makes Clear_Form return early
    ''' when change events fire during setup.
    ''' </summary>
    Private Sub CalcPipeFlow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = CBool(0)
        BASE_BLOCK = 1
        ZF = 1

        FORM_LOADING = 1

        CALC_DONE = 0

        CMD_CALC.Text = "*** Ca&lculate ***"
        FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
        FNCT_FORMS.APPFORM(FORMNO).STYLE = 1
        FIRST_PAINT = 0

        ' The diameter list is filled from the "PIPE" property table, so it offers pipe codes that
        ' Find_D can look up later in Display_Eq_L.
        FNCT_LIST.Make_List_Prop(DAT_LST_D, "PIPE", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_DUS, "DUS", -1)

        FNCT_LIST.Make_List_Units(UNIT_LST_LUS, "LUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_EUS, "EUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_RUS, "DUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", -1)

        ' Both the "PUS" and "PUS_ABS" sets go into the same pressure unit list; only the last
        ' argument differs between the two calls (-1, then 0).
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)

        FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
        FNCT_LIST.Make_List("EQ_LONG", LST_METHOD, -1)

        ' "Not Specified" with item data 0 goes in first, and Make_List_Pipe then adds the
        ' material groups after it.
        With LST_SIZEGRP
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Not Specified", 0))
        End With
        FNCT_LIST.Make_List_Pipe(LST_SIZEGRP, "MTRL", 0)

        ' The heat methods carry item data 0, 1, 3 and 4, with no 2; Paint_Thermal selects its
        ' rows by these values.
        With LST_H_METHOD
            .Items.Add(New FNCT_LIST.LISTITEM("None", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Convection Only", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Convection & Conduction", 3))
            .Items.Add(New FNCT_LIST.LISTITEM("Overall Heat Transfer Coefficient", 4))
        End With

        DEC(31).FORMAT_STR = FNCT_DEC.Set_Dec(6)
        DEC(37).FORMAT_STR = FNCT_DEC.Set_Dec(3)

        'Restore Form Data
        FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)


        ' Runs after the saved data is restored so the R controls follow the restored method
        ' rather than the list default.
        Ck_R_Enable()

        ' The same colour value marks the fields the form fills itself (the equivalent length and
        ' the calculated results).
        DAT_DP.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_ID.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_L_ADD.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_PAVG.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_PIPESIZE.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_VEL_MM.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_VOL.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)
        DAT_ZCALC.BackColor = FNCT_COLOR.Set_VB_Color(&H80FFFF)

        ' Set only now so the first Paint, and no later one, pulls in data shared from another
        ' form.
        FIRST_PAINT = CBool(1)

        ' Cleared last, so from here on Clear_Form empties results normally.
        FORM_LOADING = CBool(0)

        ' Reopens the tab index kept in APPFORM(FORMNO).
        TAB.SelectedIndex = APPFORM(FORMNO).TAB_IDX

    End Sub
    ''' <summary>
    ''' On the first paint only, and only with PREF(2) set, checks the link to FORMNO: result 0 does
    ''' nothing, 2 registers this form through Set_Shared_Form, and any other value loads
    ''' SHARED_PIPE_DATA into the inputs.
    ''' </summary>
    Private Sub CalcPipeFlow_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim Del_S As Single

        'Check Form Linkage
        If FIRST_PAINT Then
            If PREF(PREF_IDX_SHARE_DATA) Then
                Select Case FNCT_SHARED.Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        FNCT_SHARED.Set_Shared_Form(Me)
                    Case Else

                        With FNCT_SHARED.SHARED_PIPE_DATA

                            ' DUS is applied only together with a non-empty pipe code, so a
                            ' missing code leaves both the diameter and its unit unchanged.
                            If FNCT_APP.MakeStr(.CODE) <> "" Then
                                DAT_LST_D.Text = .CODE
                                FNCT_LIST.Set_List(UNIT_LST_DUS, .DUS)
                            End If

                            ' An EQ of 0 counts as no method, leaving the current selection.
                            If .EQ Then
                                FNCT_LIST.Set_List_Itemdata(LST_METHOD, .EQ)
                            End If

                            If .L <> "" Then DAT_L.Text = .L
                            ' The length unit is applied even when no length value was shared.
                            FNCT_LIST.Set_List(UNIT_LST_LUS, .LUS)

                            If .P_EFF <> "" Then
                                DAT_E.Text = .P_EFF
                                FNCT_LIST.Set_List(UNIT_LST_EUS, .EUS)
                            End If

                            If .Q <> "" Then
                                DAT_Q.Text = .Q
                                FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)
                            End If

                            If .P1 <> "" Then
                                DAT_P1.Text = .P1
                                FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                                ' Calls the unit handler directly so whatever it updates follows
                                ' the new pressure unit before P2 is filled.
                                UNIT_LST_PUS_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
                                ' A missing P2 falls back to P1, e.g. P1 "50" with P2 "" gives P2
                                ' "50"; elevation and temperature below use the same rule.
                                If .P2 <> "" Then DAT_P2.Text = .P2 Else DAT_P2.Text = .P1
                            End If

                            If .Z1 <> "" Then
                                ' The shared atmospheric pressure method is set through Set_Patm
                                ' before the elevation text and unit are written.
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)
                                DAT_Z1.Text = .Z1
                                FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
                                UNIT_LST_ZUS_SelectedIndexChanged(UNIT_LST_ZUS, New System.EventArgs())
                                If .Z2 <> "" Then DAT_Z2.Text = .Z2 Else DAT_Z2.Text = .Z1
                            End If

                            If .T1 <> "" Then
                                DAT_T1.Text = .T1
                                FNCT_LIST.Set_List(UNIT_LST_TUS, .TUS)
                                UNIT_LST_TUS_SelectedIndexChanged(UNIT_LST_TUS, New System.EventArgs())
                                If .T2 <> "" Then DAT_T2.Text = .T2 Else DAT_T2.Text = .T1
                            End If

                            If .VELMAX <> "" Then DAT_VEL_ALLOW.Text = .VELMAX
                            If .VELUS <> "" Then FNCT_LIST.Set_List(UNIT_LST_VELUS, .VELUS)
                            If .SIZE_GROUP <> "" Then FNCT_LIST.Set_List(LST_SIZEGRP, .SIZE_GROUP)

                            ' Val turns the count text into a number, so a count of 0 or
                            ' non-numeric text leaves the component list untouched; otherwise the
                            ' list is replaced by entries 1 to n, as written in Deactivate.
                            If Val(.COMP_0(0)) <> 0 Then
                                COMP.Items.Clear()
                                For Del_S = 1 To Val(.COMP_0(0))
                                    COMP.Items.Add(.COMP_0(Del_S))
                                Next Del_S
                            End If

                        End With
                End Select

            End If

            ' Cleared so later repaints do not reload the shared data over the user's edits.
            FIRST_PAINT = CBool(0)
            CHANGED = CBool(0)
        End If


    End Sub
    Private Sub CalcPipeFlow_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim FRM_NAME As String

        'Save Form Data
        If CANCEL_OK = 0 Then
            ' The file name is FRM_INI_PATH, then the form name, then ".ini"; a form named
            ' CalcPipeFlow gives FRM_INI_PATH & "CalcPipeFlow.ini".
            FRM_NAME = FRM_INI_PATH & Me.Name & ".ini"
            Save_Data(FRM_NAME)
        End If

        'Save Form Position
        FNCT_FORMS.Save_Form(Me, FORMNO, TAB.SelectedIndex, 1)
        BASE_BLOCK = 0

        Try
            ' Any exception from closing the results table is discarded, so the form still
            ' finishes closing.
            form_calc_table.close()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Gets the file's version tag from File_IO and passes the file to the matching reader: GC40
    ''' and GC41 go to Get_GC40 with 0 and 1, GC50 to GC52 go to Get_GC50 with 0 to 2, GC60 goes to
    ''' Get_GC60 with 60, and VER_NO goes to Get_GC60 with 61. It returns 0 on "CANCEL" and True
    ''' otherwise.
    ''' </summary>
    Private Function Get_File_rev1(ByRef ACTION As Short) As Short

        Dim FILE_VERSION As String

        Get_File_rev1 = 0

Get_File: 'Get File Format Version

        FILE_VERSION = FNCT_APP.File_IO(ACTION, FILE_EXT, FILENAME, FORM_TITLE, 1)

        Select Case FILE_VERSION

            Case "GC40_CLC"

                Get_GC40(FILENAME, 0)

            Case "GC41_CLC"

                Get_GC40(FILENAME, 1)

            Case "GC50_CLC"

                Get_GC50(FILENAME, 0)

            Case "GC51_CLC"

                Get_GC50(FILENAME, 1)

            Case "GC52_CLC"

                Get_GC50(FILENAME, 2)

            Case "GC60_CLC"

                Get_GC60(FILENAME, 60)

            Case VER_NO

                Get_GC60(FILENAME, 61)

            Case "CANCEL"

                Exit Function

            Case Else

                ' With ACTION 1 the error is shown and control jumps back to File_IO to pick
                ' another file; other ACTION values skip the message.
                If ACTION = 1 Then
                    MsgBox("Unsupported File Version - Contact Support For More Information.",
                           MsgBoxStyle.Critical, "LantaNia Error...")
                    GoTo Get_File
                End If

        End Select

        ' True stored in a Short becomes -1.
        Get_File_rev1 = True

    End Function
    Private Sub LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Any list change re-checks the calculation through CK_Calc.
        CK_Calc()
    End Sub
    Private Sub LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' Always marks the form as changed; outside loading it also empties the results, resets P2's
    ''' text colour, hides the sonic label, sets CALC_DONE to 0 with the button text back to its
    ''' default, and closes the results table.
    ''' </summary>
    Public Sub Clear_Form()

        CHANGED = 1
        If FORM_LOADING Then Exit Sub

        DAT_DP.Text = ""
        DAT_PAVG.Text = ""
        DAT_PIPESIZE.Text = ""
        DAT_VEL_MM.Text = ""
        DAT_VOL.Text = ""
        DAT_ZCALC.Text = ""
        DAT_P2.ForeColor = FNCT_COLOR.Set_VB_Color(-2147483640)
        LBL_SONIC.Visible = False
        LBL_SONIC.Enabled = False

        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

        Try
            form_calc_table.close()
        Catch ex As Exception
        End Try

    End Sub
    Public Sub Display_Eq_L()

        Dim EQ As Short
        Dim dia_bm As Single
        Dim pipe_rough As Single
        Dim PIPE_CODE As String
        Dim length_wt As Single
        Dim pipe_eff As Single
        Dim pipe_smys As Single

        Dim COMP_DIAMETER As Single
        Dim Laux As Single
        Dim COMP_ROUGHNESS As Single

        EQ = FNCT_LIST.Get_List_Itemdata(LST_METHOD)

        PIPE_CODE = DAT_LST_D.Text
        ' When Find_D finds the pipe code it fills BASE_D; when it returns 0, the code text is
        ' read as a number in the chosen diameter unit, e.g. "6" with a factor f gives BASE_D = 6
        ' × f.
        If FNCT_PROP.Find_D(PIPE_CODE, _
                            dia_bm, _
                            length_wt, _
                            BASE_D, _
                            pipe_rough, _
                            pipe_eff, _
                            pipe_smys) = 0 Then BASE_D = FNCT_CVAL.CVal(PIPE_CODE) _
                                                       * FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0)

        ' Sums the component list for this method into its diameter, length and roughness;
        ' Equiv_Pipe_L then turns that length at COMP_DIAMETER into an added pipe length for BASE_D.
        FNCT_COMP.Get_Comp_Values(COMP, EQ, COMP_DIAMETER, Laux, COMP_ROUGHNESS, 0, 0, 0, 0)
        Laux = FNCT_CALC.Equiv_Pipe_L(BASE_D, COMP_DIAMETER, Laux, EQ)

        ' Dividing by the LUS factor shows the added length in the selected unit, e.g. a Laux of
        ' 30 with a factor of 2 shows 15.
        DAT_L_ADD.Text = Format(Laux / FNCT_CALCFACT.Calc_Fact("LUS", UNIT_LST_LUS.Text, 0), DEC(9).FORMAT_STR)
        UNITS_L.Text = UNIT_LST_LUS.Text

        If COMP.Items.Count > 0 Then
            ' The tab title shows the component count, e.g. three items give "Other Data (3)".
            TB_OTHER.Text = "Other Data (" & Format(COMP.Items.Count, "") & ")"
        Else
            TB_OTHER.Text = "Other Data"
        End If

    End Sub
    ''' <summary>
    ''' Hides and disables all six thermal rows first, then shows only the rows the selected heat
    ''' method needs, so rows from an earlier method never stay on screen.
    ''' </summary>
    Public Sub Paint_Thermal()

        LBL_11.Visible = False
        LBL_12.Visible = False
        LBL_13.Visible = False
        LBL_14.Visible = False
        LBL_15.Visible = False
        LBL_16.Visible = False
        LBL_11.Enabled = False
        LBL_12.Enabled = False
        LBL_13.Enabled = False
        LBL_14.Enabled = False
        LBL_15.Enabled = False
        LBL_16.Enabled = False
        UNITS_11.Visible = False
        UNITS_12.Visible = False
        UNITS_13.Visible = False
        UNITS_14.Visible = False
        UNITS_15.Visible = False
        UNITS_16.Visible = False
        UNITS_12.Enabled = False
        UNITS_14.Enabled = False
        DAT_11.Visible = False
        DAT_12.Visible = False
        DAT_13.Visible = False
        DAT_14.Visible = False
        DAT_15.Visible = False
        DAT_16.Visible = False
        CMD_11.Visible = False
        CMD_12.Visible = False
        CMD_13.Visible = False
        CMD_14.Visible = False
        CMD_15.Visible = False
        CMD_16.Visible = False
        UNIT_LST_12.Visible = False
        UNIT_LST_14.Visible = False

        ' Matches the item data added in Load: 0 shows nothing, 1 shows one row, 3 shows six rows
        ' and 4 shows two rows.
        Select Case FNCT_LIST.Get_List_Itemdata(LST_H_METHOD)
            Case 0
            Case 1
                LBL_11.Enabled = True
                LBL_11.Visible = True
                LBL_11.Text = "Wall Temperature:"
                UNITS_11.Visible = True
                UNITS_11.Text = UNIT_LST_TUS.Text
                DAT_11.Visible = True
                If PREF(PREF_IDX_SHOW_TT) Then TT.SetToolTip(DAT_11, "Pipe Wall Temperature (If Unknown, Assume The Same As The Surrounding Temperature) - Type A Value")

            Case 3

                LBL_11.Enabled = True
                LBL_11.Visible = True
                LBL_11.Text = "Ambient Temperature:"
                UNITS_11.Visible = True
                UNITS_11.Text = UNIT_LST_TUS.Text
                DAT_11.Visible = True

                LBL_12.Enabled = True
                LBL_12.Visible = True
                LBL_12.Text = "Insulation Thickness:"
                DAT_12.Visible = True
                ' The thickness unit list is rebuilt each time this case is shown, and its
                ' selection is then set with an empty string.
                FNCT_LIST.Make_List_Units(UNIT_LST_12, "DUS", -1)
                FNCT_LIST.Set_List(UNIT_LST_12, "")

                UNIT_LST_12.Visible = True

                LBL_13.Enabled = True
                LBL_13.Visible = True
                LBL_13.Text = "Influence Factor:"
                DAT_13.Visible = True
                UNITS_13.Visible = True
                UNITS_13.Text = "Number Of Pipe Diameters"

                LBL_14.Enabled = True
                LBL_14.Visible = True
                LBL_14.Text = "Pipe Conductivity:"
                ' Conductivity uses a unit list instead of the fixed UNITS_14 label, starting at
                ' "Btu/Hr-Ft-F".
                UNITS_14.Visible = False
                UNIT_LST_14.Visible = True
                FNCT_LIST.Make_List_Units(UNIT_LST_14, "THERM_COND", 1)
                FNCT_LIST.Set_List(UNIT_LST_14, "Btu/Hr-Ft-F")
                DAT_14.Visible = True
                CMD_14.Visible = True

                LBL_15.Enabled = True
                LBL_15.Visible = True
                LBL_15.Text = "Insulation Conductivity:"
                UNITS_15.Visible = True
                DAT_15.Visible = True
                CMD_15.Visible = True

                LBL_16.Enabled = True
                LBL_16.Visible = True
                LBL_16.Text = "Environment Conductivity:"
                UNITS_16.Visible = True
                DAT_16.Visible = True
                CMD_16.Visible = True

                ' Tooltips are set only when PREF(3) is on; tooltips set for a different method
                ' are not removed here.
                If PREF(PREF_IDX_SHOW_TT) Then

                    TT.SetToolTip(DAT_11,
                                  "Temperature Of The Environment Surrounding The Pipe - Type A Value")
                    TT.SetToolTip(DAT_12,
                                  "Thickness Of The Insulation Surrounding The Pipe - Type A Value")
                    TT.SetToolTip(DAT_13,
                                  "Distance Of Pipe Temperature Influence On Surrounding " &
                                  "Environment In Number Of Pipe Diameters - Type A Value")
                    TT.SetToolTip(DAT_14,
                                  "Conductivity Of The Pipe Material - Type A Value")
                    TT.SetToolTip(DAT_15,
                                  "Conductivity Of The Insulating Material - Type A Value")
                    TT.SetToolTip(DAT_16,
                                  "Conductivity Of The Environment Surrounding The Pipe - Type A Value")

                End If

            Case 4

                LBL_11.Enabled = True
                LBL_11.Visible = True
                LBL_11.Text = "Ambient Temperature:"
                UNITS_11.Visible = True
                UNITS_11.Text = UNIT_LST_TUS.Text
                DAT_11.Visible = True


                LBL_12.Enabled = True
                LBL_12.Visible = True
                LBL_12.Text = "Overall Coefficient:"
                UNITS_12.Enabled = True
                UNITS_12.Visible = True
                ' The overall coefficient has fixed unit text and no unit list.
                UNITS_12.Text = "Btu/Hr-Ft-F"
                DAT_12.Visible = True

                If PREF(PREF_IDX_SHOW_TT) Then

                    TT.SetToolTip(DAT_11,
                                  "Temperature Of The Envionment Surrounding The Pipe - Type A Value")
                    TT.SetToolTip(DAT_12,
                                  "Overall Heat Transfer Coefficient - Type A Value")

                End If

            Case Else

        End Select


    End Sub
    ''' <summary>
    ''' Returns 0 at once when Q is 0; otherwise it builds constant terms from the inputs, repeats a
    ''' fixed-point update up to 20 times until two results differ by less than T_TOL, and returns
    ''' T_OLD.
    ''' </summary>
    Public Function Calc_Delta_Jacobs(ByRef D As Single, _
                                      ByRef L As Single, _
                                      ByRef Q As Double, _
                                      ByRef ROE As Single, _
                                      ByRef K As Single, _
                                      ByRef CP As Single, _
                                      ByRef U As Single, _
                                      ByRef DEPTH As Single, _
                                      ByRef TAMB As Single, _
                                      ByRef TAVE As Single, _
                                      ByRef KINSUL_1 As Single, _
                                      ByRef KINSUL_2 As Single _
                                      ) As Single

        Dim A5 As Double
        Dim A4 As Double
        Dim Z4 As Double
        Dim AY As Double
        Dim A As Single
        Dim B As Double
        Dim A0 As Double
        Dim T_OLD As Double
        Dim T_NEW As Double
        Dim NCOUNT As Short

        Calc_Delta_Jacobs = 0
        If Q = 0 Then Exit Function
        'Jacobs Formula

        A5 = Math.Abs(Q) * ROE * CP
        Z4 = KINSUL_1 * L
        ' A4 is the ratio of KINSUL_2 to KINSUL_1, which feeds the A4 terms of B.
        A4 = KINSUL_2 / KINSUL_1

        'Calculate Y
        AY = 24 * DEPTH / D
        B = -6.41844 - 3.42303 * A4 + 0.04934 * A4 * A4 + 3.129249 * AY - 0.518491 * AY * AY + 0.030178 * AY * AY * AY


        ' The exponent A is 0.3 when the ambient temperature is below the average and 0.4
        ' otherwise, including when the two are equal.
        If TAMB < TAVE Then
            A = 0.3
        Else
            A = 0.4
        End If

        A0 = 0.0298 * K ^ (1 - A) * A5 ^ 0.8 * L ^ 0.2 * (3600 * U) ^ (A - 0.8) * CP ^ A

        ' The nonzero start keeps the denominator A5 × T_OLD / A0 + TAVE − TAMB from being zero on
        ' the first pass when TAVE equals TAMB.
        T_OLD = 1.0E-06

        ' At most 20 passes; if the change never drops below T_TOL, the last iterate is returned.
        For NCOUNT = 1 To 20
            T_NEW = Z4 / (A5 * (1 - Z4 * B / A0)) * (B * (TAVE - TAMB) - 0.2069341 * (491.67 + TAMB) - 1.06944 * (491.67 - TAMB) ^ 2 / (A5 * T_OLD / A0 + TAVE - TAMB))

            If Math.Abs(T_NEW - T_OLD) < T_TOL Then
                Exit For
            End If
            T_OLD = T_NEW
        Next NCOUNT
        Calc_Delta_Jacobs = T_OLD

    End Function
End Class
