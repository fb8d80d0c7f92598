Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcOrifice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads an older orifice file into the form; VERNO 1 or 2 is chosen by File_Router, and only
    ''' VERNO above 1 reads a stored ZS value. Each field is read in a fixed order, so a change to
    ''' the read sequence shifts every later field.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)
        ' Receives each numeric field before it is formatted into its text box; Format with
        ' "0.##########" writes 1.5 as "1.5" and 2 as "2".
        Dim HOLD_SINGLE As Single
        ' The leading block of this format holds HOLD_LINE+1 values that are read and discarded,
        ' because the loop runs from 0 to HOLD_LINE.
        Dim HOLD_LINE As Short
        ' The second skipped block runs from 100 to END_LINE, so it discards END_LINE-99 values;
        ' for example, END_LINE 104 skips 5, and any END_LINE below 100 skips none.
        Dim END_LINE As Short
        ' Holds each unit line in turn; the unit lines pass through Convert_Legacy_Units before
        ' Set_List, except the tube line and the method line.
        Dim UNIT_LINE As String = ""
        ' Keeps the ZUS unit line apart, because Set_Patm rebuilds the UNIT_LST_ZUS list later,
        ' and an earlier selection would be lost.
        Dim UNIT_LINE_ZUS As String = ""
        Dim HOLDER As String = ""
        Dim FILE_NO As Short
        ' Serves first as the counter of the skip loops and then as the holder of the two option
        ' codes.
        Dim LINE_NO As Short

        ' From here until On Error GoTo 0, any failing read or control update is skipped, and
        ' loading goes on to the next step.
        On Error Resume Next
        'READ FILE PARAMETERS
10:     CALC_OK = 0
        ' FreeFile returns an unused file number, so this read does not collide with other open
        ' files.
        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input, OpenAccess.Default)
20:     Input(FILE_NO, UNIT_LINE)
30:     UNIT_LINE = LineInput(FILE_NO)
40:     Input(FILE_NO, END_LINE)
50:     Input(FILE_NO, HOLD_LINE)
55:     For LINE_NO = 0 To HOLD_LINE
56:         Input(FILE_NO, HOLDER)
57:     Next LINE_NO
58:     For LINE_NO = 100 To END_LINE
59:         Input(FILE_NO, HOLDER)
60:     Next LINE_NO
70:     Input(FILE_NO, HOLD_SINGLE)
80:     DAT_ORF.Text = Format(HOLD_SINGLE, "0.##########")
90:     Input(FILE_NO, HOLD_SINGLE)
100:    DAT_DP.Text = Format(HOLD_SINGLE, "0.##########")
110:    Input(FILE_NO, HOLD_SINGLE)
120:    DAT_Q.Text = Format(HOLD_SINGLE, "0.##########")
130:    Input(FILE_NO, HOLD_SINGLE)
140:    DAT_SP.Text = Format(HOLD_SINGLE, "0.##########")
150:    Input(FILE_NO, HOLD_SINGLE)
160:    DAT_Z.Text = Format(HOLD_SINGLE, "0.##########")

170:    Input(FILE_NO, HOLD_SINGLE)
180:    DAT_TF.Text = Format(HOLD_SINGLE, "0.##########")
190:    Input(FILE_NO, HOLD_SINGLE)
200:    DAT_RT_ORF.Text = Format(HOLD_SINGLE, "0.##########")
210:    Input(FILE_NO, HOLD_SINGLE)
220:    DAT_RT_TUBE.Text = Format(HOLD_SINGLE, "0.##########")
230:    Input(FILE_NO, HOLD_SINGLE)
240:    DAT_XORF.Text = Format(HOLD_SINGLE, "0.##########")
250:    Input(FILE_NO, HOLD_SINGLE)
260:    DAT_XTUBE.Text = Format(HOLD_SINGLE, "0.##########")
270:    Input(FILE_NO, HOLD_SINGLE)
280:    DAT_ZB.Text = Format(HOLD_SINGLE, "0.##########")
290:    Input(FILE_NO, HOLD_SINGLE)
300:    DAT_ZF.Text = Format(HOLD_SINGLE, "0.##########")
305:    If VERNO > 1 Then
306:      Input(FILE_NO, HOLD_SINGLE)
307:      DAT_ZS.Text = Format(HOLD_SINGLE, "0.##########")
308:    Else
309:      DAT_ZS.Text = DAT_ZB.Text
310:    End If

320:    UNIT_LINE = LineInput(FILE_NO)
321:    UNIT_LINE = Convert_Legacy_Units(UNIT_LINE)
330:    Set_List(UNIT_LST_DUS, UNIT_LINE)
340:    UNIT_LINE = LineInput(FILE_NO)
341:    UNIT_LINE = Convert_Legacy_Units(UNIT_LINE)
350:    Set_List(UNIT_LST_DPUS, UNIT_LINE)
360:    UNIT_LINE = LineInput(FILE_NO)
361:    UNIT_LINE = Convert_Legacy_Units(UNIT_LINE)
370:    Set_List(UNIT_LST_QUS, UNIT_LINE)
380:    UNIT_LINE = LineInput(FILE_NO)
381:    UNIT_LINE = Convert_Legacy_Units(UNIT_LINE)
390:    Set_List(UNIT_LST_PUS, UNIT_LINE)
400:    UNIT_LINE_ZUS = LineInput(FILE_NO)
401:    UNIT_LINE_ZUS = Convert_Legacy_Units(UNIT_LINE_ZUS)
410:    UNIT_LINE = LineInput(FILE_NO)
411:    UNIT_LINE = Convert_Legacy_Units(UNIT_LINE)
420:    Set_List(UNIT_LST_TUS, UNIT_LINE)
430:    UNIT_LINE = LineInput(FILE_NO)
431:    UNIT_LINE = Convert_Legacy_Units(UNIT_LINE)
440:    Set_List(UNIT_LST_TRUS, UNIT_LINE)
450:    UNIT_LINE = LineInput(FILE_NO)
451:    UNIT_LINE = Convert_Legacy_Units(UNIT_LINE)
460:    Set_List(UNIT_LST_XUS, UNIT_LINE)
470:    UNIT_LINE = LineInput(FILE_NO)
471:    UNIT_LINE = Convert_Legacy_Units(UNIT_LINE)
480:    Set_List(UNIT_LST_VELUS, UNIT_LINE)
490:    UNIT_LINE = LineInput(FILE_NO)
491:    Set_List(DAT_LST_TUBE, UNIT_LINE)
1399:   UNIT_LINE = LineInput(FILE_NO)
1400:   Set_List(LST_METHOD, UNIT_LINE)
1410:   Input(FILE_NO, CALC_ITEM)
    ' CALC_ITEM comes from the file and picks the quantity being solved for; a stored 0 is turned
    ' into 1 and handled like the orifice case, a stored 1 makes no Calc_Click call, and 2 and 3
    ' select differential pressure and flow.
    Select Case CALC_ITEM
        Case 0
501:        CALC_ITEM = 1
502:        Calc_Click(CALC_LBL_ORF, DAT_ORF)
        Case 2
510:        Calc_Click(CALC_LBL_DP, DAT_DP)
        Case 3
520:        Calc_Click(CALC_LBL_Q, DAT_Q)
    End Select
530:    Input(FILE_NO, LINE_NO)
540:    Select Case LINE_NO
            ' Tap codes: 0 selects flange, 1 pipe and 2 corner; any other value leaves the current
            ' button checked. Setting Checked raises CheckedChanged, which clears results.
            Case 0
550:            OPT_FLANGE.Checked = True
            Case 1
560:            OPT_PIPE.Checked = True
            Case 2
570:            OPT_CORNER.Checked = True
580:    End Select
590:    Input(FILE_NO, LINE_NO)
610:    Select Case LINE_NO
            ' The second option code uses 3 and 4 rather than 0 and 1; the values are matched as
            ' stored.
            Case 3
                OPT_UP.Checked = True
            Case 4
620:            OPT_DOWN.Checked = True
630:    End Select
1329:   FNCT_GP.Read_GP_GC60(FILE_NO, GP, 0)
1411:   Set_ZF(GP.Z_METHOD)
1420:   Set_Patm(GP.PATM_METHOD)
1429:LOCAL_TITLE = LineInput(FILE_NO)
1430:LOCAL_PROJECT = LineInput(FILE_NO)
1440:LOCAL_PREPARED = LineInput(FILE_NO)
1450:LOCAL_REVIEWED = LineInput(FILE_NO)
1460:LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
3600:    FileClose(FILE_NO)
3610:    On Error GoTo 0
4160:    Set_List(UNIT_LST_ZUS, UNIT_LINE_ZUS)
7000:    Clear_Form()
5960: End Sub

' Z_METHOD 11 shows the base, flowing and ZS compressibility inputs and turns any value of zero or
' below into "1" (for example, "0" or "-0.2" becomes "1"); every other method hides them and
' leaves their text as it is.
Public Sub Set_ZF(ByRef Z_METHOD As Short)
5970:   Select Case Z_METHOD
        Case 11
5980:   LBL_ZB.Visible = True
5990:   DAT_ZB.Visible = True
6000:   If CVal(DAT_ZB.Text) <= 0 Then DAT_ZB.Text = "1"
6010:   LBL_ZF.Visible = True
6020:   DAT_ZF.Visible = True
6030:   If CVal(DAT_ZF.Text) <= 0 Then DAT_ZF.Text = "1"
6031:   LBL_ZS.Visible = True
6032:   DAT_ZS.Visible = True
6033:   If CVal(DAT_ZS.Text) <= 0 Then DAT_ZS.Text = "1"
6050:   Case Else
6060:   LBL_ZB.Visible = False
6070:   DAT_ZB.Visible = False
6080:   LBL_ZF.Visible = False
6090:   DAT_ZF.Visible = False
6091:   LBL_ZS.Visible = False
6092:   DAT_ZS.Visible = False
6100:   End Select

6110: End Sub
Public Sub Show_Selection(ByRef Index As Short)
6240: End Sub

' Adjusts the Z input for PA_METHOD: 0 disables it, 11 makes it an absolute atmospheric pressure,
' and any other value makes it an elevation.
Public Sub Set_Patm(ByRef PA_METHOD As Short)
5060:Dim HOLD_LINE_ZUS As String = UNIT_LST_ZUS.Text
5061:Dim ABS_BARO As Short
5062:ABS_BARO = 0
5063:    If VB.Left(LBL_Z.Text, 1) = "A" Then ABS_BARO = 1
5064:    Select Case PA_METHOD
            ' This case changes only the enabled state, so the label keeps its last caption.
            Case 0
5065:           LBL_Z.Enabled = False
5066:           DAT_Z.Enabled = False
5067:           UNIT_LST_ZUS.Enabled = False
            ' If the label already began with "A", the list held absolute pressure units before,
            ' so the earlier choice is restored; otherwise Set_Pus_Abs derives the unit from the
            ' pressure unit list.
            Case 11
5083:           LBL_Z.Text = "Atm Pressure:"
5171:           LBL_Z.Enabled = True
5180:           DAT_Z.Enabled = True
5190:           UNIT_LST_ZUS.Enabled = True
5200:           Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
5201:           If ABS_BARO Then
5205:               Set_List(UNIT_LST_ZUS, HOLD_LINE_ZUS)
5206:           Else
5207:               Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
5208:           End If
5210:       Case Else
5220:           LBL_Z.Text = "Elevation:"
5230:           LBL_Z.Enabled = True
5240:           DAT_Z.Enabled = True
5250:           UNIT_LST_ZUS.Enabled = True
5260:           Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
5270:           Set_List(UNIT_LST_ZUS, HOLD_LINE_ZUS)
5280:   End Select
5290: End Sub

' CALC_OK gates what Enter does: when it is nonzero the results are recalculated, and when it is
' zero the form is only cleared. Both loaders set it to 0, and the table menu sets it to 1.
Public Sub CK_Calc()
6400:   If CALC_OK Then
6410:      CMD_CALC_Click(CMD_CALC, New System.EventArgs())
6420:   Else
6430:      Clear_Form()
6440:   End If
6450: End Sub

' CheckedChanged fires on the button being unchecked as well as on the one being checked; the
' Checked test makes a switch clear the form only once. eventSender is an Object, so reading
' Checked relies on late binding.
Private Sub OPT_CORNER_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_CORNER.CheckedChanged
       If eventSender.Checked Then Clear_Form()
    End Sub
    Private Sub OPT_CORNER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_CORNER.KeyPress
        ' Form_Key_Press_Clear returns the key code, and 13 is Enter, which routes through
        ' CK_Calc; the option buttons and unit lists below all follow this same pattern.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub OPT_DOWN_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_DOWN.CheckedChanged
        If eventSender.Checked Then Clear_Form()
    End Sub
    Private Sub OPT_DOWN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_DOWN.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub OPT_FLANGE_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_FLANGE.CheckedChanged
        If eventSender.Checked Then Clear_Form()
    End Sub
    Private Sub OPT_FLANGE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_FLANGE.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub OPT_PIPE_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_PIPE.CheckedChanged
        If eventSender.Checked Then Clear_Form()
    End Sub
    Private Sub OPT_PIPE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_PIPE.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub OPT_UP_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OPT_UP.CheckedChanged
        If eventSender.Checked Then Clear_Form()
    End Sub
    Private Sub OPT_UP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_UP.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' A change in any unit list invalidates the shown results, so the form is cleared instead of
    ''' recalculated.
    ''' </summary>
    Private Sub UNIT_LST_DPUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DPUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_DPUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DPUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        ' Keeps the unit label beside the orifice input in step with the selected diameter unit
        ' before the clear.
        UNITS_ORF.Text = UNIT_LST_DUS.Text
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_TRUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TRUS.SelectedIndexChanged
        ' Mirrors the selected unit into the label beside the tube input, as the DUS, VELUS and
        ' XUS handlers do for their own labels.
        UNITS_RT_TUBE.Text = UNIT_LST_TRUS.Text
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_TRUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TRUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_VELUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged
        UNITS_ORF_VEL.Text = UNIT_LST_VELUS.Text
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_VELUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    Private Sub UNIT_LST_XUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_XUS.SelectedIndexChanged
        UNITS_XTUBE.Text = UNIT_LST_XUS.Text
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_XUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_XUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' Loaders and Set_Patm repopulate this list, which can fire this handler; each loader ends
    ''' with Clear_Form regardless.
    ''' </summary>
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Loads the newer file layout: it has no skip blocks and no legacy unit conversion, and ZS is
    ''' always read. A verno above 60 makes the GP reader use mode 1 instead of 0.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        ' Holds the two option codes, the role that LINE_NO plays in Get_GC50.
        Dim HOLD_LINE As Short
        Dim HOLD_SINGLE As Single
        Dim UNIT_LINE As String = ""
        ' Held back for the same reason as in Get_GC50: it is applied only after Set_Patm has
        ' rebuilt the ZUS list.
        Dim UNIT_LINE_ZUS As String = ""
        Dim FILE_NO As Short

        ' Errors are ignored up to On Error GoTo 0, as in Get_GC50.
        On Error Resume Next
        'READ FILE PARAMETERS
10:     CALC_OK = 0
        FILE_NO = FreeFile()
        FileOpen(FILE_NO, DATAFILE, OpenMode.Input, OpenAccess.Default)
20:     Input(FILE_NO, UNIT_LINE)
30:     UNIT_LINE = LineInput(FILE_NO)
80:     Input(FILE_NO, HOLD_SINGLE)
81:     DAT_ORF.Text = Format(HOLD_SINGLE, "0.##########")
100:    Input(FILE_NO, HOLD_SINGLE)
101:    DAT_DP.Text = Format(HOLD_SINGLE, "0.##########")
120:    Input(FILE_NO, HOLD_SINGLE)
121:    DAT_Q.Text = Format(HOLD_SINGLE, "0.##########")
140:    Input(FILE_NO, HOLD_SINGLE)
141:    DAT_SP.Text = Format(HOLD_SINGLE, "0.##########")
160:    Input(FILE_NO, HOLD_SINGLE)
161:    DAT_Z.Text = Format(HOLD_SINGLE, "0.##########")
180:    Input(FILE_NO, HOLD_SINGLE)
181:    DAT_TF.Text = Format(HOLD_SINGLE, "0.##########")
200:    Input(FILE_NO, HOLD_SINGLE)
201:    DAT_RT_ORF.Text = Format(HOLD_SINGLE, "0.##########")
220:    Input(FILE_NO, HOLD_SINGLE)
221:    DAT_RT_TUBE.Text = Format(HOLD_SINGLE, "0.##########")
240:    Input(FILE_NO, HOLD_SINGLE)
241:    DAT_XORF.Text = Format(HOLD_SINGLE, "0.##########")
260:    Input(FILE_NO, HOLD_SINGLE)
261:    DAT_XTUBE.Text = Format(HOLD_SINGLE, "0.##########")
280:    Input(FILE_NO, HOLD_SINGLE)
281:    DAT_ZB.Text = Format(HOLD_SINGLE, "0.##########")
300:    Input(FILE_NO, HOLD_SINGLE)
301:    DAT_ZF.Text = Format(HOLD_SINGLE, "0.##########")
320:    Input(FILE_NO, HOLD_SINGLE)
321:    DAT_ZS.Text = Format(HOLD_SINGLE, "0.##########")

330:    UNIT_LINE = LineInput(FILE_NO)
340:    Set_List(UNIT_LST_DUS, UNIT_LINE)
350:    UNIT_LINE = LineInput(FILE_NO)
360:    Set_List(UNIT_LST_DPUS, UNIT_LINE)
370:    UNIT_LINE = LineInput(FILE_NO)
380:    Set_List(UNIT_LST_QUS, UNIT_LINE)
390:    UNIT_LINE = LineInput(FILE_NO)
400:    Set_List(UNIT_LST_PUS, UNIT_LINE)
401:    UNIT_LINE_ZUS = LineInput(FILE_NO)
410:    UNIT_LINE = LineInput(FILE_NO)
420:    Set_List(UNIT_LST_TUS, UNIT_LINE)
430:    UNIT_LINE = LineInput(FILE_NO)
440:    Set_List(UNIT_LST_TRUS, UNIT_LINE)
450:    UNIT_LINE = LineInput(FILE_NO)
460:    Set_List(UNIT_LST_XUS, UNIT_LINE)
470:    UNIT_LINE = LineInput(FILE_NO)
480:    Set_List(UNIT_LST_VELUS, UNIT_LINE)
490:    UNIT_LINE = LineInput(FILE_NO)
491:    DAT_LST_TUBE.Text = UNIT_LINE
1399:   UNIT_LINE = LineInput(FILE_NO)
1400:   Set_List(LST_METHOD, UNIT_LINE)
1410:   Input(FILE_NO, CALC_ITEM)
    ' Same mapping as in Get_GC50: 0 becomes 1 with the orifice selected, and 2 and 3 pick
    ' differential pressure and flow.
    Select Case CALC_ITEM
        Case 0
501:        CALC_ITEM = 1
502:        Calc_Click(CALC_LBL_ORF, DAT_ORF)
        Case 2
510:        Calc_Click(CALC_LBL_DP, DAT_DP)
        Case 3
520:        Calc_Click(CALC_LBL_Q, DAT_Q)
    End Select
530:    Input(FILE_NO, HOLD_LINE)
540:    Select Case HOLD_LINE
            ' Codes 0, 1 and 2 select the flange, pipe and corner taps.
            Case 0
550:            OPT_FLANGE.Checked = True
            Case 1
560:            OPT_PIPE.Checked = True
            Case 2
570:            OPT_CORNER.Checked = True
580:    End Select
590:    Input(FILE_NO, HOLD_LINE)
610:    Select Case HOLD_LINE
            ' Codes 3 and 4 select up and down; other values change nothing.
            Case 3
                OPT_UP.Checked = True
            Case 4
620:            OPT_DOWN.Checked = True
630:    End Select
1328:   If verno > 60 Then
1329:     FNCT_GP.Read_GP_GC60(FILE_NO, GP, 1)
1330:   Else
1331:     FNCT_GP.Read_GP_GC60(FILE_NO, GP, 0)
1332:   End If
1411:   Set_ZF(GP.Z_METHOD)
1420:   Set_Patm(GP.PATM_METHOD)
1429:LOCAL_TITLE = LineInput(FILE_NO)
1430:LOCAL_PROJECT = LineInput(FILE_NO)
1440:LOCAL_PREPARED = LineInput(FILE_NO)
1450:LOCAL_REVIEWED = LineInput(FILE_NO)
1460:LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
3600:    FileClose(FILE_NO)
3610:    On Error GoTo 0
4160:    Set_List(UNIT_LST_ZUS, UNIT_LINE_ZUS)
7000:    Clear_Form()
5960: End Sub

    ' Puts the focus on the method list once the form is first displayed.
    Private Sub CalcOrifice_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        LST_METHOD.Focus()
    End Sub

    Private Sub CMD_CON_MEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        ' Opens CON_MEN through Show_Context_Menu, with the clicked button passed in as the
        ' sender.
        Show_Context_Menu(CON_MEN, sender)
    End Sub
    ''' <summary>
    ''' Clears old results before running the table calculation, then sets CALC_OK so that later
    ''' Enter presses recalculate instead of only clearing.
    ''' </summary>
    Private Sub MENU_CALC_TABLE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MENU_CALC_TABLE.Click
        Clear_Form()
        CALC_OK = 1
        Calculate(1)
    End Sub

    ''' <summary>
    ''' Returns 1 after dispatching to a loader, -1 for an unrecognised version string, and 0 for
    ''' "CANCEL", since False stored in a Short is 0.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        ' Every case except Case Else and "CANCEL" overwrites this value.
        File_Router = False
100:    Select Case ver_str
            ' Cases are tested in order, so VER_NO reaches Get_GC60 with 61 only when it differs
            ' from the strings above. For example, "GC52_ORF" calls Get_GC50 with 2, so ZS is read
            ' from the file rather than copied from ZB.
            Case "GC40_ORF"
110:            Get_GC40(filename)
120:            File_Router = 1
130:        Case "GC51_ORF"
140:            Get_GC50(filename, 1)
150:            File_Router = 1
160:        Case "GC52_ORF"
170:            Get_GC50(filename, 2)
180:            File_Router = 1
190:        Case "GC60_ORF"
200:            Get_GC60(filename, 60)
201:            File_Router = 1
202:        Case VER_NO
203:            Get_GC60(filename, 61)
204:            File_Router = 1
210:        Case "CANCEL"
220:        Case Else
230:            File_Router = -1
240:     End Select
250: End Function
    ' Creates a fresh CalcOrifice and hands it to Open_Duplicate_Form together with this form as
    ' the source.
    Private Sub MENU_OPEN_DUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
        Dim NewForm As New CalcOrifice
        Open_Duplicate_Form(Me, NewForm)
    End Sub
End Class
