Partial Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each CMD_BACKn handler only steps TAB one page back; the handlers differ just in which
    ''' page's button raises them.
    ''' </summary>
    Private Sub CMD_BACK2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK2.Click
        TAB.SelectedIndex = TAB.SelectedIndex - 1
    End Sub
    Private Sub CMD_BACK3_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK3.Click
        TAB.SelectedIndex = TAB.SelectedIndex - 1
    End Sub
    Private Sub CMD_BACK4_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK4.Click
        TAB.SelectedIndex = TAB.SelectedIndex - 1
    End Sub
    Private Sub CMD_BACK5_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK5.Click
        TAB.SelectedIndex = TAB.SelectedIndex - 1
    End Sub
    Private Sub CMD_BACK6_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK6.Click
        TAB.SelectedIndex = TAB.SelectedIndex - 1
    End Sub
    Private Sub CMD_BACK7_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK7.Click
        TAB.SelectedIndex = TAB.SelectedIndex - 1
    End Sub
    Private Sub CMD_BACK8_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK8.Click
        TAB.SelectedIndex = TAB.SelectedIndex - 1
    End Sub
    ''' <summary>
    ''' The last page's back button first calls Hide_Edit(1), the same call the Return key makes in
    ''' EDIT_DAT_KeyPress (Escape uses Hide_Edit(0)), so an open grid editor is closed before the
    ''' page changes.
    ''' </summary>
    Private Sub CMD_BACK9_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK9.Click

        Hide_Edit(1)
        TAB.SelectedIndex = TAB.SelectedIndex - 1
    End Sub
    ''' <summary>
    ''' The last page's Next button wraps round to page 0 instead of advancing.
    ''' </summary>
    Private Sub CMD_NEXT9_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT9.Click

        Hide_Edit(1)
        TAB.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Shows the rated valve factor of the chosen regulator, with the pair of fields picked by
    ''' LST_MODE. Only item data 1 reads EQ_F/CG_F; modes 0, 2 and 3 all read EQ_C/CG_C. For
    ''' example, mode 3 with EQ_C = 9 shows "N/A", and with EQ_C = 2 shows CG_C in the DEC(40)
    ''' format.
    ''' </summary>
    Private Sub DAT_LST_REG_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles DAT_LST_REG.SelectedIndexChanged

        ' An item data of 0 or less means no property entry, so PROP.REG is never indexed and the
        ' box shows "*Not Found*".
        Dim INDEX As long = Get_List_Itemdata(DAT_LST_REG)
        If INDEX > 0 then
            Select Case Get_List_Itemdata(LST_MODE)

                Case 1      'Failed

                    'Controlling or wide open CG factor

                    If FNCT_PROP.REG(INDEX).EQ_F = 9 then
                        DAT_CGRATE.Text = "N/A"
                    Else
                        DAT_CGRATE.Text = Format(FNCT_PROP.REG(INDEX).CG_F, DEC(40).FORMAT_STR)
                    End if

                Case Else   'Normal

                    'Controlling or wide open CG factor

                    If FNCT_PROP.REG(INDEX).EQ_C = 9 then
                        DAT_CGRATE.Text = "N/A"
                    Else
                        DAT_CGRATE.Text = Format(FNCT_PROP.REG(INDEX).CG_C, DEC(40).FORMAT_STR)
                    End if

            End Select

        Else
            DAT_CGRATE.Text = "*Not Found*"
        End if

        ' Any new selection resets CALC_OK and clears the form, so earlier results no longer sit
        ' beside changed inputs.
        CALC_OK = 0
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Relief valves whose EQ is 12, 13 or 14 use the area unit list and their A value. Every other
    ''' EQ hides and disables UNIT_LST_AUS and shows CV in the DEC(40) format.
    ''' </summary>
    Private Sub DAT_LST_RLF_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles DAT_LST_RLF.SelectedIndexChanged

        Dim UN As String = ""
        Dim INDEX As long = Get_List_Itemdata(DAT_LST_RLF)

        If INDEX > 0 then
            With FNCT_PROP.RLF(INDEX)
                Select Case .EQ
                    Case 12, 13, 14 'Varible Orifice

                        ' Once the area list is enabled, its own handler is called directly with a
                        ' fresh EventArgs and this branch writes nothing to DAT_CG_RLF. Only when
                        ' the list is still disabled is the unit set from the valve's AUS through
                        ' Map_Rlf_Table_Aus and A shown in the DEC(44) format.
                        If UNIT_LST_AUS.Enabled = True Then
                            UNIT_LST_AUS_SelectedIndexChanged(UNIT_LST_AUS, New System.EventArgs())

                        Else

                            UN = Map_Rlf_Table_Aus(MakeStr(.AUS))

                            Set_List(UNIT_LST_AUS, UN)

                            'CG from the relief valve

                            DAT_CG_RLF.Text = Format(.A, DEC(44).FORMAT_STR)

                            'Enable the proper box(es)

                            UNIT_LST_AUS.Visible = True
                            UNIT_LST_AUS.Enabled = True
                        End if
                    Case Else
                        UNIT_LST_AUS.Visible = false
                        UNIT_LST_AUS.Enabled = false

                        DAT_CG_RLF.Text = Format(.CV, DEC(40).FORMAT_STR)

                End Select
            End With
        Else
            DAT_CG_RLF.Text = "*Not Found*"

        End if

        ' A relief valve change invalidates results the same way a regulator change does.
        CALC_OK = 0
        Clear_Form()

    End Sub
    ''' <summary>
    ''' The diagram pictures and labels jump to fixed page indexes: regulator 2, intermediate 3,
    ''' relief 4, stack 5, outlet 6, supply 1. If the pages are reordered, these numbers must change
    ''' with them.
    ''' </summary>
    Private Sub IMG_REGNORM_Click(sender As System.Object, e As System.EventArgs) Handles IMG_REGNORM.Click, IMG_REGFAIL.Click

        TAB.SelectedIndex = 2
    End Sub
    Private Sub IMG_RLFCLOSED_Click(sender As System.Object, e As System.EventArgs) Handles IMG_RLFOPEN.Click, IMG_RLFCLOSED.Click

        TAB.SelectedIndex = 4
    End Sub
    Private Sub LBL_SUPPLY_Click(sender As System.Object, e As System.EventArgs) Handles LBL_SUPPLY.Click

        TAB.SelectedIndex = 1
    End Sub
    Private Sub LBL_REG_Click(sender As System.Object, e As System.EventArgs) Handles LBL_REG.Click

        TAB.SelectedIndex = 2
    End Sub
    Private Sub LBL_INT_Click(sender As System.Object, e As System.EventArgs) Handles LBL_INT.Click

        TAB.SelectedIndex = 3
    End Sub
    Private Sub LBL_OUTLET_Click(sender As System.Object, e As System.EventArgs) Handles LBL_OUTLET.Click

        TAB.SelectedIndex = 6
    End Sub
    Private Sub LBL_RLF_Click(sender As System.Object, e As System.EventArgs) Handles LBL_RLF.Click

        TAB.SelectedIndex = 4
    End Sub
    Private Sub LBL_STACK_Click(sender As System.Object, e As System.EventArgs) Handles LBL_STACK.Click

        TAB.SelectedIndex = 5
    End Sub
    ''' <summary>
    ''' Despite its name, this handler serves LST_MODE. Only item data 1 draws the failed diagram:
    ''' red intermediate and stack lines, a yellow outlet line, and the failed or open pictures.
    ''' Modes 0, 2 and 3 all get the normal colours and captions.
    ''' </summary>
    Private Sub LST_STYLE_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LST_MODE.SelectedIndexChanged

        Select Case Get_List_Itemdata(LST_MODE)

            Case 1  'Failed
                LBL_CGRATE.Text = "Wide-Open Valve Factor:"

                LN_SUPPLY.BorderColor = Set_VB_Color(RED)
                LN_INT.BorderColor = Set_VB_Color(RED)
                LN_OUT.BorderColor = Set_VB_Color(YELLOW)
                LN_STACK.BorderColor = Set_VB_Color(RED)

                IMG_REGFAIL.Visible = True
                IMG_REGNORM.Visible = false

                IMG_RLFOPEN.Visible = True
                IMG_RLFCLOSED.Visible = False

                LBL_REGCAP.Text = "Failed Regulator:"
                LBL_RLFCAP.Text = "Relief Valve:"

            Case Else       'Normal

                LBL_CGRATE.Text = "Controlling Valve Factor:"

                LN_SUPPLY.BorderColor = Set_VB_Color(RED)
                LN_INT.BorderColor = Set_VB_Color(BLUE)
                LN_OUT.BorderColor = Set_VB_Color(BLUE)
                LN_STACK.BorderColor = Set_VB_Color(GREEN)

                IMG_REGNORM.Visible = True
                IMG_REGFAIL.Visible = false

                IMG_RLFCLOSED.Visible = True
                IMG_RLFOPEN.Visible = False

                LBL_REGCAP.Text = "Maximum Station:"
                LBL_RLFCAP.Text = "Required:"

        End Select

        ' The shown regulator factor depends on the mode (CG_F or CG_C), so the regulator handler
        ' is rerun here. That handler also resets CALC_OK and calls Clear_Form before this
        ' handler's own Clear_Form.
        DAT_LST_REG_SelectedIndexChanged(DAT_LST_REG, New System.EventArgs())

        Clear_Form()
    End Sub
    ''' <summary>
    ''' Blinks the control held in TMR_OBJ by toggling its visibility on each tick, with TMR_CNT(0)
    ''' holding the phase. At the 400 ms interval set in Load, one full on-off cycle takes 800 ms.
    ''' On Error Resume Next skips any error raised inside the tick, such as when TMR_OBJ is
    ''' Nothing.
    ''' </summary>
    Private Sub _TMR_0_Tick(sender As System.Object, e As System.EventArgs) Handles TMR_0.Tick

        On Error Resume Next

        If TMR_CNT(0) Then
            TMR_OBJ.Visible = False
            TMR_CNT(0) = 0
        Else
            TMR_OBJ.Visible = True
            TMR_CNT(0) = 1
        End IF

        ' Processes pending window messages so the visibility change is painted before the handler
        ' returns.
        Application.DoEvents

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Flashes the caption of every page whose TB_BAD entry is nonzero, swapping between the
    ''' caption saved in TB_CAP and "***Error***" every 800 ms. Pages that are not flagged are never
    ''' touched.
    ''' </summary>
    Private Sub _TMR_1_Tick(sender As System.Object, e As System.EventArgs) Handles TMR_1.Tick

        On Error Resume Next

        Dim I As Int16
        ' A nonzero phase restores the saved captions and resets the phase to 0, so the next tick
        ' writes the error text again.
        If TMR_CNT(1) Then
            For I = 0 To TAB.TabPages.Count - 1
                If TB_BAD(I) Then _
                    TAB.TabPages(I).Text = TB_CAP(I)
            Next I
            TMR_CNT(1) = 0
        Else
            For I = 0 To TAB.TabPages.Count - 1
                If TB_BAD(I) Then _
                    TAB.TabPages(I).Text = "***Error***"
            Next I
            TMR_CNT(1) = 1
        End IF

        Application.DoEvents

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' The unit lists only copy the chosen unit text into their caption labels and never convert
    ''' any values.
    ''' </summary>
    Private Sub UNIT_LST_EUS_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles UNIT_LST_EUS.SelectedIndexChanged

        Dim ENG_UNIT As String = UNIT_LST_EUS.Text
        UNITS_EFF_STK.Text = ENG_UNIT
        UNITS_EFF_INT.Text = ENG_UNIT
    End Sub
    Private Sub UNIT_LST_PUS1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged

        Dim ENG_UNIT As String = UNIT_LST_PUS1.Text
        UNITS_PMAX.Text = ENG_UNIT
        UNITS_MAOPUP.Text = ENG_UNIT
        UNITS_MAOPINT.Text = ENG_UNIT
        UNITS_MAOPOUT.Text = ENG_UNIT

        ' GRD_LIMITS units sit in column 4: row 0 takes the flow unit, row 1 the PUS1 pressure
        ' unit and row 2 the PUS2 pressure unit. The grid must already have at least three rows
        ' and five columns when these lists change.
        GRD_LIMITS.Rows(1).Cells(4).Value = UNIT_LST_PUS1.Text
    End Sub
    Private Sub UNIT_LST_PUS2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged

        GRD_LIMITS.Rows(2).Cells(4).Value = UNIT_LST_PUS2.Text
    End Sub
    Private Sub UNIT_LST_QUS_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged

        UNITS_Q_OUT.Text = UNIT_LST_QUS.Text
        GRD_LIMITS.Rows(0).Cells(4).Value = UNIT_LST_QUS.Text
    End Sub
    Private Sub UNIT_LST_PUS3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles UNIT_LST_PUS3.SelectedIndexChanged

        Dim ENG_UNIT As String = UNIT_LST_PUS3.Text
        UNITS_BUILDUP.Text = ENG_UNIT
        UNITS_PVENT.Text = ENG_UNIT
    End Sub
    ''' <summary>
    ''' Inputs are written to an INI file named after the form only when CANCEL_OK is 0. Layout and
    ''' the current page are always saved under slot FORMNO, the slot Load reads through Place_Form
    ''' and APPFORM(FORMNO). BASE_BLOCK is cleared here to pair with the 1 set in Load.
    ''' </summary>
    Private Sub CalcRegRlf_FormClosed1(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        Save_Form(Me, FORMNO, TAB.SelectedIndex, 1)
        BASE_BLOCK = 0
    End Sub
    Private Sub CalcRegRlf_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        CALC_OK = 0
        BASE_BLOCK = 1

        ' ZF and ZB both start at 1.0 on every load.
        ZF = 1.0#
        ZB = 1.0#

        FORM_LOADING = 1
        CALC_DONE = 0
        ' The ampersand marks L as the Calculate button's access key.
        CMD_CALC.Text = "*** Ca&lculate ***"

        TMR_0.Interval = 400
        TMR_1.Interval = 800

        ' ReDim to Count gives indexes 0 to Count, one more than there are pages. The loop fills
        ' only 0 to Count-1. Captions are captured here, before TMR_1 can write "***Error***" into
        ' any of them, since TMR_1 restores captions from TB_CAP.
        REDim TB_CAP(TAB.TabPages.Count)
        REDim TB_BAD(TAB.TabPages.Count)

        For I As Int16 = 0 to TAB.TabPages.Count -1
            TB_CAP(I) = TAB.TabPages(I).Text
            TB_BAD(I) = 0
        Next I

        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Enable_Help_CMD(Me.Name, CMD_HELP)

        APPFORM(FORMNO).STYLE = 2

        Make_List_Units(UNIT_LST_EUS,"EUS",True)
        Make_List_Units(UNIT_LST_PUS1,"PUS",True)
        Make_List_Units(UNIT_LST_ZUS,"LUS",True)
        Make_List_Units(UNIT_LST_TUS,"TUS",True)
        Make_List_Units(UNIT_LST_PUS2,"PUS",True)
        Make_List_Units(UNIT_LST_QUS,"QUS",True)
        Make_List_Units(UNIT_LST_PUS3,"PUS",True)
        Make_List_Units(UNIT_LST_AUS,"AUS",True)
        Make_List_Units(UNIT_LST_VELUS,"VELUS",True)

        Make_List("EQ",DAT_LST_EQ_SUP,True)
        Make_List_Prop(DAT_LST_REG,"REG_W_TABLES",True)
        Make_List_Prop(DAT_LST_RLF,"RLF",True)
        Make_List("1TO2",DAT_LST_NV,True)
        Make_List("EQ",DAT_LST_EQ_INT,True)
        Make_List("EQ",DAT_LST_EQ_STK,True)

        Make_List("REGCODE",LST_CODE,True)

        ' The item data 0 to 3 here is what the handlers in this form test. Only 1 is treated as
        ' failed, and the two maximum-capacity modes display like Normal.
        With LST_MODE
            .items.clear()
            .Items.Add(New LISTITEM("Normal - Regulator Controlling Normally, Relief Valve Closed",0))
            .Items.Add(New LISTITEM("Failed - Regulator Failed Wide Open, Relief Valve Open",1))
            .Items.Add(New LISTITEM("Maximum Station Capacity - No Velocity Limit",2))
            .Items.Add(New LISTITEM("Maximum Station Capacity - Velocity Limited",3))
        End With

        ' Sets the format strings for the DEC slots. Slot 40 formats the regulator factor and CV,
        ' and slot 44 formats A for the variable-orifice relief valves; both get three places.
        DEC(40).FORMAT_STR = Set_Dec(3)
        DEC(35).FORMAT_STR = Set_Dec(2)
        DEC(44).FORMAT_STR = Set_Dec(3)  'Used for varible orifice - CG
        DEC(33).FORMAT_STR = Set_Dec(0)

        Make_Grid()

        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' All of these boxes get one shared back colour through Set_VB_Color.
        DAT_POUT_SUP.BackColor = Set_VB_Color(&H80FFFF)
        DAT_Q_SUP.BackColor = Set_VB_Color(&H80FFFF)
        
        DAT_PIN_REG.BackColor = Set_VB_Color(&H80FFFF)
        DAT_POUT_REG.BackColor = Set_VB_Color(&H80FFFF)
        DAT_Q_REG.BackColor = Set_VB_Color(&H80FFFF)

        DAT_PIN_INT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_POUT_INT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_Q_INT.BackColor = Set_VB_Color(&H80FFFF)

        DAT_PIN_RLF.BackColor = Set_VB_Color(&H80FFFF)
        DAT_POUT_RLF.BackColor = Set_VB_Color(&H80FFFF)
        DAT_Q_RLF.BackColor = Set_VB_Color(&H80FFFF)
        DAT_STATUS.BackColor = Set_VB_Color(&H80FFFF)

        DAT_PIN_STK.BackColor = Set_VB_Color(&H80FFFF)
        DAT_PIN_SUP.BackColor = Set_VB_Color(&H80FFFF)
        DAT_Q_STK.BackColor = Set_VB_Color(&H80FFFF)
        
        DAT_REGCAP.BackColor = Set_VB_Color(&H80FFFF)
        DAT_RLFCAP.BackColor = Set_VB_Color(&H80FFFF)

        DAT_ALLOWUP.BackColor = Set_VB_Color(&H80FFFF)
        DAT_CALCUP.BackColor = Set_VB_Color(&H80FFFF)
        DAT_PMAOPUP.BackColor = Set_VB_Color(&H80FFFF)

        DAT_ALLOWINT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_CALCINT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_PMAOPINT.BackColor = Set_VB_Color(&H80FFFF)
        
        DAT_ALLOWOUT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_CALCOUT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_PMAOPOUT.BackColor = Set_VB_Color(&H80FFFF)

        DAT_PIN_OUT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_POUT_OUT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_Q_OUT.BackColor = Set_VB_Color(&H80FFFF)

        DAT_VEL_SUP.BackColor = Set_VB_Color(&H80FFFF)

        DAT_VEL_STK.BackColor = Set_VB_Color(&H80FFFF)

        DAT_VEL_OUT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_VEL_INT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_POUT_STK.BackColor = Set_VB_Color(&H80FFFF)

        DAT_VEL_REG.BackColor = Set_VB_Color(&H80FFFF)
        DAT_T_REG.BackColor = Set_VB_Color(&H80FFFF)
        DAT_SOUND_REG.BackColor = Set_VB_Color(&H80FFFF)
        DAT_T_INT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_VEL_RLF.BackColor = Set_VB_Color(&H80FFFF)
        DAT_T_RLF.BackColor = Set_VB_Color(&H80FFFF)
        DAT_T_STK.BackColor = Set_VB_Color(&H80FFFF)
        DAT_T_OUT.BackColor = Set_VB_Color(&H80FFFF)

        DAT_CGRATE.BackColor = Set_VB_Color(&H80FFFF)
        DAT_CGCALC.BackColor = Set_VB_Color(&H80FFFF)
        DAT_CG_RLF.BackColor = Set_VB_Color(&H80FFFF)
        DAT_CGRATIO.BackColor = Set_VB_Color(&H80FFFF)
        DAT_SOUND_RLF.BackColor = Set_VB_Color(&H80FFFF)
        DAT_MODE_REG.BackColor = Set_VB_Color(&H80FFFF)

    ' FORM_LOADING is cleared only after lists, grid and saved inputs are set up. The page saved
    ' in APPFORM(FORMNO).TAB_IDX is restored last.
    FIRST_PAINT = -1
    FORM_LOADING = 0

    TAB.SelectedIndex = APPFORM(FORMNO).TAB_IDX

    End Sub
    ''' <summary>
    ''' GRD_Click takes 0 for GRD_LIMITS and 1 for GRD_REQS, the same mapping EDIT_DAT_KeyPress uses
    ''' when it reads EDIT_IDX.
    ''' </summary>
    Private Sub GRD_LIMITS_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD_LIMITS.CellClick
        GRD_Click(0)
    End Sub
    Private Sub GRD_REQS_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD_REQS.CellClick
        GRD_Click(1)
    End Sub
    ''' <summary>
    ''' Moves to the cell right of COL. If that cell is read-only, it drops to column COL-1 on the
    ''' next row, since the DataGridView indexer takes the column first. For example, with ROW 0 and
    ''' COL 2 and a read-only column 3, the next cell is column 1, row 1. On the last row, focus
    ''' leaves the grid instead. Column COL+1 must exist, and COL must be at least 1 for the drop to
    ''' work. The lower cell's ReadOnly flag is not checked.
    ''' </summary>
    Public Sub Next_Cell(ByVal GRD As Object, ByVal ROW As Int16, ByVal COL As Int16)

        'Find the next cell in the grid, from right to left, down a row 
        'and then from left to right.

        Dim OBJ As DataGridViewCell

        With GRD.Rows(ROW)
            OBJ = .Cells(COL + 1)
        End With

        If OBJ.ReadOnly Then

            If ROW < GRD.RowCount - 1 Then
                OBJ = GRD(COL - 1, ROW + 1)

            Else
                Me.SelectNextControl(GRD, True, True, True, True)
                Exit Sub
            End If

        End If

        GRD.CurrentCell = OBJ
        ' Reopens the editor over the newly current cell, on the grid chosen by EDIT_IDX.
        GRD_Click(EDIT_IDX)
    End Sub
    Private Sub LST_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles LST_REQS.SelectedIndexChanged

        ' Selection changes are ignored while LST_OK is 0.
        If LST_OK = 0 Then Exit Sub
        Hide_Edit(1)

    End Sub
    ''' <summary>
    ''' Shared by both edit boxes and LST_REQS. A nonzero EDIT_IDX means the requirements grid and 0
    ''' means the limits grid. Asc of the key character is compared with the Keys values, whose
    ''' codes match those of the Return and Escape characters.
    ''' </summary>
    Private Sub EDIT_DAT_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_REQS.KeyPress, DAT_LIMITS.KeyPress, LST_REQS.KeyPress

        Dim GR As DataGridView
        If EDIT_IDX Then
            GR = GRD_REQS
        Else
            GR = GRD_LIMITS
        End If

        ' Set on every key, Escape included, before the key is looked at.
        CHANGE_MADE = 1

        Select Case Asc(e.KeyChar)

            Case Keys.Return

                ' Return closes the editor, moves on from EDIT_ROW and EDIT_COL, and clears the
                ' results. Setting Handled stops the character from being processed further;
                ' Escape only closes the editor, through Hide_Edit(0), and is not marked handled.
                Hide_Edit(1)
                Next_Cell(GR, EDIT_ROW, EDIT_COL)
                Clear_Form()
                e.Handled = True

            Case Keys.Escape

                Hide_Edit(0)

            Case Else
        End Select

    End Sub
End Class
