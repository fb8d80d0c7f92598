Option Strict Off
Option Explicit On
Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Line shapes that draw the station's piping layout. Power Packs shapes are not controls, so
    ''' each one is painted only while it sits inside one of the ShapeContainer fields below. The
    ''' LN_ and LINE_ prefixes are mixed across the stage-one and stage-two segments, so search for
    ''' both prefixes when renaming a segment or looking one up by name.
    ''' </summary>
    Private WithEvents LN_OUTLET As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_INT2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SUPPLY2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_INT1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SUPPLY1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_STACK1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_STACK2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_GEN2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_GEN1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_SUP1_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_SUP1_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_REG1_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_REG1_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_REG1_3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_INT1_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' Relief-valve segments of stage one, with LN_RLF2_1 and LN_RLF2_2 as the stage-two
    ''' counterparts further down.
    ''' </summary>
    Private WithEvents LN_RLF1_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_RLF1_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_STK1_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_STK1_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_SUP2_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_SUP2_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_REG2_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_REG2_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_REG2_3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_INT2_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_INT2_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_RLF2_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_RLF2_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_STK2_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_STK2_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_OUT2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LINE_OUT1 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' There are fourteen shape containers in all, with ShapeContainer14 declared apart from the
    ''' rest. A container hosts the shapes drawn on a single parent control, so moving a line onto
    ''' another panel means moving it into that panel's container.
    ''' </summary>
    Private WithEvents ShapeContainer13 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer12 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer11 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer10 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer9 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer8 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer7 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer5 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' Seven gray-named lines that pair by name with the STK2, STK1, OUT, INT2, SUP2, INT1 and SUP1
    ''' segments above. None of the handlers below touches them.
    ''' </summary>
    Private WithEvents LN_STK2_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_STK1_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_OUT_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_INT2_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SUP2_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_INT1_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SUP1_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' Public text boxes for the two regulators and two relief valves. None of them appears in the
    ''' Handles lists below, so typing in them neither clears results nor runs CK_Calc on Enter
    ''' through these handlers.
    ''' </summary>
    Public WithEvents DAT_REG1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_RLFV1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_RLFV2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_REG2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Labels that match DAT_REG1, DAT_RLFV1, DAT_RLFV2 and DAT_REG2, in that order.
    ''' </summary>
    Public WithEvents LBL_REG1 As System.Windows.Forms.Label
    Public WithEvents LBL_RLFV1 As System.Windows.Forms.Label
    Public WithEvents LBL_RLFV2 As System.Windows.Forms.Label
    Public WithEvents LBL_REG2 As System.Windows.Forms.Label
    Private WithEvents ShapeContainer14 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' LST_CODE is absent from the Handles list of DAT_LST_KeyPress, so Enter in this box does not
    ''' start CK_Calc through that handler.
    ''' </summary>
    Public WithEvents LST_CODE As ComboBox
    Public WithEvents LBL_CODE As Label
    Public WithEvents CMD_CON_MEN As Button

    ''' <summary>
    ''' Form_Key_Press_Clear sees the key event first, and only its returned value decides what
    ''' happens. A return of 13, the carriage-return code that Enter produces, runs CK_Calc. Any
    ''' other value ends the handler with no calculation.
    ''' </summary>
    Private Sub CK_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_ATMP_STK1.KeyPress, CK_ATMP_STK2.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' All seven composition lists share this handler. eventSender is passed on so Comp_Edit
    ''' receives the list that was double-clicked, and the two remaining arguments are fixed at 1
    ''' for every list.
    ''' </summary>
    Private Sub Comp_DoubleClick(eventSender As Object, eventArgs As System.EventArgs) Handles COMP_SUP1.DoubleClick, COMP_INT1.DoubleClick, COMP_STK1.DoubleClick, COMP_SUP2.DoubleClick, COMP_INT2.DoubleClick, COMP_STK2.DoubleClick, COMP_OUTLET.DoubleClick
        ' Only a return of exactly 0 clears the form. Any other value leaves the current results
        ' on screen, so a finished calculation survives an edit that does not complete.
        If Comp_Edit(eventSender, 1, 1) = 0 Then Clear_Form()
    End Sub

    ''' <summary>
    ''' This applies the same Enter rule to the composition lists. As a result, Enter on a list
    ''' calculates while a double-click on the same list edits it.
    ''' </summary>
    Private Sub Comp_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_SUP1.KeyPress, COMP_INT1.KeyPress, COMP_STK1.KeyPress, COMP_SUP2.KeyPress, COMP_INT2.KeyPress, COMP_STK2.KeyPress, COMP_OUTLET.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Only input boxes are listed: supply efficiency, temperature, elevation and pressure limits,
    ''' regulator and relief setpoints, build-up, stack and downstream flows, and the five fields
    ''' DAT_UP_SUP1 through DAT_OUTLET. Result boxes such as DAT_Q_SUP1 or DAT_OUTP_REG1 are left
    ''' out, so writing calculated values into them does not wipe the results just produced.
    ''' </summary>
    Private Sub DAT_TextChanged(eventSender As Object, eventArgs As System.EventArgs) Handles DAT_EFF_SUP1.TextChanged, DAT_TEMP_SUP1.TextChanged, DAT_ELEV_SUP1.TextChanged, DAT_MAXP_SUP1.TextChanged, DAT_MINP_SUP1.TextChanged, DAT_SETP_REG1.TextChanged, DAT_EFF_INT1.TextChanged, DAT_SETP_RLF1.TextChanged, DAT_BUILD_RLF1.TextChanged, DAT_QOUTP_STK1.TextChanged, DAT_EFF_STK1.TextChanged, DAT_SETP_REG2.TextChanged, DAT_EFF_INT2.TextChanged, DAT_SETP_RLF2.TextChanged, DAT_BUILD_RLF2.TextChanged, DAT_QOUTP_STK2.TextChanged, DAT_MINQ_DOWN.TextChanged, DAT_MAXQ_DOWN.TextChanged, DAT_OUTLET.TextChanged, DAT_INT2.TextChanged, DAT_UP_SUP2.TextChanged, DAT_INT1.TextChanged, DAT_UP_SUP1.TextChanged
        ' TextChanged fires for every character typed or deleted and also whenever code assigns
        ' Text. Loading values into these boxes therefore calls Clear_Form once per box.
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Nearly every text box on the form routes focus here, results and header fields such as
    ''' DAT_STA_ID and DAT_REV_BY included. This keeps the focus behaviour uniform, so a new box
    ''' needs adding to this list to share it.
    ''' </summary>
    Private Sub DAT_Enter(eventSender As Object, eventArgs As System.EventArgs) Handles DAT_PREV_REV.Enter, DAT_STA_ID.Enter, DAT_DIST_ID.Enter, DAT_LEGAL.Enter, DAT_STA_DESC.Enter, DAT_LOC.Enter, DAT_REV_DATE.Enter, DAT_NEXT_REV.Enter, DAT_REV_BY.Enter, DAT_INP_SUP1.Enter, DAT_MAXVEL_SUP1.Enter, DAT_Q_SUP1.Enter, DAT_EFF_SUP1.Enter, DAT_TEMP_SUP1.Enter, DAT_ELEV_SUP1.Enter, DAT_MAXP_SUP1.Enter, DAT_OUTP_SUP1.Enter, DAT_MINP_SUP1.Enter, DAT_CFACT_REG1.Enter, DAT_SETP_REG1.Enter, DAT_WFACT_REG1.Enter, DAT_Q_REG1.Enter, DAT_INP_REG1.Enter, DAT_OUTP_REG1.Enter, DAT_MAXVEL_INT1.Enter, DAT_OUTP_INT1.Enter, DAT_INP_INT1.Enter, DAT_Q_INT1.Enter, DAT_EFF_INT1.Enter, DAT_FACTOR_RLF1.Enter, DAT_OP_RLF1.Enter, DAT_SETP_RLF1.Enter, DAT_INP_RLF1.Enter, DAT_Q_RLF1.Enter, DAT_OUTP_RLF1.Enter, DAT_BUILD_RLF1.Enter, DAT_QOUTP_STK1.Enter, DAT_MAXVEL_STK1.Enter, DAT_INP_STK1.Enter, DAT_Q_STK1.Enter, DAT_EFF_STK1.Enter, DAT_OUTP_STK1.Enter, DAT_OUTP_SUP2.Enter, DAT_Q_SUP2.Enter, DAT_MAXVEL_SUP2.Enter, DAT_INP_SUP2.Enter, DAT_CFACT_REG2.Enter, DAT_SETP_REG2.Enter, DAT_WFACT_REG2.Enter, DAT_Q_REG2.Enter, DAT_INP_REG2.Enter, DAT_OUTP_REG2.Enter, DAT_MAXVEL_INT2.Enter, DAT_OUTP_INT2.Enter, DAT_INP_INT2.Enter, DAT_Q_INT2.Enter, DAT_EFF_INT2.Enter, DAT_FACT_RLF2.Enter, DAT_OP_RLF2.Enter, DAT_SETP_RLF2.Enter, DAT_INP_RLF2.Enter, DAT_Q_RLF2.Enter, DAT_OUTP_RLF2.Enter, DAT_BUILD_RLF2.Enter, DAT_Q_STK2.Enter, DAT_INP_STK2.Enter, DAT_MAXVEL_STK2.Enter, DAT_QOUTP_STK2.Enter, DAT_OUTP_STK2.Enter, DAT_MAXVEL_DOWN.Enter, DAT_MINQ_DOWN.Enter, DAT_MAXQ_DOWN.Enter, DAT_Q_DOWN.Enter, DAT_INP_DOWN.Enter, DAT_OUTP_DOWN.Enter, DAT_OUT_MAOP.Enter, DAT_OUT_MAXC.Enter, DAT_OUT_MAXA.Enter, DAT_OUTLET.Enter, DAT_UP2_MAOP.Enter, DAT_INT2_MAOP.Enter, DAT_UP2_MAXC.Enter, DAT_INT2_MAXC.Enter, DAT_UP2_MAXA.Enter, DAT_INT2_MAXA.Enter, DAT_INT2.Enter, DAT_UP_SUP2.Enter, DAT_UP1_MAOP.Enter, DAT_INT1_MAOP.Enter, DAT_UP1_MAXC.Enter, DAT_INT1_MAXC.Enter, DAT_UP1_MAXA.Enter, DAT_INT1_MAXA.Enter, DAT_INT1.Enter, DAT_UP_SUP1.Enter
        ' The extra parentheses turn eventSender into an expression. If Form_Got_Focus takes its
        ' parameter ByRef, it receives a temporary copy and cannot replace this handler's
        ' variable.
        Form_Got_Focus((eventSender))
    End Sub

    ''' <summary>
    ''' Same set of text boxes as DAT_Enter, so Enter in any of them, result and header boxes
    ''' included, runs the full calculation.
    ''' </summary>
    Private Sub DAT_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PREV_REV.KeyPress, DAT_STA_ID.KeyPress, DAT_DIST_ID.KeyPress, DAT_LEGAL.KeyPress, DAT_STA_DESC.KeyPress, DAT_LOC.KeyPress, DAT_REV_DATE.KeyPress, DAT_NEXT_REV.KeyPress, DAT_REV_BY.KeyPress, DAT_INP_SUP1.KeyPress, DAT_MAXVEL_SUP1.KeyPress, DAT_Q_SUP1.KeyPress, DAT_EFF_SUP1.KeyPress, DAT_TEMP_SUP1.KeyPress, DAT_ELEV_SUP1.KeyPress, DAT_MAXP_SUP1.KeyPress, DAT_OUTP_SUP1.KeyPress, DAT_MINP_SUP1.KeyPress, DAT_CFACT_REG1.KeyPress, DAT_SETP_REG1.KeyPress, DAT_WFACT_REG1.KeyPress, DAT_Q_REG1.KeyPress, DAT_INP_REG1.KeyPress, DAT_OUTP_REG1.KeyPress, DAT_MAXVEL_INT1.KeyPress, DAT_OUTP_INT1.KeyPress, DAT_INP_INT1.KeyPress, DAT_Q_INT1.KeyPress, DAT_EFF_INT1.KeyPress, DAT_FACTOR_RLF1.KeyPress, DAT_OP_RLF1.KeyPress, DAT_SETP_RLF1.KeyPress, DAT_INP_RLF1.KeyPress, DAT_Q_RLF1.KeyPress, DAT_OUTP_RLF1.KeyPress, DAT_BUILD_RLF1.KeyPress, DAT_QOUTP_STK1.KeyPress, DAT_MAXVEL_STK1.KeyPress, DAT_INP_STK1.KeyPress, DAT_Q_STK1.KeyPress, DAT_EFF_STK1.KeyPress, DAT_OUTP_STK1.KeyPress, DAT_OUTP_SUP2.KeyPress, DAT_Q_SUP2.KeyPress, DAT_MAXVEL_SUP2.KeyPress, DAT_INP_SUP2.KeyPress, DAT_CFACT_REG2.KeyPress, DAT_SETP_REG2.KeyPress, DAT_WFACT_REG2.KeyPress, DAT_Q_REG2.KeyPress, DAT_INP_REG2.KeyPress, DAT_OUTP_REG2.KeyPress, DAT_MAXVEL_INT2.KeyPress, DAT_OUTP_INT2.KeyPress, DAT_INP_INT2.KeyPress, DAT_Q_INT2.KeyPress, DAT_EFF_INT2.KeyPress, DAT_FACT_RLF2.KeyPress, DAT_OP_RLF2.KeyPress, DAT_SETP_RLF2.KeyPress, DAT_INP_RLF2.KeyPress, DAT_Q_RLF2.KeyPress, DAT_OUTP_RLF2.KeyPress, DAT_BUILD_RLF2.KeyPress, DAT_Q_STK2.KeyPress, DAT_INP_STK2.KeyPress, DAT_MAXVEL_STK2.KeyPress, DAT_QOUTP_STK2.KeyPress, DAT_OUTP_STK2.KeyPress, DAT_MAXVEL_DOWN.KeyPress, DAT_MINQ_DOWN.KeyPress, DAT_MAXQ_DOWN.KeyPress, DAT_Q_DOWN.KeyPress, DAT_INP_DOWN.KeyPress, DAT_OUTP_DOWN.KeyPress, DAT_OUT_MAOP.KeyPress, DAT_OUT_MAXC.KeyPress, DAT_OUT_MAXA.KeyPress, DAT_OUTLET.KeyPress, DAT_UP2_MAOP.KeyPress, DAT_INT2_MAOP.KeyPress, DAT_UP2_MAXC.KeyPress, DAT_INT2_MAXC.KeyPress, DAT_UP2_MAXA.KeyPress, DAT_INT2_MAXA.KeyPress, DAT_INT2.KeyPress, DAT_UP_SUP2.KeyPress, DAT_UP1_MAOP.KeyPress, DAT_INT1_MAOP.KeyPress, DAT_UP1_MAXC.KeyPress, DAT_INT1_MAXC.KeyPress, DAT_UP1_MAXA.KeyPress, DAT_INT1_MAXA.KeyPress, DAT_INT1.KeyPress, DAT_UP_SUP1.KeyPress
        ' Form_Key_Press_Clear is called for every key, not only Enter, so whatever it does to
        ' other keys applies across all of these boxes.
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Covers LST_MODE and the equation, regulator and relief lists of both stages. LST_CODE is not
    ''' among them.
    ''' </summary>
    Private Sub DAT_LST_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_MODE.KeyPress, DAT_LST_EQN_SUP1.KeyPress, DAT_LST_REG1.KeyPress, DAT_LST_EQN_INT1.KeyPress, DAT_LST_NO_RLF1.KeyPress, DAT_LST_RLF1.KeyPress, DAT_LST_EQN_STK1.KeyPress, DAT_LST_REG2.KeyPress, DAT_LST_EQN_INT2.KeyPress, DAT_LST_NO_RLF2.KeyPress, DAT_LST_RLF2.KeyPress
        ' The body is identical to the other three KeyPress handlers; only the Handles list
        ' differs. A change to the Enter rule must therefore be made in all four places.
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

End Class
