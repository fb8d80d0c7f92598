Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the ForeColor already assigned to each box, never its text, so the result
    ''' reflects whatever colouring was applied before the call.
    ''' </summary>
    Sub Ck_Error()
        Dim NDX As Short
        Dim BAD_FLAG As Short
        Dim COM_FLAG As Short
        ' A zero in PREF(5) switches the whole check off: no flag array is touched and the timer
        ' is left as it is.
        If PREF(PREF_IDX_FLASH_TAB) = 0 Then
            Exit Sub
        End If
        'determine if any tab labels should be red
        COM_FLAG = 0
        BAD_FLAG = 0
        ' ToOle returns the colour as a BGR integer, so RED (255) means red 255, green 0, blue 0. Only
        ' exactly pure red counts; a dark red such as (128,0,0) gives 128 and is not flagged.
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_SUP1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_SUP1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_MAXVEL_SUP1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_SUP1.ForeColor) = RED Then BAD_FLAG = 1
        ' BAD_FLAG collects any red field within one group, while COM_FLAG collects across the
        ' groups of the whole stage so the top tab is marked once after all five groups.
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_1ST_BAD(TB_SUP) = 1
        End If
        BAD_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_REG1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_REG1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_REG1.ForeColor) = RED Then BAD_FLAG = 1
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_1ST_BAD(TB_REG) = 1
        End If
        BAD_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_INT1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_INT1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_INT1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_MAXVEL_INT1.ForeColor) = RED Then BAD_FLAG = 1
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_1ST_BAD(TB_INT) = 1
        End If
        BAD_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_RLF1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_RLF1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_RLF1.ForeColor) = RED Then BAD_FLAG = 1
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_1ST_BAD(TB_RLF) = 1
        End If
        BAD_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_STK1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_STK1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_MAXVEL_STK1.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_STK1.ForeColor) = RED Then BAD_FLAG = 1
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_1ST_BAD(TB_STK) = 1
        End If
        ' Worked case: if only DAT_INP_STK1 is red, the STK1 group sets TB_1ST_BAD(4) and
        ' COM_FLAG, so top tab 1 is flagged here.
        If COM_FLAG = 1 Then TB_TOP_BAD(TB_1ST) = 1

        ' Both flags are reset before the second stage so first-stage results do not carry into
        ' TB_TOP_BAD(2).
        COM_FLAG = 0
        BAD_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_SUP2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_SUP2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_MAXVEL_SUP2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_SUP2.ForeColor) = RED Then BAD_FLAG = 1
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_2ND_BAD(TB_SUP) = 1
        End If
        BAD_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_REG2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_REG2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_REG2.ForeColor) = RED Then BAD_FLAG = 1
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_2ND_BAD(TB_REG) = 1
        End If
        BAD_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_INT2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_INT2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_INT2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_MAXVEL_INT2.ForeColor) = RED Then BAD_FLAG = 1
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_2ND_BAD(TB_INT) = 1
        End If
        BAD_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_RLF2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_RLF2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_RLF2.ForeColor) = RED Then BAD_FLAG = 1
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_2ND_BAD(TB_RLF) = 1
        End If
        BAD_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_STK2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_STK2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_MAXVEL_STK2.ForeColor) = RED Then BAD_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_STK2.ForeColor) = RED Then BAD_FLAG = 1
        If BAD_FLAG Then
            COM_FLAG = 1
            TB_2ND_BAD(TB_STK) = 1
        End If
        ' Worked case: if only DAT_Q_STK2 is red, TB_2ND_BAD(4) and TB_TOP_BAD(2) become 1. The
        ' final loop then reaches index 2, provided entries 0 and 1 are still zero, and enables
        ' the timer.
        If COM_FLAG = 1 Then TB_TOP_BAD(TB_2ND) = 1

        ' The downstream fields and the limit fields have no sub-tab array, so a single red one
        ' marks top tab 3 directly.
        COM_FLAG = 0
        If System.Drawing.ColorTranslator.ToOle(DAT_INP_DOWN.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_Q_DOWN.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_DOWN.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_MAXVEL_DOWN.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_UP1_MAXC.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_UP1_MAOP.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_INT1_MAXA.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_INT1_MAXC.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_INT1_MAOP.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_UP2_MAXA.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_UP2_MAXC.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_UP2_MAOP.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_INT2_MAXA.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_INT2_MAXC.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_INT2_MAOP.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUT_MAXA.ForeColor) = RED Then COM_FLAG = 1
        If System.Drawing.ColorTranslator.ToOle(DAT_OUT_MAXC.ForeColor) = RED Then COM_FLAG = 1
        If COM_FLAG = 1 Then
            TB_TOP_BAD(TB_OUT) = 1
        End If
        If PREF(PREF_IDX_FLASH_TAB) = 0 Then Exit Sub
        ' Top tab 4 is decided from the four boxes below and the limit boxes. The four boxes count
        ' only while visible, so a hidden red box never flags the tab.
        COM_FLAG = 0
        If DAT_REG1.Visible Then
            If System.Drawing.ColorTranslator.ToOle(DAT_REG1.ForeColor) = RED Then COM_FLAG = 1
        End If
        If DAT_RLFV1.Visible Then
            If System.Drawing.ColorTranslator.ToOle(DAT_RLFV1.ForeColor) = RED Then COM_FLAG = 1
        End If
        If DAT_REG2.Visible Then
            If System.Drawing.ColorTranslator.ToOle(DAT_REG2.ForeColor) = RED Then COM_FLAG = 1
        End If
        If DAT_RLFV2.Visible Then
            If System.Drawing.ColorTranslator.ToOle(DAT_RLFV2.ForeColor) = RED Then COM_FLAG = 1
        End If
        ' Any red limit box among these also marks top tab 4. For example, a red DAT_UP1_MAXC sets
        ' both TB_TOP_BAD(3) above and TB_TOP_BAD(4) here.
        For NDX = 306 To 318 Step 3
            If System.Drawing.ColorTranslator.ToOle(DAT_UP1_MAXA.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_UP1_MAXC.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_UP1_MAOP.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_INT1_MAXA.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_INT1_MAXC.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_INT1_MAOP.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_UP2_MAXA.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_UP2_MAXC.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_UP2_MAOP.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_INT2_MAXA.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_INT2_MAXC.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_INT2_MAOP.ForeColor) = RED Then COM_FLAG = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_OUT_MAXA.ForeColor) = RED Then COM_FLAG = 1
        Next
        ' As with tab 3, one red field is enough to set the flag, and nothing in this routine
        ' resets it.
        If (COM_FLAG = 1) Then
            TB_TOP_BAD(TB_COMP) = 1
        End If
        ' Scans from index 0 upwards and stops at the first flagged tab. If no flag is set, the
        ' timer is left unchanged rather than turned off, and TB_TOP_BAD needs an entry for every
        ' tab page or the indexing fails.
        For NDX = 0 To TB_TOP.TabPages.Count - 1
            If TB_TOP_BAD(NDX) Then
                TMR_1.Enabled = True
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' When CALC_OK is nonzero, reruns the calculation by calling the Calc button's Click handler
    ''' directly, with CMD_CALC as sender and a new empty EventArgs, so no real click is needed.
    ''' When CALC_OK is zero, clears the form instead.
    ''' </summary>
    Sub CK_Calc()
        If CALC_OK Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If
    End Sub
End Class
