Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form


#Region "Frame General Buttons"

    ''' <summary>
    ''' Adds a component to the first stack list through the shared FNCT_COMP helper. The other Add,
    ''' Delete and Insert handlers follow the same pattern for their own lists.
    ''' </summary>
    Private Sub CMD_ADD_STK1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_ADD_STK1.Click
        Dim CHG_FS As Short

        ' The result is kept so the form is cleared only when the helper returns 0.
        CHG_FS = FNCT_COMP.Comp_Add(COMP_STK1, 1, 1)

        ' Any non-zero result from Comp_Add leaves the form and its results untouched. Only a 0
        ' clears them, because the list's contents have changed.
        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_ADD_STK1_Click

    Private Sub CMD_DEL_STK1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_DEL_STK1.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Del(COMP_STK1)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_DEL_STK1_Click

    Private Sub CMD_INS_STK1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_INS_STK1.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Insert(COMP_STK1, 1, 1)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_INS_STK1_Click


    Private Sub CMD_CLR_STK1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_CLR_STK1.Click

        '   just delete the whole list
        COMP_STK1.Items.Clear()

        ' The list is emptied without calling FNCT_COMP, so Clear_Form always runs here. Add,
        ' Delete and Insert clear the form only on a 0 return.
        Clear_Form()

    End Sub 'CMD_CLR_STK1_Click


    ''' <summary>
    ''' Opens the shared device picker for the first regulator and applies the chosen code to
    ''' DAT_LST_REG1.
    ''' </summary>
    Private Sub CMD_SEL_REG1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_SEL_REG1.Click
        ' The style value and last code are shared globals, not dialog arguments. They must be set
        ' before the modal ShowDialog call, or the picker sees whatever the previous caller left
        ' in them.
        FNCT_GLOBAL.DEV_SELECT_STYLE = 0
        ' Seeded with the list's current text. The same shared value is read back after the dialog
        ' closes, so an untouched picker returns the current code.
        DEV_SELECT_LAST_CODE = DAT_LST_REG1.Text
        SelectDevice.ShowDialog()
        ' The list is updated and CK_Calc runs only when APP_CANCEL is 0 after the dialog. Any
        ' other value leaves the previous device selected.
        If APP_CANCEL = 0 Then
            FNCT_LIST.Set_List(DAT_LST_REG1, DEV_SELECT_LAST_CODE)
            CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the regulator picker, but style 1 is set before the dialog and the result goes
    ''' into DAT_LST_RLF1.
    ''' </summary>
    Private Sub CMD_SEL_RLF1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_SEL_RLF1.Click
        FNCT_GLOBAL.DEV_SELECT_STYLE = 1
        DEV_SELECT_LAST_CODE = DAT_LST_RLF1.Text
        SelectDevice.ShowDialog()
        If APP_CANCEL = 0 Then
            FNCT_LIST.Set_List(DAT_LST_RLF1, DEV_SELECT_LAST_CODE)
            CK_Calc()
        End If
    End Sub

    Private Sub CMD_ADD_SUP2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_ADD_SUP2.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Add(COMP_SUP2, 1, 1)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_ADD_SUP2_Click

    Private Sub CMD_DEL_SUP2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_DEL_SUP2.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Del(COMP_SUP2)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_DEL_SUP2_Click

    Private Sub CMD_INS_SUP2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_INS_SUP2.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Insert(COMP_SUP2, 1, 1)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_INS_SUP2_Click


    Private Sub CMD_CLR_SUP2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_CLR_SUP2.Click

        '   just delete the whole list
        COMP_SUP2.Items.Clear()

        Clear_Form()

    End Sub 'CMD_CLR_SUP2_Click

    Private Sub CMD_ADD_INT2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_ADD_INT2.Click
        Dim CHG_FS As Short

        ' Passes 2 as the third argument to Comp_Add, where the stack, supply and outlet lists
        ' pass 1. The Insert handler for this list does the same.
        CHG_FS = FNCT_COMP.Comp_Add(COMP_INT2, 1, 2)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_ADD_INT2_Click

    Private Sub CMD_DEL_INT2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_DEL_INT2.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Del(COMP_INT2)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_DEL_INT2_Click

    Private Sub CMD_INS_INT2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_INS_INT2.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Insert(COMP_INT2, 1, 2)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_INS_INT2_Click


    Private Sub CMD_CLR_INT2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_CLR_INT2.Click

        '   just delete the whole list
        COMP_INT2.Items.Clear()

        Clear_Form()

    End Sub 'CMD_CLR_INT2_Click

    Private Sub CMD_ADD_STK2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_ADD_STK2.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Add(COMP_STK2, 1, 1)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_ADD_STK2_Click

    Private Sub CMD_DEL_STK2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_DEL_STK2.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Del(COMP_STK2)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_DEL_STK2_Click

    Private Sub CMD_INS_STK2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_INS_STK2.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Insert(COMP_STK2, 1, 1)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_INS_STK2_Click


    Private Sub CMD_CLR_STK2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_CLR_STK2.Click

        '   just delete the whole list
        COMP_STK2.Items.Clear()

        Clear_Form()

    End Sub 'CMD_CLR_STK2_Click

    ''' <summary>
    ''' Second-regulator copy of the picker flow. It sets style 0, seeds the code from DAT_LST_REG2
    ''' and recalculates only when APP_CANCEL is 0.
    ''' </summary>
    Private Sub CMD_SEL_REG2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_SEL_REG2.Click
        FNCT_GLOBAL.DEV_SELECT_STYLE = 0
        DEV_SELECT_LAST_CODE = DAT_LST_REG2.Text
        SelectDevice.ShowDialog()
        If APP_CANCEL = 0 Then
            FNCT_LIST.Set_List(DAT_LST_REG2, DEV_SELECT_LAST_CODE)
            CK_Calc()
        End If
    End Sub

    ''' <summary>
    ''' Second-relief copy of the picker flow with style 1. The returned code is written to
    ''' DAT_LST_RLF2.
    ''' </summary>
    Private Sub CMD_SEL_RLF2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_SEL_RLF2.Click
        FNCT_GLOBAL.DEV_SELECT_STYLE = 1
        DEV_SELECT_LAST_CODE = DAT_LST_RLF2.Text
        SelectDevice.ShowDialog()
        If APP_CANCEL = 0 Then
            FNCT_LIST.Set_List(DAT_LST_RLF2, DEV_SELECT_LAST_CODE)
            CK_Calc()
        End If
    End Sub

    Private Sub CMD_ADD_OUT_Click(sender As System.Object, e As System.EventArgs) Handles CMD_ADD_OUT.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Add(COMP_OUTLET, 1, 1)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_ADD_OUT_Click

    Private Sub CMD_DEL_OUT_Click(sender As System.Object, e As System.EventArgs) Handles CMD_DEL_OUT.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Del(COMP_OUTLET)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_DEL_OUT_Click

    Private Sub CMD_INS_OUT_Click(sender As System.Object, e As System.EventArgs) Handles CMD_INS_OUT.Click
        Dim CHG_FS As Short

        CHG_FS = FNCT_COMP.Comp_Insert(COMP_OUTLET, 1, 1)

        If CHG_FS = 0 Then

            Clear_Form()

        End If

    End Sub 'CMD_INS_OUT_Click


    Private Sub CMD_CLR_OUT_Click(sender As System.Object, e As System.EventArgs) Handles CMD_CLR_OUT.Click

        '   just delete the whole list
        COMP_OUTLET.Items.Clear()

        Clear_Form()

    End Sub 'CMD_CLR_OUT_Click


    ''' <summary>
    ''' Derives the next-revision text from the revision date. MakeStr converts the box text first,
    ''' and the result overwrites DAT_NEXT_REV.
    ''' </summary>
    Private Sub CMD_REV_DATE_Click(sender As System.Object, e As System.EventArgs) Handles CMD_REV_DATE.Click
        DAT_NEXT_REV.Text = FNCT_CALC.Calc_Code_Date(MakeStr(DAT_REV_DATE.Text))
    End Sub
#End Region


#Region "Frame Button Navigation"

    '   Next / Back Buttons on General Tab
    Private Sub CMD_BACK_GEN_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_GEN.Click
        ' Wraps from the first top tab to the last one. For example, with five top tab pages,
        ' Count - 1 selects index 4.
        TB_TOP.SelectedIndex = TB_TOP.TabPages.Count - 1
    End Sub 'CMD_BACK_GEN_Click
    Private Sub CMD_NEXT_GEN_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_GEN.Click
        ' Moves to top tab 1 and also resets its inner tab strip to page 0. This way the user
        ' always enters the first stage at its first page, whatever page was open before.
        TB_TOP.SelectedIndex = TB_1ST
        TB_BOTTOM1.SelectedIndex = TB_SUP
    End Sub 'CMD_NEXT_GEN_Click

    '   Back / Next buttons on Outlet Tab
    Private Sub CMD_BACK_OUT_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_OUT.Click
        ' Going back from the outlet tab lands on top tab 2 with TB_BOTTOM2 on page 4. It is the
        ' mirror of CMD_NEXT_STK2, which leaves from that stage.
        TB_TOP.SelectedIndex = TB_2ND
        TB_BOTTOM2.SelectedIndex = TB_STK
    End Sub 'CMD_BACK_OUT_Click
    Private Sub CMD_NEXT_OUT_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_OUT.Click
        ' Relative step: from top tab 3 this selects 4. The result depends on the tab being shown
        ' when the button is pressed.
        TB_TOP.SelectedIndex = TB_TOP.SelectedIndex + 1
    End Sub 'CMD_NEXT_OUT_Click
    '   Back / Next buttons on components Tab
    Private Sub CMD_BACK_COMP_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_COMP.Click
        ' Fixed index, so it returns to top tab 3 regardless of where the tab order places this
        ' page.
        TB_TOP.SelectedIndex = TB_OUT
    End Sub 'CMD_BACK_COMP_Click
    Private Sub CMD_NEXT_COMP_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_COMP.Click
        ' Closes the top-level loop by returning to tab 0, the page CMD_BACK_GEN leaves from.
        TB_TOP.SelectedIndex = TB_GEN
    End Sub 'CMD_NEXT_COMP_Click

    '   Back / Next buttons on Supply 1 Tab
    Private Sub CMD_BACK_SUP1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_SUP1.Click
        TB_TOP.SelectedIndex = TB_GEN
    End Sub 'CMD_BACK_SUP1_Click
    Private Sub CMD_NEXT_SUP1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_SUP1.Click
        ' The inner Next and Back buttons of TB_BOTTOM1 all step the page index by one. Their
        ' result follows the page order of the tab control, not the button's name.
        TB_BOTTOM1.SelectedIndex = TB_BOTTOM1.SelectedIndex + 1
    End Sub 'CMD_NEXT_SUP1_Click

    '   Next / Back Buttons on Regulator 1 Tab
    Private Sub CMD_NEXT_REG1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_REG1.Click
        TB_BOTTOM1.SelectedIndex = TB_BOTTOM1.SelectedIndex + 1
    End Sub 'CMD_NEXT_REG1_Click
    Private Sub CMD_NEXT_INT1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_INT1.Click
        TB_BOTTOM1.SelectedIndex = TB_BOTTOM1.SelectedIndex + 1
    End Sub 'CMD_NEXT_INT1_Click
    Private Sub CMD_NEXT_RLF1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_RLF1.Click
        TB_BOTTOM1.SelectedIndex = TB_BOTTOM1.SelectedIndex + 1
    End Sub 'CMD_NEXT_RLF1_Click
    Private Sub CMD_BACK_REG1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_REG1.Click
        TB_BOTTOM1.SelectedIndex = TB_BOTTOM1.SelectedIndex - 1
    End Sub 'CMD_BACK_REG1_Click
    Private Sub CMD_BACK_INT1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_INT1.Click
        TB_BOTTOM1.SelectedIndex = TB_BOTTOM1.SelectedIndex - 1
    End Sub 'CMD_BACK_INT1_Click
    Private Sub CMD_BACK_RLF1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_RLF1.Click
        TB_BOTTOM1.SelectedIndex = TB_BOTTOM1.SelectedIndex - 1
    End Sub 'CMD_BACK_RLF1_Click
    Private Sub CMD_BACK_STK1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_STK1.Click
        TB_BOTTOM1.SelectedIndex = TB_BOTTOM1.SelectedIndex - 1
    End Sub 'CMD_BACK_STK1_Click
    Private Sub CMD_NEXT_STK1_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_STK1.Click
        ' Leaving the last inner page of stage 1 jumps to top tab 2. TB_BOTTOM2 is reset to page 0
        ' so stage 2 starts at its first page.
        TB_TOP.SelectedIndex = TB_2ND
        TB_BOTTOM2.SelectedIndex = TB_SUP
    End Sub 'CMD_NEXT_STK1_Click

    '   Back / Next buttons on Supply 2 Tab
    Private Sub CMD_BACK_SUP2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_SUP2.Click
        ' Returns from the first page of stage 2 to top tab 1 with TB_BOTTOM1 on page 4. This
        ' assumes stage 1 keeps its last page at index 4.
        TB_TOP.SelectedIndex = TB_1ST
        TB_BOTTOM1.SelectedIndex = TB_STK
    End Sub 'CMD_BACK_SUP2_Click
    Private Sub CMD_NEXT_SUP2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_SUP2.Click
        TB_BOTTOM2.SelectedIndex = TB_BOTTOM2.SelectedIndex + 1
    End Sub 'CMD_NEXT_SUP2_Click

    '   Next / Back Buttons on Regulator 2 Tab
    Private Sub CMD_NEXT_INT2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_INT2.Click
        TB_BOTTOM2.SelectedIndex = TB_BOTTOM2.SelectedIndex + 1
    End Sub 'CMD_NEXT_INT2_Click
    Private Sub CMD_NEXT_REG2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_REG2.Click
        TB_BOTTOM2.SelectedIndex = TB_BOTTOM2.SelectedIndex + 1
    End Sub 'CMD_NEXT_REG2_Click
    Private Sub CMD_NEXT_RLF2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_RLF2.Click
        TB_BOTTOM2.SelectedIndex = TB_BOTTOM2.SelectedIndex + 1
    End Sub 'CMD_NEXT_RLF2_Click
    Private Sub CMD_BACK_REG2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_REG2.Click
        TB_BOTTOM2.SelectedIndex = TB_BOTTOM2.SelectedIndex - 1
    End Sub 'CMD_BACK_REG2_Click
    Private Sub CMD_BACK_INT2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_INT2.Click
        TB_BOTTOM2.SelectedIndex = TB_BOTTOM2.SelectedIndex - 1
    End Sub 'CMD_BACK_INT2_Click
    Private Sub CMD_BACK_RLF2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_RLF2.Click
        TB_BOTTOM2.SelectedIndex = TB_BOTTOM2.SelectedIndex - 1
    End Sub 'CMD_BACK_RLF2_Click
    Private Sub CMD_BACK_STK2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_BACK_STK2.Click
        TB_BOTTOM2.SelectedIndex = TB_BOTTOM2.SelectedIndex - 1
    End Sub 'CMD_BACK_STK2_Click
    Private Sub CMD_NEXT_STK2_Click(sender As System.Object, e As System.EventArgs) Handles CMD_NEXT_STK2.Click
        ' Only the top index changes here. TB_BOTTOM2 keeps its page, so coming back via
        ' CMD_BACK_OUT sets it explicitly.
        TB_TOP.SelectedIndex = TB_OUT
    End Sub 'CMD_NEXT_STK2_Click

#End Region


#Region "Check Boxes"
    ''' <summary>
    ''' When the box is ticked, the stack-1 outlet pressure is forced to a formatted zero and marked
    ''' through Set_Calc with 1. Unticking passes 0 instead and leaves the current text as it is.
    ''' </summary>
    Private Sub CK_ATMP_STK1_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CK_ATMP_STK1.CheckStateChanged

        ' CheckState is used as a Boolean, so Indeterminate counts as ticked along with Checked.
        ' Only Unchecked takes the Else branch.
        If CK_ATMP_STK1.CheckState Then
            ' Zero is written with the DEC(10) format string so it matches the display format of
            ' other entries of that kind.
            DAT_QOUTP_STK1.Text = Format(0, DEC(10).FORMAT_STR)
            FNCT_FORMS.Set_Calc(DAT_QOUTP_STK1, 1, 0, TT)
        Else
            FNCT_FORMS.Set_Calc(DAT_QOUTP_STK1, 0, 0, TT)
        End If

    End Sub

    ''' <summary>
    ''' Stage-2 copy of the stack-1 handler, acting on DAT_QOUTP_STK2.
    ''' </summary>
    Private Sub CK_ATMP_STK2_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CK_ATMP_STK2.CheckStateChanged

        If CK_ATMP_STK2.CheckState Then
            DAT_QOUTP_STK2.Text = Format(0, DEC(10).FORMAT_STR)
            FNCT_FORMS.Set_Calc(DAT_QOUTP_STK2, 1, 0, TT)
        Else
            FNCT_FORMS.Set_Calc(DAT_QOUTP_STK2, 0, 0, TT)

        End If

    End Sub
#End Region

#Region "Device Lists"
    ''' <summary>
    ''' Fills the two regulator factor boxes from the shared REG table, using the item data of the
    ''' selected list entry as the index.
    ''' </summary>
    Private Sub DAT_LST_REG1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles DAT_LST_REG1.SelectedIndexChanged
        Dim ID As Long
        '   give the class the value of the selected index
        ID = Get_List_Itemdata(DAT_LST_REG1)

        ' Item data of 0 or below is treated as not found, and both boxes show "*Not Found*".
        If ID > 0 Then
            '   limits based on the GLOBAL REGULATOR DEVICE LIST
            If ID < REG_CNT Then
                ' Runs only when ID is also below REG_CNT. A positive ID at or above REG_CNT
                ' leaves both boxes holding their previous values rather than the not-found text.
                DAT_CFACT_REG1.Text = Format(REG(ID).CG_C, DEC(40).FORMAT_STR)
                DAT_WFACT_REG1.Text = Format(REG(ID).CG_F, DEC(40).FORMAT_STR)
            End If
        Else
            DAT_CFACT_REG1.Text = "*Not Found*"
            DAT_WFACT_REG1.Text = "*Not Found*"
        End If
    End Sub

    ''' <summary>
    ''' Shows the relief-valve factor for DAT_LST_RLF1. Devices whose EQ is 12, 13 or 14 get an area
    ''' scaled to the chosen unit. All other devices get their CV value, and the unit list is
    ''' hidden.
    ''' </summary>
    Private Sub DAT_LST_RLF1_SelectedIndexChanged_rev1(sender As Object, e As System.EventArgs)
        Dim ID As Long
        '   give the class the value of the selected index
        ID = Get_List_Itemdata(DAT_LST_RLF1)

        If ID > 0 Then
            '   limits based on the GLOBAL RELIEF VALVE DEVICE LIST
            If ID < RLF_CNT Then
                ' Case 12 To 14 is inclusive. For example, EQ 14 takes the area branch and EQ 15
                ' falls to Case Else.
                Select Case RLF(ID).EQ
                    Case 12 To 14
                        UNIT_LST_AUS_RLF1.Visible = True
                        UNIT_LST_AUS_RLF1.Enabled = True
                        ' The device area is converted from its own AUS unit into the unit shown
                        ' in UNIT_LST_AUS_RLF1 by multiplying by one Calc_Fact result and dividing
                        ' by the other. When both name the same unit the factors cancel, and the
                        ' value shown is A itself.
                        DAT_FACTOR_RLF1.Text = Format(RLF(ID).A * Calc_Fact("AUS", RLF(ID).AUS, 0) /
                                                      Calc_Fact("AUS", UNIT_LST_AUS_RLF1.Text, 0), DEC(44).FORMAT_STR)
                    Case Else
                        UNIT_LST_AUS_RLF1.Visible = False
                        UNIT_LST_AUS_RLF1.Enabled = False
                        ' Hiding the unit list in this branch keeps an area unit from appearing
                        ' next to a CV value.
                        DAT_FACTOR_RLF1.Text = Format(RLF(ID).CV, DEC(40).FORMAT_STR)
                End Select

            End If
        Else
            ' Only the factor text is set here. The unit list keeps whatever visibility the last
            ' found device gave it.
            DAT_FACTOR_RLF1.Text = "*Not Found*"
        End If

    End Sub

    ''' <summary>
    ''' Stage-2 copy of the regulator handler. It has the same ID &gt; 0 and ID &lt; REG_CNT limits
    ''' and writes DAT_CFACT_REG2 and DAT_WFACT_REG2.
    ''' </summary>
    Private Sub DAT_LST_REG2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles DAT_LST_REG2.SelectedIndexChanged
        Dim ID As Long
        '   give the class the value of the selected index
        ID = Get_List_Itemdata(DAT_LST_REG2)

        If ID > 0 Then
            '   limits based on the GLOBAL REGULATOR DEVICE LIST
            If ID < REG_CNT Then

                DAT_CFACT_REG2.Text = Format(REG(ID).CG_C, DEC(40).FORMAT_STR)
                DAT_WFACT_REG2.Text = Format(REG(ID).CG_F, DEC(40).FORMAT_STR)
            End If
        Else
            DAT_CFACT_REG2.Text = "*Not Found*"
            DAT_WFACT_REG2.Text = "*Not Found*"
        End If
    End Sub

    ''' <summary>
    ''' Stage-2 copy of the relief handler. It writes DAT_FACT_RLF2 and shows or hides
    ''' UNIT_LST_AUS_RLF2.
    ''' </summary>
    Private Sub DAT_LST_RLF2_SelectedIndexChanged_rev1(sender As Object, e As System.EventArgs)
        Dim ID As Long
        '   give the class the value of the selected index
        ID = Get_List_Itemdata(DAT_LST_RLF2)

        If ID > 0 Then
            '   limits based on the GLOBAL RELIEF VALVE DEVICE LIST
            If ID < RLF_CNT Then

                Select Case RLF(ID).EQ
                    Case 12 To 14
                        UNIT_LST_AUS_RLF2.Visible = True
                        UNIT_LST_AUS_RLF2.Enabled = True
                        DAT_FACT_RLF2.Text = Format(RLF(ID).A * Calc_Fact("AUS", RLF(ID).AUS, 0) /
                                                      Calc_Fact("AUS", UNIT_LST_AUS_RLF2.Text, 0), DEC(44).FORMAT_STR)
                    Case Else
                        UNIT_LST_AUS_RLF2.Visible = False
                        UNIT_LST_AUS_RLF2.Enabled = False
                        DAT_FACT_RLF2.Text = Format(RLF(ID).CV, DEC(40).FORMAT_STR)
                End Select

            End If
        Else
            DAT_FACT_RLF2.Text = "*Not Found*"
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Redraws the station diagram and the result labels for the chosen operating mode, then
    ''' invalidates the previous results.
    ''' </summary>
    Private Sub DAT_LST_OPMODE_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles LST_MODE.SelectedIndexChanged
        Dim NDX As Long

        ' The mode is taken from the item data, not the visible position, so case numbers match
        ' the values stored with the list entries.
        NDX = Get_List_Itemdata(LST_MODE)

        '   hide the voting indicators
        IMG_REG1_NORM.Visible = False
        ' Every indicator is hidden first, so each case only has to turn on the ones it needs. An
        ' index outside 0 to 7 leaves all of them hidden.
        IMG_REG1_FAIL.Visible = False
        IMG_REG2_NORM.Visible = False
        IMG_REG2_FAIL.Visible = False
        IMG_RLF1_NORM.Visible = False
        IMG_RLF1_OPEN.Visible = False
        IMG_RLF2_NORM.Visible = False
        IMG_RLF2_OPEN.Visible = False
        '   set the default line colors
        LN_SUPPLY1.BorderColor = Set_VB_Color(RED)
        ' All seven line colours are reset before the Select. Modes 2 and 5 change no lines and
        ' therefore show exactly these defaults.
        LN_INT1.BorderColor = Set_VB_Color(BLUE)
        LN_STACK1.BorderColor = Set_VB_Color(GREEN)
        LN_SUPPLY2.BorderColor = Set_VB_Color(BLUE)
        LN_INT2.BorderColor = Set_VB_Color(BLUE)
        LN_STACK2.BorderColor = Set_VB_Color(GREEN)
        LN_OUTLET.BorderColor = Set_VB_Color(BLUE)
        '   determine the indicators and line colors based on the mode
        Select Case NDX
            ' Mode 0 shows both regulators failed and both relief valves open. LN_SUPPLY2 and
            ' LN_OUTLET are given the same values as their defaults.
            Case 0
                '   both regs fail / both relief on
                IMG_REG1_FAIL.Visible = True
                IMG_REG2_FAIL.Visible = True
                IMG_RLF1_OPEN.Visible = True
                IMG_RLF2_OPEN.Visible = True
                LN_INT1.BorderColor = Set_VB_Color(RED)
                LN_STACK1.BorderColor = Set_VB_Color(RED)
                LN_SUPPLY2.BorderColor = Set_VB_Color(BLUE)
                LN_INT2.BorderColor = Set_VB_Color(RED)
                LN_STACK2.BorderColor = Set_VB_Color(RED)
                LN_OUTLET.BorderColor = Set_VB_Color(BLUE)
            ' Mode 1 matches mode 0 except that LN_SUPPLY2 and LN_OUTLET get 65535 instead of
            ' their default value. Modes 6 and 7 repeat mode 1 exactly.
            Case 1
                '   both regs fail / both relief on
                IMG_REG1_FAIL.Visible = True
                IMG_REG2_FAIL.Visible = True
                IMG_RLF1_OPEN.Visible = True
                IMG_RLF2_OPEN.Visible = True
                LN_INT1.BorderColor = Set_VB_Color(RED)
                LN_STACK1.BorderColor = Set_VB_Color(RED)
                LN_SUPPLY2.BorderColor = Set_VB_Color(YELLOW)
                LN_INT2.BorderColor = Set_VB_Color(RED)
                LN_STACK2.BorderColor = Set_VB_Color(RED)
                LN_OUTLET.BorderColor = Set_VB_Color(YELLOW)
            Case 2, 5
                '   all indicators and lines that are voting should be shown
                IMG_REG1_NORM.Visible = True
                IMG_REG2_NORM.Visible = True
                IMG_RLF1_NORM.Visible = True
                IMG_RLF2_NORM.Visible = True
            ' Mode 3 fails only stage 1 and recolours only its intermediate and stack lines, plus
            ' the supply feeding stage 2.
            Case 3
                '   Reg 1 fail / Rlf on normal
                IMG_REG1_FAIL.Visible = True
                IMG_REG2_NORM.Visible = True
                IMG_RLF1_OPEN.Visible = True
                IMG_RLF2_NORM.Visible = True
                LN_INT1.BorderColor = Set_VB_Color(RED)
                LN_STACK1.BorderColor = Set_VB_Color(RED)
                LN_SUPPLY2.BorderColor = Set_VB_Color(YELLOW)
            ' Mode 4 mirrors mode 3 for stage 2. It recolours LN_INT2, LN_STACK2 and LN_OUTLET.
            Case 4
                '   reg 2 fail / Rlf on normal
                IMG_REG1_NORM.Visible = True
                IMG_REG2_FAIL.Visible = True
                IMG_RLF1_NORM.Visible = True
                IMG_RLF2_OPEN.Visible = True
                LN_INT2.BorderColor = Set_VB_Color(RED)
                LN_STACK2.BorderColor = Set_VB_Color(RED)
                LN_OUTLET.BorderColor = Set_VB_Color(YELLOW)
            Case 6, 7
                '   both reg fails / both relief on
                IMG_REG1_FAIL.Visible = True
                IMG_REG2_FAIL.Visible = True
                IMG_RLF1_OPEN.Visible = True
                IMG_RLF2_OPEN.Visible = True
                LN_INT1.BorderColor = Set_VB_Color(RED)
                LN_STACK1.BorderColor = Set_VB_Color(RED)
                LN_SUPPLY2.BorderColor = Set_VB_Color(YELLOW)
                LN_INT2.BorderColor = Set_VB_Color(RED)
                LN_STACK2.BorderColor = Set_VB_Color(RED)
                LN_OUTLET.BorderColor = Set_VB_Color(YELLOW)
        End Select

        ' Result controls are made visible again before the second Select, because modes 2 to 5
        ' hide some of them. Without this, a hidden control would stay hidden after switching back
        ' to mode 0 or 1.
        DAT_REG1.Visible = True
        LBL_RLFV1.Visible = True
        LBL_RLFV1.Enabled = True
        DAT_RLFV1.Visible = True

        LBL_REG2.Visible = True
        LBL_REG2.Enabled = True
        DAT_REG2.Visible = True
        LBL_RLFV2.Visible = True
        LBL_RLFV2.Enabled = True
        DAT_RLFV2.Visible = True

        ' Label texts are set only for modes 0 to 5. Modes 6, 7 and any other value show all
        ' result rows with whatever texts the last handled mode left in them.
        Select Case NDX
            Case 0, 1
                LBL_REG1.Text = "Regulator 1:"
                LBL_REG2.Text = "Regulator 2:"
                LBL_RLFV1.Text = "Relief Valve 1:"
                LBL_RLFV2.Text = "Relief Valve 2:"
            ' LBL_REG1 is never hidden. Mode 2 reuses it to show "*** Not Calculated ***" while
            ' every other result row is hidden.
            Case 2
                LBL_REG1.Text = "*** Not Calculated ***"
                DAT_REG1.Visible = False
                LBL_RLFV1.Visible = False
                LBL_RLFV1.Enabled = False
                DAT_RLFV1.Visible = False
                LBL_REG2.Visible = False
                LBL_REG2.Enabled = False
                DAT_REG2.Visible = False
                LBL_RLFV2.Visible = False
                LBL_RLFV2.Enabled = False
                DAT_RLFV2.Visible = False
            Case 3
                LBL_REG1.Text = "Regulator 1:"
                LBL_RLFV1.Text = "Relief Valve 1:"
                LBL_REG2.Visible = False
                LBL_REG2.Enabled = False
                DAT_REG2.Visible = False
                LBL_RLFV2.Visible = False
                LBL_RLFV2.Enabled = False
                DAT_RLFV2.Visible = False
            ' Mode 4 keeps only the first row pair and relabels it "Max Of Regs:" and "Relief
            ' Valve 2:". The second pair is hidden.
            Case 4
                LBL_REG1.Text = "Max Of Regs:"
                LBL_RLFV1.Text = "Relief Valve 2:"
                LBL_REG2.Visible = False
                LBL_REG2.Enabled = False
                DAT_REG2.Visible = False
                LBL_RLFV2.Visible = False
                LBL_RLFV2.Enabled = False
                DAT_RLFV2.Visible = False
            ' Mode 5 relabels the first pair as station totals and hides the second pair, the same
            ' set of controls modes 3 and 4 hide.
            Case 5
                LBL_REG1.Text = "Total Station:"
                LBL_RLFV1.Text = "Max Required:"
                LBL_REG2.Visible = False
                LBL_REG2.Enabled = False
                LBL_RLFV2.Visible = False
                LBL_RLFV2.Enabled = False
                DAT_REG2.Visible = False
                DAT_RLFV2.Visible = False
        End Select
        ' CALC_OK is zeroed before Clear_Form, so results from the previous mode are not taken as
        ' current.
        CALC_OK = 0
        Clear_Form()

    End Sub

#Region "Unit Routines"

    ''' <summary>
    ''' Copies the unit chosen on the Supply 1 page to the unit labels on the INT1, STK1 and INT2
    ''' pages, so those pages show the same unit text.
    ''' </summary>
    Private Sub UNIT_LST_EUS_SUP1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_EUS_SUP1.SelectedIndexChanged
        Dim EUS As String

        EUS = UNIT_LST_EUS_SUP1.Text
        '   update the UI
        UNITS_EFF_INT2.Text = EUS
        ' The label texts are copied, not bound. A later change to UNIT_LST_EUS_SUP1 is reflected
        ' only because this handler runs again.
        UNITS_EUS_INT1.Text = EUS
        UNITS_EUS_STK1.Text = EUS
        '   set the calc_ok flag
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Copies the Supply 1 pressure unit to UNITS_PUS_SUP1 and UNITS_1, then clears the form.
    ''' Results computed in the old unit no longer apply.
    ''' </summary>
    Private Sub UNIT_LST_PUS_SUP1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_PUS_SUP1.SelectedIndexChanged
        Dim PUS As String

        PUS = UNIT_LST_PUS_SUP1.Text
        '   update the UI
        UNITS_PUS_SUP1.Text = PUS
        UNITS_1.Text = PUS
        '   set the calc_ok flag
        Clear_Form()

    End Sub

#End Region

End Class
