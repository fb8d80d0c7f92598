Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form


' Saves the data from the form
    Sub Save_Data(ByRef FILE As String)
        ' From here on, any runtime error jumps to SaveErr. This covers an open that fails or a
        ' value that cannot be converted. The file is closed and the error is reported.
        On Error GoTo SaveErr
        Dim FL As Short
        Dim I As Short
        Dim N As Short

        ' FreeFile returns a file number that is not in use, so this save does not collide with
        ' other files the program has open.
        FL = FreeFile()
        ' OpenMode.Output creates the file or truncates an existing one, so a save always replaces
        ' the whole previous content.
        FileOpen(FL, FILE, OpenMode.Output)

        'Program Version
        PrintLine(FL, VER_NO)
        PrintLine(FL, PRGM_VER)

        'Data
        WriteLine(FL, CVal(DAT_EFF_SUP1.Text))
        WriteLine(FL, CVal(DAT_MINP_SUP1.Text))
        WriteLine(FL, CVal(DAT_MAXP_SUP1.Text))
        WriteLine(FL, CVal(DAT_ELEV_SUP1.Text))
        WriteLine(FL, CVal(DAT_TEMP_SUP1.Text))
        WriteLine(FL, CVal(DAT_SETP_REG1.Text))
        WriteLine(FL, CVal(DAT_EFF_INT2.Text))
        WriteLine(FL, CVal(DAT_SETP_RLF1.Text))
        WriteLine(FL, CVal(DAT_BUILD_RLF1.Text))
        WriteLine(FL, CVal(DAT_QOUTP_STK1.Text))
        WriteLine(FL, CVal(DAT_SETP_REG2.Text))
        WriteLine(FL, CVal(DAT_SETP_RLF2.Text))
        WriteLine(FL, CVal(DAT_BUILD_RLF2.Text))
        WriteLine(FL, CVal(DAT_EFF_INT1.Text))
        WriteLine(FL, CVal(DAT_QOUTP_STK2.Text))
        WriteLine(FL, CVal(DAT_MINQ_DOWN.Text))
        WriteLine(FL, CVal(DAT_MAXQ_DOWN.Text))
        WriteLine(FL, CVal(DAT_UP_SUP1.Text))
        WriteLine(FL, CVal(DAT_INT1.Text))
        WriteLine(FL, CVal(DAT_UP_SUP2.Text))
        WriteLine(FL, CVal(DAT_INT2.Text))
        WriteLine(FL, CVal(DAT_OUTLET.Text))
        WriteLine(FL, CVal(DAT_EFF_STK1.Text))
        ' The eight station identity and revision fields are written with WriteLine, like the
        ' numbers above. WriteLine writes string values inside quotation marks, unlike the
        ' PrintLine sections that follow.
        WriteLine(FL, MakeStr(DAT_PREV_REV.Text))
        WriteLine(FL, MakeStr(DAT_STA_ID.Text))
        WriteLine(FL, MakeStr(DAT_STA_DESC.Text))
        WriteLine(FL, MakeStr(DAT_DIST_ID.Text))
        WriteLine(FL, MakeStr(DAT_LEGAL.Text))
        WriteLine(FL, MakeStr(DAT_LOC.Text))
        WriteLine(FL, MakeStr(DAT_REV_DATE.Text))
        WriteLine(FL, MakeStr(DAT_NEXT_REV.Text))
        WriteLine(FL, MakeStr(DAT_REV_BY.Text))

        ' The twelve unit selections are stored as the visible Text of each combo box, one raw
        ' line each. Reading them back depends on the same wording still being present in the
        ' lists.
        PrintLine(FL, UNIT_LST_EUS_SUP1.Text)
        PrintLine(FL, UNIT_LST_PUS_SUP1.Text)
        PrintLine(FL, UNIT_LST_ZUS_SUP1.Text)
        PrintLine(FL, UNIT_LST_TUS_SUP1.Text)
        PrintLine(FL, UNIT_LST_PUS_REG1.Text)
        PrintLine(FL, UNIT_LST_PUS_RLF1.Text)
        PrintLine(FL, UNIT_LST_PUS_REG2.Text)
        PrintLine(FL, UNIT_LST_PUS_RLF2.Text)
        PrintLine(FL, UNIT_LST_QUS.Text)
        PrintLine(FL, UNIT_LST_VELUS.Text)
        PrintLine(FL, UNIT_LST_AUS_RLF1.Text)
        PrintLine(FL, UNIT_LST_AUS_RLF2.Text)

        ' These four equation lists, and LST_CODE below, are written through Get_List_Itemdata.
        ' The remaining combo boxes store their displayed Text.
        PrintLine(FL, Get_List_Itemdata(DAT_LST_EQN_SUP1))
        PrintLine(FL, Get_List_Itemdata(DAT_LST_EQN_STK1))
        PrintLine(FL, Get_List_Itemdata(DAT_LST_EQN_INT2))
        PrintLine(FL, Get_List_Itemdata(DAT_LST_EQN_INT1))

        ' The regulator choice, relief-valve choice and relief count for each stage are saved as
        ' displayed text, stage 1 first and then stage 2.
        PrintLine(FL, DAT_LST_REG1.Text)
        PrintLine(FL, DAT_LST_RLF1.Text)
        PrintLine(FL, DAT_LST_NO_RLF1.Text)
        PrintLine(FL, DAT_LST_REG2.Text)
        PrintLine(FL, DAT_LST_RLF2.Text)
        PrintLine(FL, DAT_LST_NO_RLF2.Text)

        ' LST_MODE is saved by its Text here. Clear_Form, however, tests the same list through
        ' Get_List_Itemdata, so both forms of the selection matter.
        PrintLine(FL, LST_MODE.Text)
        PrintLine(FL, Get_List_Itemdata(LST_CODE))

        ' Each composition list is stored as its last index followed by one line per item. For
        ' example, a list of 3 components writes 2 and then three lines, while an empty list
        ' writes -1 and its loop does not run. The seven lists are always written in the order
        ' SUP1, INT1, STK1, SUP2, INT2, STK2, OUTLET.
        N = COMP_SUP1.Items.Count - 1
        PrintLine(FL, N)
        For I = 0 To N
            ' Each item is written as the text its ToString returns, with nothing else on the
            ' line.
            PrintLine(FL, COMP_SUP1.Items.Item(I).ToString())
        Next I

        N = COMP_INT1.Items.Count - 1
        PrintLine(FL, N)
        For I = 0 To N
            PrintLine(FL, COMP_INT1.Items.Item(I).ToString())
        Next I

        N = COMP_STK1.Items.Count - 1
        PrintLine(FL, N)
        For I = 0 To N
            PrintLine(FL, COMP_STK1.Items.Item(I).ToString())
        Next I

        N = COMP_SUP2.Items.Count - 1
        PrintLine(FL, N)
        For I = 0 To N
            PrintLine(FL, COMP_SUP2.Items.Item(I).ToString())
        Next I

        N = COMP_INT2.Items.Count - 1
        PrintLine(FL, N)
        For I = 0 To N
            PrintLine(FL, COMP_INT2.Items.Item(I).ToString())
        Next I

        N = COMP_STK2.Items.Count - 1
        PrintLine(FL, N)
        For I = 0 To N
            PrintLine(FL, COMP_STK2.Items.Item(I).ToString())
        Next I

        ' The outlet composition is the last list, and the checkbox and option states follow
        ' directly after it.
        N = COMP_OUTLET.Items.Count - 1
        PrintLine(FL, N)
        For I = 0 To N
            PrintLine(FL, COMP_OUTLET.Items.Item(I).ToString())
        Next I


        ' The first two lines hold the CheckState of the two stack checkboxes. The next two hold
        ' whether OPT_NORM_REG1 and OPT_NORM_REG2 are checked.
        PrintLine(FL, CK_ATMP_STK1.CheckState)
        PrintLine(FL, CK_ATMP_STK2.CheckState)
        PrintLine(FL, OPT_NORM_REG1.Checked)
        PrintLine(FL, OPT_NORM_REG2.Checked)

        ' The selected page of each TabControl is stored as well. The value is -1 when a control
        ' has no page selected.
        PrintLine(FL, TB_BOTTOM1.SelectedIndex)
        PrintLine(FL, TB_BOTTOM2.SelectedIndex)
        PrintLine(FL, TB_TOP.SelectedIndex)

        ' How many lines GP takes depends on Write_GP, and the notes' position in the file follows
        ' from that.
        Write_GP(FL, GP)

        'Write Notes
        PrintLine(FL, LOCAL_TITLE)
        PrintLine(FL, LOCAL_PROJECT)
        PrintLine(FL, LOCAL_PREPARED)
        PrintLine(FL, LOCAL_REVIEWED)
        PrintLine(FL, LOCAL_NOTES)

        ' Closing flushes the buffered lines and releases the file number obtained from FreeFile.
        FileClose(FL)
        CHANGED = 0
        ' This restores normal error handling. It runs only when every earlier statement in this
        ' method succeeded.
        On Error GoTo 0
        Exit Sub

SaveErr:
        FileClose(FL)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

' Clears the calculated data in the form
    Sub Clear_Form()
        ' CHANGED is set before the loading check, so a change made while the form is filling in
        ' still marks the data as changed.
        CHANGED = 1
        ' While FORM_LOADING is nonzero nothing else happens. Results stay on screen, CALC_DONE
        ' keeps its value and the button text is left unchanged.
        If FORM_LOADING Then Exit Sub

        ' Only computed boxes are emptied, so that stale results are not shown next to new inputs.
        ' The entered inputs that Save_Data writes, such as efficiencies, pressures and setpoints,
        ' are never touched here.
        DAT_OUTP_SUP1.Text = ""
        DAT_Q_SUP1.Text = ""
        DAT_MAXVEL_SUP1.Text = ""
        DAT_INP_REG1.Text = ""
        DAT_OUTP_REG1.Text = ""
        DAT_Q_REG1.Text = ""
        DAT_INP_INT1.Text = ""
        DAT_OUTP_INT1.Text = ""
        DAT_Q_INT1.Text = ""
        DAT_MAXVEL_INT1.Text = ""
        DAT_INP_RLF1.Text = ""
        DAT_OUTP_RLF1.Text = ""
        DAT_Q_RLF1.Text = ""
        DAT_OP_RLF1.Text = ""
        DAT_INP_STK1.Text = ""
        DAT_Q_STK1.Text = ""
        DAT_MAXVEL_STK1.Text = ""
        DAT_INP_SUP1.Text = ""
        DAT_OUTP_STK1.Text = ""

        DAT_OUTP_SUP2.Text = ""
        DAT_Q_SUP2.Text = ""
        DAT_MAXVEL_SUP2.Text = ""
        DAT_INP_REG2.Text = ""
        DAT_OUTP_REG2.Text = ""
        DAT_Q_REG2.Text = ""
        DAT_INP_INT2.Text = ""
        DAT_OUTP_INT2.Text = ""
        DAT_Q_INT2.Text = ""
        DAT_MAXVEL_INT2.Text = ""
        DAT_INP_RLF2.Text = ""
        DAT_OUTP_RLF2.Text = ""
        DAT_Q_RLF2.Text = ""
        DAT_OP_RLF2.Text = ""
        DAT_INP_STK2.Text = ""
        DAT_Q_STK2.Text = ""
        DAT_MAXVEL_STK2.Text = ""
        DAT_INP_SUP2.Text = ""
        DAT_OUTP_STK2.Text = ""
        DAT_INP_DOWN.Text = ""
        DAT_Q_DOWN.Text = ""
        DAT_OUTP_DOWN.Text = ""
        DAT_MAXVEL_DOWN.Text = ""

        ' These two boxes, and DAT_REG2 and DAT_RLFV2 below, hold per-stage results and are
        ' emptied like the pressures and flows.
        DAT_REG1.Text = ""
        DAT_RLFV1.Text = ""

        ' Each of the five pipe segments has three result boxes: MAXA, MAXC and MAOP. The segments
        ' are UP1, INT1, UP2, INT2 and OUT, and all fifteen boxes are cleared here.
        DAT_UP1_MAXA.Text = ""
        DAT_UP1_MAXC.Text = ""
        DAT_UP1_MAOP.Text = ""

        DAT_INT1_MAXA.Text = ""
        DAT_INT1_MAXC.Text = ""
        DAT_INT1_MAOP.Text = ""

        DAT_UP2_MAXA.Text = ""
        DAT_UP2_MAXC.Text = ""
        DAT_UP2_MAOP.Text = ""

        DAT_INT2_MAXA.Text = ""
        DAT_INT2_MAXC.Text = ""
        DAT_INT2_MAOP.Text = ""

        DAT_OUT_MAXA.Text = ""
        DAT_OUT_MAXC.Text = ""
        DAT_OUT_MAOP.Text = ""

        DAT_REG2.Text = ""
        DAT_RLFV2.Text = ""


        ' All three controls get the same colour value back from Set_VB_Color, so any colour set
        ' on them after a calculation is undone.
        DAT_REG1.ForeColor = Set_VB_Color(-2147483640)
        DAT_RLFV1.ForeColor = Set_VB_Color(-2147483640)
        LBL_REG1.ForeColor = Set_VB_Color(-2147483640)

        ' The label is reset to the not-calculated text only when the LST_MODE item data equals 2.
        ' In any other mode its text is left as it was, although its colour was still reset above.
        If Get_List_Itemdata(LST_MODE) = 2 Then LBL_REG1.Text = "*** Not Calculated ***"
        Reset_Tmr(1)
        ' Setting CALC_DONE to 0 records that the values on screen no longer come from a finished
        ' calculation.
        CALC_DONE = 0

        ' The ampersand makes the following letter, l, the button's keyboard mnemonic. The
        ' asterisks match the label's not-calculated text.
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
End Class
