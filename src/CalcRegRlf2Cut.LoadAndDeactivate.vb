Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires when the window loses focus and copies the visible entries into SHARED_STA_DATA as
    ''' text, and it also records this window as SHARED_FORM with form number 47.
    ''' </summary>
    Private Sub CalcRegRlf2Cut_Deactivate(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK Then Exit Sub
        ' The copy only happens when PREF(2) is nonzero.
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me

        ' Clear_Share is called with the style that Load set on APPFORM(FORMNO), and it runs before
        ' any field below is written.
        Call Clear_Share(APPFORM(FORMNO).STYLE)

        Dim I As Short

        With SHARED_STA_DATA
            ' This window always writes station type 2.
            .STA_TYPE = 2
            .E_UP = DAT_EFF_SUP1.Text
            .EUS = UNIT_LST_EUS_SUP1.Text
            .EQ_UP = DAT_LST_EQN_SUP1.Text
            .P1_MIN = DAT_MINP_SUP1.Text
            .P1_MAX = DAT_MAXP_SUP1.Text
            .PUS = UNIT_LST_PUS_SUP1.Text
            .Z1 = DAT_ELEV_SUP1.Text
            .ZUS = UNIT_LST_ZUS_SUP1.Text
            ' This field comes from GP, not from a control on the window.
            .PA_METHOD = GP.PATM_METHOD
            .T1 = DAT_TEMP_SUP1.Text
            .TUS = UNIT_LST_TUS_SUP1.Text
            .VELUS = UNIT_LST_VELUS.Text

            ' Element 0 holds the item count as text and elements 1 to N hold the items in list
            ' order: three items give "3" in element 0 and items 0 to 2 in elements 1 to 3. An
            ' empty list writes "0" and the loop does not run. The same layout is used for
            ' COMP_INT, COMP_STK and COMP_OUT.
            .COMP_UP(0) = VB.Format(COMP_SUP1.Items.Count)

            For I = 1 To COMP_SUP1.Items.Count
                .COMP_UP(I) = COMP_SUP1.Items.Item(I - 1).ToString
            Next I

            ' The upstream device fields take the first regulator's code, set point and pressure
            ' unit.
            .DEV_CODE_UP = DAT_LST_REG1.Text
            .SET_P_UP = DAT_SETP_REG1.Text
            .SET_PUS_UP = UNIT_LST_PUS_REG1.Text

            .COMP_INT(0) = VB.Format(COMP_INT1.Items.Count)

            For I = 1 To COMP_INT1.Items.Count
                .COMP_INT(I) = COMP_INT1.Items.Item(I - 1).ToString
            Next I

            .E_INT = DAT_EFF_INT1.Text
            .EQ_INT = DAT_LST_EQN_INT1.Text

            ' The downstream device fields take the first relief valve's code, area unit, set
            ' point, pressure unit, build-up and valve count.
            .DEV_CODE_DN = DAT_LST_RLF1.Text
            .DEV_DN_AUS = UNIT_LST_AUS_RLF1.Text
            .SET_P_DN = DAT_SETP_RLF1.Text
            .SET_PUS_DN = UNIT_LST_PUS_RLF1.Text
            .DEV_DN_BUILD_UP = DAT_BUILD_RLF1.Text
            .DEV_DN_CNT = DAT_LST_NO_RLF1.Text

            .COMP_STK(0) = VB.Format(COMP_STK1.Items.Count)

            For I = 1 To COMP_STK1.Items.Count
                .COMP_STK(I) = COMP_STK1.Items.Item(I - 1).ToString
            Next I

            .E_STK = DAT_EFF_STK1.Text
            .EQ_STK = DAT_LST_EQN_STK1.Text

            ' When the atmospheric box is checked, P_STK is not written here, so it keeps whatever
            ' value it held after Clear_Share.
            If CK_ATMP_STK1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                .P_STK = DAT_QOUTP_STK1.Text
            End If

            .COMP_OUT(0) = VB.Format(COMP_OUTLET.Items.Count)

            For I = 1 To COMP_OUTLET.Items.Count
                .COMP_OUT(I) = COMP_OUTLET.Items.Item(I - 1).ToString
            Next I

            .Q_MIN = DAT_MINQ_DOWN.Text
            .Q_MAX = DAT_MAXQ_DOWN.Text
            .QUS = UNIT_LST_QUS.Text

            ' The three MAOP fields come from the supply, intermediate and outlet text boxes.
            .MAOP_UP = DAT_UP_SUP1.Text
            .MAOP_INT = DAT_INT1.Text
            .MAOP_OUT = DAT_OUTLET.Text
        End With
    End Sub

    ''' <summary>
    ''' Load resets the flags, records the tab captions, fills every unit, equation, device and mode
    ''' list, applies the saved settings and colours, and finally selects the stored top tab.
    ''' </summary>
    Private Sub CalcRegRlf2Cut_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Dim X As Short

        CALC_OK = 0
        ' BASE_BLOCK is a value shared outside this window and is set to 1 at the start of Load.
        BASE_BLOCK = 1
        FORM_LOADING = 1
        CALC_DONE = 0

        ' The ampersand before the l makes Alt+L the access key for the button.
        CMD_CALC.Text = "*** Ca&lculate ***"
        ' Both intervals are in milliseconds: 400 for TMR_0 and 800 for TMR_1.
        TMR_0.Interval = 400
        TMR_1.Interval = 800

        ' ReDim with a count gives count + 1 elements, so four top pages give indices 0 to 4. All
        ' six arrays are sized from TB_TOP, not from the tab control they describe.
        ReDim TB_TOP_CAP(TB_TOP.TabPages.Count)
        ReDim TB_TOP_BAD(TB_TOP.TabPages.Count)
        ReDim TB_1ST_CAP(TB_TOP.TabPages.Count)
        ReDim TB_1ST_BAD(TB_TOP.TabPages.Count)
        ReDim TB_2ND_CAP(TB_TOP.TabPages.Count)
        ReDim TB_2ND_BAD(TB_TOP.TabPages.Count)

        For X = 0 To TB_TOP.TabPages.Count - 1
            TB_TOP_CAP(X) = TB_TOP.TabPages.Item(X).Text
            TB_TOP_BAD(X) = 0
        Next X
        ' These loops take their bounds from each bottom tab control's own page count but index
        ' arrays sized from TB_TOP. Each bottom control may therefore have at most one page more
        ' than TB_TOP.
        For X = 0 To TB_BOTTOM1.TabPages.Count - 1
            TB_1ST_CAP(X) = TB_BOTTOM1.TabPages.Item(X).Text
            TB_1ST_BAD(X) = 0
        Next X
        For X = 0 To TB_BOTTOM2.TabPages.Count - 1
            TB_2ND_CAP(X) = TB_BOTTOM2.TabPages.Item(X).Text
            TB_2ND_BAD(X) = 0
        Next X


        ' FORMNO is the same form number used for APPFORM and SHARED_FORMNO elsewhere in this
        ' class.
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Call Enable_Help_CMD(Me.Name, CMD_HELP)

        ' Deactivate later passes this style value to Clear_Share.
        APPFORM(FORMNO).STYLE = 2
        OK_A_LIST = 0

        ' Each unit list is filled from its own unit-group code; the supply, both regulators and
        ' both relief valves all share the "PUS" pressure group.
        Call Make_List_Units(UNIT_LST_EUS_SUP1, "EUS", True)
        Call Make_List_Units(UNIT_LST_PUS_SUP1, "PUS", True)
        Call Make_List_Units(UNIT_LST_ZUS_SUP1, "LUS", True)
        Call Make_List_Units(UNIT_LST_TUS_SUP1, "TUS", True)
        Call Make_List_Units(UNIT_LST_PUS_REG1, "PUS", True)
        Call Make_List_Units(UNIT_LST_PUS_RLF1, "PUS", True)
        Call Make_List_Units(UNIT_LST_PUS_REG2, "PUS", True)
        Call Make_List_Units(UNIT_LST_PUS_RLF2, "PUS", True)
        Call Make_List_Units(UNIT_LST_QUS, "QUS", True)


        ' The four flow-equation lists are filled from "EQ", and both relief-count lists are
        ' filled from "1TO2".
        Call Make_List("EQ", DAT_LST_EQN_SUP1, True)
        Call Make_List("1TO2", DAT_LST_NO_RLF1, True)
        Call Make_List("EQ", DAT_LST_EQN_STK1, True)
        Call Make_List("EQ", DAT_LST_EQN_INT2, True)
        Call Make_List("1TO2", DAT_LST_NO_RLF2, True)
        Call Make_List("EQ", DAT_LST_EQN_INT1, True)

        Call Make_List("REGCODE", LST_CODE, True)

        ' Regulator and relief device lists are built through Make_List_Prop rather than
        ' Make_List.
        Call Make_List_Prop(DAT_LST_REG1, "REG", True)
        Call Make_List_Prop(DAT_LST_REG2, "REG", True)
        Call Make_List_Prop(DAT_LST_RLF1, "RLF", True)
        Call Make_List_Prop(DAT_LST_RLF2, "RLF", True)

        Call Make_List_Units(UNIT_LST_VELUS, "VELUS", True)
        Call Make_List_Units(UNIT_LST_AUS_RLF1, "AUS", True)
        Call Make_List_Units(UNIT_LST_AUS_RLF2, "AUS", True)


        ' The number passed to each LISTITEM does not follow the display order. For example, the
        ' "Normal" entry sits at index 4 but carries 2, so code must read the item's number rather
        ' than its position.
        With LST_MODE
            .Items.Clear()

            .Items.Add(New LISTITEM("Failed Single - Each Regulator Fails Individually", 0))
            .Items.Add(New LISTITEM("Failed Double - Both Regulators Fail Simultaneously", 1))
            .Items.Add(New LISTITEM("Failed Upstream - Upstream Failure, Downstream Normal Operation", 3))
            .Items.Add(New LISTITEM("Failed Downstream - Upstream Normal Operation, Downstream Failure", 4))
            .Items.Add(New LISTITEM("Normal - Both Regulators Operating Normally", 2))
            .Items.Add(New LISTITEM("Normal Maximum - Maximum Normal Station Capacity", 5))
        End With

        ' These three format strings are set before Form_Initialize and Set_Color run.
        DEC(40).FORMAT_STR = Set_Dec(3)
        DEC(44).FORMAT_STR = Set_Dec(3)
        DEC(35).FORMAT_STR = Set_Dec(2)

        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        Call Set_Color()

        ' Only STA_TEXT 1 relabels these five captions; any other value leaves the designer text
        ' in place.
        Select Case STA_TEXT
            Case 1
                LBL_DIST_ID.Text = "Crew Location:"
                LBL_REV_DATE.Text = "Prev Rev Date:"
                LBL_NEXT_REV.Text = "Next Rev Date:"
                LBL_LEGAL.Text = "Downstream P Zone:"
                LBL_STA_DESC.Text = "Station Type:"
        End Select

        FIRST_PAINT = CShort(True)
        FORM_LOADING = 0
        OK_A_LIST = 1
        ' The top tab is selected last, after FORM_LOADING is cleared and the lists are marked
        ' ready, using the index stored in APPFORM(FORMNO).TAB_IDX.
        TB_TOP.SelectedIndex = APPFORM(FORMNO).TAB_IDX

    End Sub


End Class
