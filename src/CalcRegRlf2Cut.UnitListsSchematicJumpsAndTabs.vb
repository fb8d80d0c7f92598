Option Strict Off
Option Explicit On
Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the first regulator's unit into UNITS_2 and UNITS_3 before Clear_Form runs. The other
    ''' unit handlers follow the same label-then-clear order, so every unit change goes through
    ''' Clear_Form.
    ''' </summary>
    Private Sub UNIT_LST_PUS_REG1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS_REG1.SelectedIndexChanged
        Dim USU As String
        USU = UNIT_LST_PUS_REG1.Text
        UNITS_2.Text = USU
        UNITS_3.Text = USU
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Copies the first relief valve's unit to both its build label and the first stack's unit
    ''' label, so both always show the same unit.
    ''' </summary>
    Private Sub UNIT_LST_PUS_RLF1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS_RLF1.SelectedIndexChanged
        Dim USU As String
        USU = UNIT_LST_PUS_RLF1.Text
        UNITS_BUILD_RLF1.Text = USU
        UNITS_PUS_STK1.Text = USU
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Second-run counterpart of the first regulator handler, writing to UNITS_4 and UNITS_5
    ''' instead.
    ''' </summary>
    Private Sub UNIT_LST_PUS_REG2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS_REG2.SelectedIndexChanged
        Dim USU As String
        USU = UNIT_LST_PUS_REG2.Text
        UNITS_4.Text = USU
        UNITS_5.Text = USU
        Clear_Form()

    End Sub
    Private Sub UNIT_LST_PUS_RLF2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS_RLF2.SelectedIndexChanged
        Dim USU As String
        USU = UNIT_LST_PUS_RLF2.Text
        UNITS_BUILD_RLF2.Text = USU
        UNITS_PUS_STK2.Text = USU
        Clear_Form()

    End Sub
    ''' <summary>
    ''' Only the outlet flow label follows UNIT_LST_QUS.
    ''' </summary>
    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        Dim USU As String
        USU = UNIT_LST_QUS.Text
        UNITS_QUS_OUT.Text = USU
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Both relief valves share Convert_Relief_Area_Unit. Each passes its own unit combo,
    ''' factor box and valve list, so any change to that helper affects both runs.
    ''' </summary>
    Private Sub UNIT_LST_AUS_RLF1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_AUS_RLF1.SelectedIndexChanged
        Call Convert_Relief_Area_Unit(UNIT_LST_AUS_RLF1, DAT_FACTOR_RLF1, DAT_LST_RLF1)
    End Sub
    Private Sub UNIT_LST_AUS_RLF2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_AUS_RLF2.SelectedIndexChanged
        Call Convert_Relief_Area_Unit(UNIT_LST_AUS_RLF2, DAT_FACT_RLF2, DAT_LST_RLF2)
    End Sub

    ''' <summary>
    ''' Schematic jump handlers: TB_TOP index 1 is the first run and 2 is the second, and inner
    ''' indices 0–4 follow the order supply, regulator, intermediate, relief, stack. That order
    ''' matches the overlay and focus tables in the inner tab handlers.
    ''' </summary>
    Private Sub LBL_SCH_SUP1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBL_SCH_SUP1.Click
        TB_TOP.SelectedIndex = TB_1ST
        ' DoEvents lets the outer tab switch be processed before the inner index is set, because
        ' the inner handler focuses a control that sits on that page. If the inner tab already has
        ' this index, WinForms raises no SelectedIndexChanged, so nothing flashes and focus does
        ' not move.
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM1.SelectedIndex = TB_SUP

    End Sub

    ''' <summary>
    ''' The regulator's normal and failure images jump to the same tab as its label, whichever of
    ''' them is on show.
    ''' </summary>
    Private Sub LBL_SCH_REG1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_REG1_FAIL.Click, LBL_SCH_REG1.Click, IMG_REG1_NORM.Click
        TB_TOP.SelectedIndex = TB_1ST
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM1.SelectedIndex = TB_REG

    End Sub

    Private Sub LBL_SCH_INT1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBL_SCH_INT1.Click
        TB_TOP.SelectedIndex = TB_1ST
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM1.SelectedIndex = TB_INT

    End Sub

    Private Sub LBL_SCH_RLF1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_RLF1_OPEN.Click, IMG_RLF1_NORM.Click, LBL_SCH_RLF1.Click
        TB_TOP.SelectedIndex = TB_1ST
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM1.SelectedIndex = TB_RLF

    End Sub

    Private Sub LBL_SCH_STK1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBL_SCH_STK1.Click
        TB_TOP.SelectedIndex = TB_1ST
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM1.SelectedIndex = TB_STK

    End Sub

    Private Sub LBL_SCH_SUP2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBL_SCH_SUP2.Click
        TB_TOP.SelectedIndex = TB_2ND
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM2.SelectedIndex = TB_SUP

    End Sub

    Private Sub LBL_SCH_REG2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_REG2_FAIL.Click, IMG_REG2_NORM.Click, LBL_SCH_REG2.Click
        TB_TOP.SelectedIndex = TB_2ND
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM2.SelectedIndex = TB_REG

    End Sub

    Private Sub LBL_SCH_INT2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBL_SCH_INT2.Click
        TB_TOP.SelectedIndex = TB_2ND
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM2.SelectedIndex = TB_INT

    End Sub

    Private Sub LBL_SCH_RLF2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_RLF2_OPEN.Click, LBL_SCH_RLF2.Click, IMG_RLF2_NORM.Click
        TB_TOP.SelectedIndex = TB_2ND
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM2.SelectedIndex = TB_RLF

    End Sub

    Private Sub LBL_SCH_STK2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBL_SCH_STK2.Click
        TB_TOP.SelectedIndex = TB_2ND
        System.Windows.Forms.Application.DoEvents()
        TB_BOTTOM2.SelectedIndex = TB_STK

    End Sub

    ''' <summary>
    ''' The outlet has no inner tab control, so only the outer tab changes, and no part flashes or
    ''' gets focus.
    ''' </summary>
    Private Sub LBL_SCH_OUT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBL_SCH_OUT.Click
        TB_TOP.SelectedIndex = TB_OUT

    End Sub
    ''' <summary>
    ''' Each tick inverts TMR_OBJ's visibility, so one full blink takes two timer intervals. Because
    ''' On Error Resume Next is active, a tick with TMR_OBJ still Nothing skips the Visible
    ''' assignment but still flips the phase.
    ''' </summary>
    Private Sub TMR_0_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TMR_0.Tick
        On Error Resume Next
        ' Under Option Strict Off, any nonzero Short counts as True here.
        If TMR_CNT(0) Then
            TMR_OBJ.Visible = False
            TMR_CNT(0) = 0
        Else
            TMR_OBJ.Visible = True
            TMR_CNT(0) = 1
        End If
        ' DoEvents makes the visibility change appear at once rather than after later queued work.
        System.Windows.Forms.Application.DoEvents()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Alternates only the captions of flagged pages on all three tab controls. Example: with
    ''' TB_1ST_BAD(2)=1 and TMR_CNT(1)=0, page 2 of TB_BOTTOM1 reads "***Error***" after this tick
    ''' and gets TB_1ST_CAP(2) back on the next tick.
    ''' </summary>
    Private Sub TMR_1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TMR_1.Tick
        On Error Resume Next
        Dim X As Short
        ' Restore phase: flagged pages get their saved captions back, and unflagged pages are
        ' never touched.
        If TMR_CNT(1) Then
            For X = 0 To TB_TOP.TabPages.Count - 1
                If TB_TOP_BAD(X) Then
                    TB_TOP.TabPages(X).Text = TB_TOP_CAP(X)
                End If
            Next X
            For X = 0 To TB_BOTTOM1.TabPages.Count - 1
                If TB_1ST_BAD(X) Then
                    TB_BOTTOM1.TabPages(X).Text = TB_1ST_CAP(X)
                End If
            Next X
            For X = 0 To TB_BOTTOM2.TabPages.Count - 1
                If TB_2ND_BAD(X) Then
                    TB_BOTTOM2.TabPages(X).Text = TB_2ND_CAP(X)
                End If
            Next X
            TMR_CNT(1) = 0
        Else
            ' Error phase: the same fixed text goes on every flagged page, which is why the real
            ' captions must be kept in the CAP arrays.
            For X = 0 To TB_TOP.TabPages.Count - 1
                If TB_TOP_BAD(X) Then
                    TB_TOP.TabPages(X).Text = "***Error***"
                End If
            Next X
            For X = 0 To TB_BOTTOM1.TabPages.Count - 1
                If TB_1ST_BAD(X) Then
                    TB_BOTTOM1.TabPages(X).Text = "***Error***"
                End If
            Next X
            For X = 0 To TB_BOTTOM2.TabPages.Count - 1
                If TB_2ND_BAD(X) Then
                    TB_BOTTOM2.TabPages(X).Text = "***Error***"
                End If
            Next X
            TMR_CNT(1) = 1
        End If
        System.Windows.Forms.Application.DoEvents()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Runs both after schematic jumps and after direct tab clicks. It resets TMR_0, optionally
    ''' picks a new part to flash, and then moves focus to the page's first input.
    ''' </summary>
    Private Sub TB_BOTTOM1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB_BOTTOM1.SelectedIndexChanged
        On Error Resume Next
        ' Reset_Tmr(0) runs while TMR_OBJ still refers to the previously flashed part, before a
        ' new one is assigned below.
        Reset_Tmr(0)
        ' Flashing happens only when PREF(4) is nonzero. Focus still moves to the page's first
        ' input either way.
        If PREF(PREF_IDX_FLASH_SCHEMATIC) Then
            Select Case TB_BOTTOM1.SelectedIndex
                Case 0 : TMR_OBJ = LN_SUP1_GRAY
                Case 1 : TMR_OBJ = IMG_REG1_GRAY
                Case 2 : TMR_OBJ = LN_INT1_GRAY
                Case 3 : TMR_OBJ = IMG_RLF1_GRAY
                Case 4 : TMR_OBJ = LN_STK1_GRAY
                ' An index outside 0–4, such as -1 when no page is selected, jumps to L0 without
                ' enabling TMR_0, so nothing blinks.
                Case Else : GoTo L0
            End Select
            TMR_0.Enabled = True
        End If
' Normal error handling is restored here, so a failure in the focus calls below is not swallowed.
L0:     On Error GoTo 0
        ' Example: selecting index 3 blinks IMG_RLF1_GRAY (when PREF(4) is set) and puts focus on
        ' DAT_LST_RLF1, the valve list.
        Select Case TB_BOTTOM1.SelectedIndex
            Case 0 : DAT_EFF_SUP1.Focus()
            Case 1 : DAT_LST_REG1.Focus()
            Case 2 : DAT_EFF_INT1.Focus()
            Case 3 : DAT_LST_RLF1.Focus()
            Case 4 : DAT_EFF_STK1.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Second-run twin of the TB_BOTTOM1 handler, mapping to the *2 overlays and inputs.
    ''' </summary>
    Private Sub TB_BOTTOM2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB_BOTTOM2.SelectedIndexChanged
        On Error Resume Next
        Reset_Tmr(0)
        If PREF(PREF_IDX_FLASH_SCHEMATIC) Then
            Select Case TB_BOTTOM2.SelectedIndex
                Case 0 : TMR_OBJ = LN_SUP2_GRAY
                Case 1 : TMR_OBJ = IMG_REG2_GRAY
                Case 2 : TMR_OBJ = LN_INT2_GRAY
                Case 3 : TMR_OBJ = IMG_RLF2_GRAY
                Case 4 : TMR_OBJ = LN_STK2_GRAY
                Case Else : GoTo L0
            End Select
            TMR_0.Enabled = True
        End If
L0:     On Error GoTo 0
        Select Case TB_BOTTOM2.SelectedIndex
            ' Index 0 has no focus target here, so the focus stays where it was.
            Case 0
            Case 1 : DAT_LST_REG2.Focus()
            Case 2 : DAT_EFF_INT2.Focus()
            Case 3 : DAT_LST_RLF2.Focus()
            Case 4 : DAT_QOUTP_STK2.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Shared by the normal and failure option buttons of both regulators. Form_Key_Press_Clear
    ''' returns a key code, and 13 is the Enter character, so only Enter triggers CK_Calc.
    ''' </summary>
    Private Sub OPT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_NORM_REG1.KeyPress, OPT_FAIL_REG1.KeyPress, OPT_NORM_REG2.KeyPress, OPT_FAIL_REG2.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' Gives the listed fields one common background, passing the same colour value through
    ''' Set_VB_Color each time.
    ''' </summary>
    Private Sub Set_Color()

        ' Inputs such as DAT_EFF_*, DAT_QOUTP_STK2 and the DAT_LST_ valve combos are not in this
        ' list. Only the fields named here share the colour, and a field left out keeps its
        ' designer background.
        DAT_OUTP_SUP1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_SUP1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXVEL_SUP1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_REG1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_REG1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_REG1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_INT1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_INT1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_INT1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXVEL_INT1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_RLF1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_RLF1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_RLF1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OP_RLF1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_STK1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_STK1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXVEL_STK1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_SUP1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_STK1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_SUP2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_SUP2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXVEL_SUP2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_REG2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_REG2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_REG2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_INT2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_INT2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_INT2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXVEL_INT2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_RLF2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_RLF2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_RLF2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OP_RLF2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_STK2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_STK2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXVEL_STK2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_SUP2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_STK2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INP_DOWN.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_Q_DOWN.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUTP_DOWN.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_MAXVEL_DOWN.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_REG1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_RLFV1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_UP1_MAXA.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_UP1_MAXC.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_UP1_MAOP.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INT1_MAXA.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INT1_MAXC.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INT1_MAOP.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_UP2_MAXA.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_UP2_MAXC.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_UP2_MAOP.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INT2_MAXA.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INT2_MAXC.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_INT2_MAOP.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUT_MAXA.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUT_MAXC.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_OUT_MAOP.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_REG2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_RLFV2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_CFACT_REG1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_CFACT_REG2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_FACT_RLF2.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_FACTOR_RLF1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_WFACT_REG1.BackColor = Set_VB_Color(CALC_COLOR)
        DAT_WFACT_REG2.BackColor = Set_VB_Color(CALC_COLOR)

    End Sub
End Class
