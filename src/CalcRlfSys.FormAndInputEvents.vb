Option Strict Off
Option Explicit On

Partial Friend Class CalcRlfSys
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Private WithEvents LINE_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SENSE2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SENSE1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_STACK As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_UPIPE As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer5 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LN_STK_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_UP_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents OPT_PREF As System.Windows.Forms.RadioButton
    Public WithEvents OPT_SONIC As System.Windows.Forms.RadioButton
    Public WithEvents OPT_ENTERED As System.Windows.Forms.RadioButton
    Public WithEvents LBL_DAMAGE As System.Windows.Forms.Label
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region
    ''' <summary>
    ''' Checking CK_PATM passes 1 to Set_Calc for DAT_OUTP_STK and forces its text to zero in the
    ''' DEC(10) format; unchecking passes 0 and leaves the text as it is. CK_Calc runs in both
    ''' cases. Deactivate and Paint only share or restore P_STK while the box is unchecked, so the
    ''' forced zero never reaches other forms.
    ''' </summary>
    Private Sub CK_SET_AP_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CK_PATM.CheckStateChanged
        If CK_PATM.Checked = True Then
            Call Set_Calc(DAT_OUTP_STK, 1, 0, TT)
            DAT_OUTP_STK.Text = Format(0, DEC(10).FORMAT_STR)
        Else
            Call Set_Calc(DAT_OUTP_STK, 0, 0, TT)
        End If
        Call CK_Calc()
    End Sub
    Private Sub CK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_PATM.KeyPress
        ' Form_Key_Press_Clear returns the key code, and only 13 (Enter) starts a recalculation;
        ' any other key just passes through its handling.
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub
    Private Sub Comp_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles COMP_UP.DoubleClick, COMP_STACK.DoubleClick
        ' If Comp_Edit on the double-clicked composition list returns 0, the form is cleared with
        ' Clear_Form.
        If Comp_Edit(eventSender, 1, 1) = 0 Then Call Clear_Form()
    End Sub
    Private Sub Comp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_UP.KeyPress, COMP_STACK.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub
    Private Sub DAT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PIN_UP.TextChanged, DAT_TEMP_UP.TextChanged, DAT_Z.TextChanged, DAT_EFF_UP.TextChanged, DAT_Q_UP.TextChanged, DAT_SETP.TextChanged, DAT_MIN_BUILD.TextChanged, DAT_Q_DN.TextChanged, DAT_OUTP_STK.TextChanged, DAT_EFF_STK.TextChanged, DAT_CAP_REQ.TextChanged, DAT_BUILD_ALL.TextChanged, DAT_MAXV_ALL.TextChanged
    End Sub
    ''' <summary>
    ''' This covers the header fields (DAT_PREV through DAT_STA_ID) as well as the numeric inputs,
    ''' so focus handling and Enter-to-calculate reach every entry box on the form.
    ''' </summary>
    Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PIN_UP.Enter, DAT_TEMP_UP.Enter, DAT_Z.Enter, DAT_EFF_UP.Enter, DAT_Q_UP.Enter, DAT_SETP.Enter, DAT_MIN_BUILD.Enter, DAT_Q_DN.Enter, DAT_OUTP_STK.Enter, DAT_EFF_STK.Enter, DAT_CAP_REQ.Enter, DAT_BUILD_ALL.Enter, DAT_MAXV_ALL.Enter, DAT_PREV.Enter, DAT_BY.Enter, DAT_NEXT.Enter, DAT_DATE.Enter, DAT_LOC.Enter, DAT_STA_DESC.Enter, DAT_LEGAL.Enter, DAT_DIST_ID.Enter, DAT_STA_ID.Enter
        Call Form_Got_Focus(eventSender)
    End Sub
    Private Sub Dat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PIN_UP.KeyPress, DAT_TEMP_UP.KeyPress, DAT_Z.KeyPress, DAT_EFF_UP.KeyPress, DAT_Q_UP.KeyPress, DAT_SETP.KeyPress, DAT_MIN_BUILD.KeyPress, DAT_Q_DN.KeyPress, DAT_OUTP_STK.KeyPress, DAT_EFF_STK.KeyPress, DAT_CAP_REQ.KeyPress, DAT_BUILD_ALL.KeyPress, DAT_MAXV_ALL.KeyPress, DAT_PREV.KeyPress, DAT_BY.KeyPress, DAT_NEXT.KeyPress, DAT_DATE.KeyPress, DAT_LOC.KeyPress, DAT_STA_DESC.KeyPress, DAT_LEGAL.KeyPress, DAT_DIST_ID.KeyPress, DAT_STA_ID.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then Call CK_Calc()
    End Sub
    ''' <summary>
    ''' When the form loses focus, it publishes its entries to SHARED_STA_DATA, unless CANCEL_OK is
    ''' nonzero or PREF(2) is 0. Paint on another form, or on this one, reads them back.
    ''' SHARED_FORMNO, SHARED_FORM and Clear_Share are set up before any field is written, and
    ''' Clear_Share depends on the STYLE value that Load sets.
    ''' </summary>
    Private Sub CalcRlfSys_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        Dim j As Short

        If CANCEL_OK <> 0 Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Call Clear_Share(APPFORM(FORMNO).STYLE)
        With SHARED_STA_DATA
            ' STA_TYPE 3 falls in all three Select Case groups in Paint, so every block written
            ' here can be restored by this form.
            .STA_TYPE = 3
            .E_UP = DAT_EFF_UP.Text
            .EUS = UNIT_LST_EUS.Text
            .EQ_UP = DAT_LST_EQN_UP.Text
            .P1_MIN = DAT_PIN_UP.Text
            .PUS = UNIT_LST_PUS.Text
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .T1 = DAT_TEMP_UP.Text
            .TUS = UNIT_LST_TUS.Text
            .Q_MAX = DAT_Q_UP.Text
            .QUS = UNIT_LST_QUS.Text
            .VELUS = UNIT_LST_VELUS.Text
            ' Slot 0 holds the item count as a string, and items go in slots 1 to n. For three
            ' items, COMP_UP(0) is "3" and COMP_UP(1..3) hold Items(0..2). Paint parses the count
            ' back with Val.
            .COMP_UP(0) = Format(COMP_UP.Items.Count, "")
            For j = 1 To COMP_UP.Items.Count
                .COMP_UP(j) = COMP_UP.Items(j - 1).ToString()
            Next
            .DEV_CODE_DN = DAT_LST_VALVE.Text
            .DEV_DN_AUS = UNIT_LST_AUS.Text
            .SET_P_DN = DAT_SETP.Text
            ' The set point unit is taken from UNIT_LST_PUS, the same list used for the inlet
            ' pressure unit, so both shared units always match.
            .SET_PUS_DN = UNIT_LST_PUS.Text
            .DEV_DN_BUILD_UP = DAT_MIN_BUILD.Text
            .DEV_DN_CNT = DAT_LST_NO_V.Text
            .Q_MIN = DAT_Q_DN.Text
            ' The stack composition uses the same count-in-slot-0 layout as COMP_UP.
            .COMP_STK(0) = Format(COMP_STACK.Items.Count, "")
            For j = 1 To COMP_STACK.Items.Count
                .COMP_STK(j) = COMP_STACK.Items(j - 1).ToString()
            Next
            .E_STK = DAT_EFF_STK.Text
            .EQ_STK = DAT_LST_QEQN_STK.Text
            ' When CK_PATM is checked, P_STK is not written here, so its value is whatever
            ' Clear_Share left.
            If CK_PATM.CheckState = 0 Then .P_STK = DAT_OUTP_STK.Text
        End With
    End Sub
    Private Sub CalcRlfSys_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Short

        ' FORM_LOADING stays 1 through list building, initialization and color setup, and is reset
        ' only at the very end of Load.
        CALC_OK = 0
        BASE_BLOCK = 1
        ZF = 1
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        TMR_0.Interval = 400
        TMR_1.Interval = 800

        ' ReDim with Count gives upper bound Count, so there is one spare slot. With 4 tabs the
        ' arrays run 0 to 4, and the loop fills 0 to 3 with each caption and a zero flag.
        ReDim TB_CAP(TAB.TabPages.Count)
        ReDim TB_BAD(TAB.TabPages.Count)
        For I = 0 To TAB.TabPages.Count - 1
            TB_CAP(I) = TAB.TabPages.Item(I).Text
            TB_BAD(I) = 0
        Next I

        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        Call Enable_Help_CMD(Me.Name, CMD_HELP)

        ' Style 2 is set before any Deactivate can pass APPFORM(FORMNO).STYLE to Clear_Share.
        APPFORM(FORMNO).STYLE = 2

        ' The drop-down lists and unit lists are filled before Form_Initialize, so stored
        ' selections can be matched against their items.
        Call Make_List("1TO2", DAT_LST_NO_V, -1)
        Call Make_List("EQ", DAT_LST_EQN_UP, -1)
        Call Make_List_Prop(DAT_LST_VALVE, "RLF", -1)
        Call Make_List("EQ", DAT_LST_QEQN_STK, -1)
        Call Make_List_Units(UNIT_LST_EUS, "EUS", -1)
        Call Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        Call Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        Call Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Call Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        Call Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
        Call Make_List_Units(UNIT_LST_AUS, "AUS", -1)

        DEC(44).FORMAT_STR = Set_Dec(3)
        DEC(40).FORMAT_STR = Set_Dec(3)

        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' None of these boxes are among the input fields handled by the TextChanged, Enter or
        ' KeyPress handlers. They are all given the same back color.
        DAT_OUTP_UP.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXV_UP.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_V.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_V.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_V.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_STATUS.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_STK.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_STK.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXV_STK.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXV_CALC.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_CAP_CALC.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_BUILD_CALC.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTV_V.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUP_STK1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTT_V.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_SIZEF.BackColor = Set_VB_Color(CALC_COLOR)
        ' FIRST_PAINT = -1 makes the next Paint do its one-time shared-data load.
        FIRST_PAINT = -1
        OK_A_LIST = -1
        FORM_LOADING = 0
        ' Restores the tab that was last selected, as stored in APPFORM(FORMNO).TAB_IDX.
        TAB.SelectedIndex = APPFORM(FORMNO).TAB_IDX
    End Sub
    ''' <summary>
    ''' On the first paint after Load, loads shared station data into the form, then clears
    ''' FIRST_PAINT so later paints skip to resetting CHANGED. If PREF(2) is 0, the load is skipped
    ''' but FIRST_PAINT is still cleared. A Ck_Shared_Form result of 0 does nothing, 2 registers
    ''' this form through Set_Shared_Form, and any other value copies SHARED_STA_DATA into the
    ''' controls.
    ''' </summary>
    Private Sub CalcRlfSys_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim I As Single
        Dim SH_FORM As Short

        If FIRST_PAINT = 0 Then GoTo 100

        If PREF(PREF_IDX_SHARE_DATA) = 0 Then GoTo 99

        SH_FORM = Ck_Shared_Form(FORMNO)
        If SH_FORM = SHARE_FORMNO.NONE Then
        ElseIf SH_FORM = SHARE_FORMNO.SAME Then
            Call Set_Shared_Form(Me)
        ElseIf SH_FORM <> SHARE_FORMNO.NONE Then

            With SHARED_STA_DATA
                ' Each shared value is applied only when it is non-empty, so blank entries leave
                ' the form's own values in place. The unit handler is called directly after
                ' Set_List so that any work it does runs at once.
                If .P1_MIN <> "" Then
                    DAT_PIN_UP.Text = .P1_MIN : Call Set_List(UNIT_LST_PUS, .PUS) : Call UNIT_LST_PUS_SelectedIndexChanged(UNIT_LST_PUS, New System.EventArgs())
                End If
                If .Z1 <> "" Then
                    ' Set_Patm runs before the elevation and its unit are set.
                    GP.PATM_METHOD = .PA_METHOD
                    Call Set_Patm(.PA_METHOD) : DAT_Z.Text = .Z1 : Call Set_List(UNIT_LST_ZUS, .ZUS)
                End If
                ' In a single-line If, every statement joined by colons is conditional, so the
                ' unit is set only when a temperature was shared.
                If .T1 <> "" Then DAT_TEMP_UP.Text = .T1 : Call Set_List(UNIT_LST_TUS, .TUS)
                If .Q_MAX <> "" Then DAT_Q_UP.Text = .Q_MAX : Call Set_List(UNIT_LST_QUS, .QUS) : Call UNIT_LST_QUS_SelectedIndexChanged(UNIT_LST_QUS, New System.EventArgs())
                If .VELUS <> "" Then Call Set_List(UNIT_LST_VELUS, .VELUS) : Call UNIT_LST_VELUS_SelectedIndexChanged(UNIT_LST_VELUS, New System.EventArgs())
                ' Upstream data is restored for station types 1 to 3.
                Select Case .STA_TYPE
                    Case 1, 2, 3
                        ' A count of 0 keeps the current list; only a nonzero count clears it and
                        ' refills it from slots 1 to n.
                        If Val(.COMP_UP(0)) <> 0 Then
                            COMP_UP.Items.Clear()
                            For I = 1 To Val(.COMP_UP(0))
                                COMP_UP.Items.Add(.COMP_UP(I))
                            Next I
                        End If
                        If .E_UP <> "" Then DAT_EFF_UP.Text = .E_UP : Call Set_List(UNIT_LST_EUS, .EUS) : Call UNIT_LST_EUS_SelectedIndexChanged(UNIT_LST_EUS, New System.EventArgs())
                        If .EQ_UP <> "" Then Call Set_List(DAT_LST_EQN_UP, .EQ_UP)
                End Select
                ' Relief valve data is restored for station types 2, 3 and 5. The valve code is
                ' applied both through Set_List and as the list's Text.
                Select Case .STA_TYPE
                    Case 2, 3, 5
                        If .DEV_CODE_DN <> "" Then Call Set_List(DAT_LST_VALVE, .DEV_CODE_DN) : DAT_LST_VALVE.Text = .DEV_CODE_DN
                        If .DEV_DN_AUS <> "" Then Call Set_List(UNIT_LST_AUS, .DEV_DN_AUS) : Call UNIT_LST_AUS_SelectedIndexChanged(UNIT_LST_AUS, New System.EventArgs())
                        If .SET_P_DN <> "" Then DAT_SETP.Text = .SET_P_DN
                        If .DEV_DN_BUILD_UP <> "" Then DAT_MIN_BUILD.Text = .DEV_DN_BUILD_UP
                        If .DEV_DN_CNT <> "" Then DAT_LST_NO_V.Text = .DEV_DN_CNT
                        If .Q_MIN <> "" Then DAT_Q_DN.Text = .Q_MIN
                End Select
                ' Stack data is restored only for station types 2 and 3.
                Select Case .STA_TYPE
                    Case 2, 3
                        If Val(.COMP_STK(0)) <> 0 Then
                            COMP_STACK.Items.Clear()
                            For I = 1 To Val(.COMP_STK(0))
                                COMP_STACK.Items.Add(.COMP_STK(I))
                            Next I
                        End If
                        If .E_STK <> "" Then DAT_EFF_STK.Text = .E_STK
                        If .EQ_STK <> "" Then Call Set_List(DAT_LST_QEQN_STK, .EQ_STK)
                        ' Stack outlet pressure is restored only while CK_PATM is unchecked, which
                        ' keeps the forced zero from its checked state.
                        If CK_PATM.CheckState = 0 Then
                            If .P_STK <> "" Then DAT_OUTP_STK.Text = .P_STK
                        End If
                End Select
            End With
        End If

99: FIRST_PAINT = 0
100: CHANGED = 0
    End Sub
End Class
