Partial Friend Class CalcOrifice
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Cancel in the prompt keeps the form open. Any other answer falls through to the close.
  ''' </summary>
  Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

    If FILENAME <> "" And CHANGED Then

      Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, Title:="LantaNia Message...")
        Case MsgBoxResult.Cancel
          Exit Sub
        Case MsgBoxResult.Yes
          Save_Data(FILENAME)
      End Select

    End If

    ' Clearing this before Close lets FormClosed save the working values to the ini file.
    CANCEL_OK = 0

    Me.Close()

  End Sub

  Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

    Show_Help_PDF(Name)

  End Sub

  Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

    Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

  End Sub

  ''' <summary>
  ''' Get_File returns True only when a file was chosen. The form is then cleared and retitled. For
  ''' example, a FILENAME of "D:\Jobs\Meter1.ORF" gives the title "Orifice Meter Values -
  ''' d:\jobs\meter1.orf...".
  ''' </summary>
  Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

    If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = True Then

      CALC_OK = 0

      Clear_Form()

      Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."

    End If

  End Sub

  Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

    ' The print setup dialog reports a cancel through the global APP_CANCEL rather than a return
    ' value, so Print_Calc runs only when that flag is clear.
    SetPrint.ShowDialog()

    If APP_CANCEL Then Exit Sub

    Print_Calc(Me)

  End Sub

  Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

    ' File_IO returns "CANCEL" when the user backs out. Otherwise FILENAME holds the chosen path
    ' before Save_Data runs.
    If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub

    Save_Data(FILENAME)

    Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."

  End Sub

  Private Sub CMD_SEL_TUBE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_TUBE.Click

    ' The current code seeds the picker so it opens on the selected pipe. The picker hands the
    ' chosen code back through the same global.
    PIPE_SELECT_LAST_CODE = DAT_LST_TUBE.Text
    SelectPipe.ShowDialog()

    If APP_CANCEL Then Exit Sub

    Set_List(DAT_LST_TUBE, PIPE_SELECT_LAST_CODE)

  End Sub

  Private Sub CMD_SEL_XORF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_XORF.Click

    ' Style 4 is shared with the tube selector. The value and its unit go to the dialog through
    ' globals and come back through the same globals when it is accepted.
    SET_SELECT_VAL = DAT_XORF.Text
    SET_SELECT_UNIT = UNIT_LST_XUS.Text
    SET_SELECT_STYLE = 4
    ' The unit may be changed here, and the chosen unit is written back to the shared UNIT_LST_XUS
    ' list before the check and recalculation.
    SelectData.UNIT_LST.Enabled = True
    SelectData.ShowDialog()

    If APP_CANCEL Then Exit Sub

    DAT_XORF.Text = SET_SELECT_VAL
    Set_List(UNIT_LST_XUS, SET_SELECT_UNIT)
    CK_Calc()

  End Sub

  Private Sub CMD_SEL_XTUBE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_XTUBE.Click

    SET_SELECT_VAL = DAT_XTUBE.Text
    SET_SELECT_UNIT = UNIT_LST_XUS.Text
    SET_SELECT_STYLE = 4
    ' The unit list is locked because UNIT_LST_XUS also serves the orifice value. Only the value
    ' comes back, and the form is cleared instead of recalculated.
    SelectData.UNIT_LST.Enabled = False
    SelectData.ShowDialog()

    If APP_CANCEL Then Exit Sub

    DAT_XTUBE.Text = SET_SELECT_VAL
    Clear_Form()

  End Sub

  Private Sub CMD_TUBE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO_TUBE.Click
    Dim pipe_idx As Short

    ' Get_Pipe_Idx returns -1 when the size/type code has no stored pipe data. In that case a
    ' warning is shown instead of the device dialog.
    pipe_idx = Get_Pipe_Idx(DAT_LST_TUBE.Text)

    If pipe_idx <> -1 Then
      Show_Device(0, 0, pipe_idx, "", "", "", "", "")
    Else
      MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
    End If

  End Sub

  Private Sub DAT_DP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DP.Enter

    Form_Got_Focus(DAT_DP)

  End Sub

  Private Sub DAT_DP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DP.KeyPress

    ' Form_Key_Press_Clear returns the key it leaves in effect. Only a carriage return (the Enter
    ' key) triggers CK_Calc, and every data box follows this pattern.
    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_LST_TUBE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_TUBE.SelectedIndexChanged

    ' A new pipe code invalidates any shown results, so the form is cleared rather than
    ' recalculated.
    Clear_Form()

  End Sub

  Private Sub DAT_LST_TUBE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_TUBE.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_ORF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ORF.Enter

    Form_Got_Focus(DAT_ORF)

  End Sub

  Private Sub DAT_ORF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ORF.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_Q_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Q.Enter

    Form_Got_Focus(DAT_Q)

  End Sub

  Private Sub DAT_Q_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_RT_ORF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_RT_ORF.Enter

    Form_Got_Focus(DAT_RT_ORF)

  End Sub

  Private Sub DAT_RT_ORF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_RT_ORF.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_RT_TUBE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_RT_TUBE.Enter

    Form_Got_Focus(DAT_RT_TUBE)

  End Sub

  Private Sub DAT_RT_TUBE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_RT_TUBE.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_SP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SP.Enter

    Form_Got_Focus(DAT_SP)

  End Sub

  Private Sub DAT_SP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SP.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_TF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TF.Enter

    Form_Got_Focus(DAT_TF)

  End Sub

  Private Sub DAT_TF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TF.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_XORF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_XORF.Enter

    Form_Got_Focus(DAT_XORF)

  End Sub

  Private Sub DAT_XORF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_XORF.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_XTUBE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_XTUBE.Enter

    Form_Got_Focus(DAT_XTUBE)

  End Sub

  Private Sub DAT_XTUBE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_XTUBE.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter

    Form_Got_Focus(DAT_Z)

  End Sub

  Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_ZB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZB.Enter

    Form_Got_Focus(DAT_ZB)

  End Sub

  Private Sub DAT_ZB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZB.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  Private Sub DAT_ZF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ZF.Enter

    Form_Got_Focus(DAT_ZF)

  End Sub

  Private Sub DAT_ZF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ZF.KeyPress

    If Form_Key_Press_Clear(Me, eventArgs, True) = Asc(vbCr) Then CK_Calc()

  End Sub

  ''' <summary>
  ''' When the form loses focus, its entered values are published to SHARED_METER_DATA for the other
  ''' calculation forms. FORMNO and this instance are recorded as the source, and Clear_Share
  ''' uses the style set in Load. Nothing is shared when PREF(2) is zero.
  ''' </summary>
  Private Sub CalcOrifice_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

    If CANCEL_OK Then Exit Sub
    If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

    SHARED_FORMNO = FORMNO
    SHARED_FORM = Me
    Clear_Share(APPFORM(FORMNO).STYLE)

    With SHARED_METER_DATA
      .CODE = DAT_LST_TUBE.Text
      .ORF = DAT_ORF.Text
      .DUS = UNIT_LST_DUS.Text
      .Q = DAT_Q.Text
      .QUS = UNIT_LST_QUS.Text
      .DP = DAT_DP.Text
      .DPUS = UNIT_LST_DPUS.Text
      .SP = DAT_SP.Text
      .PUS = UNIT_LST_PUS.Text
      .Z = DAT_Z.Text
      .ZUS = UNIT_LST_ZUS.Text
      .PA_METHOD = GP.PATM_METHOD
      .TF = DAT_TF.Text
      .TUS = UNIT_LST_TUS.Text

      ' Optional groups are copied only while their boxes are visible. Hidden groups keep whatever
      ' Clear_Share left.
      If (DAT_RT_ORF.Visible) Then
        .TR_ORF = DAT_RT_ORF.Text
        .TR_US = UNIT_LST_TRUS.Text
        .X_ORF = DAT_XORF.Text
        .X_US = UNIT_LST_XUS.Text
      End If

      ' Both temperature groups write the same TR_US and X_US fields. Both read the same two unit
      ' lists, so the value is identical whichever group writes last.
      If (DAT_RT_TUBE.Visible) Then
        .TR_TUBE = DAT_RT_TUBE.Text
        .TR_US = UNIT_LST_TRUS.Text
        .X_TUBE = DAT_XTUBE.Text
        .X_US = UNIT_LST_XUS.Text
      End If

      If (DAT_ZB.Visible) Then
        .ZB = DAT_ZB.Text
        .ZF = DAT_ZF.Text
      End If

      .Z_METHOD = GP.Z_METHOD
      .VELUS = UNIT_LST_VELUS.Text

    End With

  End Sub

  ''' <summary>
  ''' Load fixes ZF at 1, builds the pick lists and sets defaults, and runs Form_Initialize. It arms
  ''' FIRST_PAINT last so the shared-data import waits for the first paint.
  ''' </summary>
  Private Sub CalcOrifice_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    CALC_OK = 0

    ' Set to 1 here and back to 0 in FormClosed.
    BASE_BLOCK = 1

    ' Zf must be set to 1 at this point.

    ZF = 1.0#

    FORM_LOADING = 1
    CALC_DONE = False
    CMD_CALC.Text = "*** Ca&lculate ***"

    Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

    Enable_Help_CMD(Name, CMD_HELP)

    ' Clear_Share reads this style in Deactivate.
    APPFORM(FORMNO).STYLE = 5

    Make_List_Prop(DAT_LST_TUBE, "PIPE", -1)
    Make_List_Units(UNIT_LST_DUS, "DUS", -1)
    Make_List_Units(UNIT_LST_DPUS, "PUS", -1)
    Make_List_Units(UNIT_LST_QUS, "QUS", -1)
    Make_List_Units(UNIT_LST_PUS, "PUS", -1)
    Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
    Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
    Make_List_Units(UNIT_LST_TUS, "TUS", -1)
    Make_List_Units(UNIT_LST_TRUS, "TUS", -1)
    Make_List_Units(UNIT_LST_XUS, "XUS", -1)
    Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)

    ' Each entry carries a numeric id that does not follow display order: the 2013 AGA report is 4
    ' and ISO 5167 is 3. Save_Data stores the displayed text, not the id.
    With LST_METHOD.Items
      .Add(New LISTITEM("American Gas Association Report No 3 1985", 1))
      .Add(New LISTITEM("American Gas Association Report No 3 1992", 2))
      .Add(New LISTITEM("American Gas Association Report No 3 2013", 4))
      .Add(New LISTITEM("International Standard Organization 5167", 3))
    End With

    ' Index 0 is the 1985 AGA entry.
    LST_METHOD.SelectedIndex = 0

    Form_Initialize(Me, VER_NO, FRM_INI_PATH)

    DAT_TUBE_VEL.BackColor = Set_VB_Color(8454143)
    DAT_ORF_VEL.BackColor = Set_VB_Color(8454143)
    DAT_OTHER.BackColor = Set_VB_Color(8454143)

    FIRST_PAINT = True
    FORM_LOADING = 0

  End Sub

  ''' <summary>
  ''' Only the first paint after Load does any work. Ck_Shared_Form(FORMNO) returning 0 means there is
  ''' nothing to import, and 2 hands the import to Set_Shared_Form. Any other result copies
  ''' SHARED_METER_DATA field by field. Every exit clears CHANGED, so imported values do not count
  ''' as user edits.
  ''' </summary>
  Private Sub CalcOrifice_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    If FIRST_PAINT = False Then
      CHANGED = False
      Exit Sub
    End If

    If PREF(PREF_IDX_SHARE_DATA) = 0 Then
      FIRST_PAINT = False
      CHANGED = False
      Exit Sub
    End If

    Select Case Ck_Shared_Form(FORMNO)

      Case Is = SHARE_FORMNO.NONE
        FIRST_PAINT = False
        CHANGED = False
        Exit Sub

      Case Is = SHARE_FORMNO.SAME
        Set_Shared_Form(Me)
        FIRST_PAINT = False
        CHANGED = False
        Exit Sub

      Case Else

    End Select

    With SHARED_METER_DATA

      ' Fields are copied only when nonempty, so a blank shared value leaves the form's own entry
      ' in place. Both the pipe code and the orifice size restore the diameter unit.
      If .CODE <> "" Then
        DAT_LST_TUBE.Text = .CODE
        Set_List(UNIT_LST_DUS, .DUS)
      End If

      If .ORF <> "" Then
        DAT_ORF.Text = .ORF
        Set_List(UNIT_LST_DUS, .DUS)
      End If

      If .Q <> "" Then
        DAT_Q.Text = .Q
        Set_List(UNIT_LST_QUS, .QUS)
      End If

      If .DP <> "" Then
        DAT_DP.Text = .DP
        Set_List(UNIT_LST_DPUS, .DPUS)
      End If

      If .SP <> "" Then
        DAT_SP.Text = .SP
        Set_List(UNIT_LST_PUS, .PUS)
      End If

      ' The shared atmospheric pressure method is applied before the elevation value is placed.
      If .Z <> "" Then
        GP.PATM_METHOD = .PA_METHOD
        Set_Patm(.PA_METHOD)
        DAT_Z.Text = .Z
        Set_List(UNIT_LST_ZUS, .ZUS)
      End If

      If .TF <> "" Then
        DAT_TF.Text = .TF
        Set_List(UNIT_LST_TUS, .TUS)
      End If

      ' The Z method is set before the base and flowing compressibility boxes are filled.
      If .ZB <> "" Then
        Set_ZF(.Z_METHOD)
        DAT_ZB.Text = .ZB
        DAT_ZF.Text = .ZF
      End If

      If (.TR_ORF <> "") Then
        DAT_RT_ORF.Text = .TR_ORF
        DAT_XORF.Text = .X_ORF
        Set_List(UNIT_LST_TRUS, .TR_US)
        Set_List(UNIT_LST_XUS, .X_US)
        ' The unit-change handler is called directly, so its handling runs for the restored unit.
        UNIT_LST_XUS_SelectedIndexChanged(UNIT_LST_XUS, New System.EventArgs())
      End If

      ' The tube values are restored without units because they share the unit lists set by the
      ' orifice group above.
      If (.TR_TUBE <> "") Then
        DAT_RT_TUBE.Text = .TR_TUBE
        DAT_XTUBE.Text = .X_TUBE
      End If

      If .VELUS <> "" Then Set_List(UNIT_LST_VELUS, .VELUS)

    End With

    FIRST_PAINT = False
    CHANGED = False

  End Sub

  ''' <summary>
  ''' The working values are saved in the calculation-file layout. For example, with FRM_INI_PATH
  ''' "C:\GC\" and Name "CalcOrifice", the file is "C:\GC\CalcOrifice.ini". The window placement is
  ''' saved afterwards, then BASE_BLOCK is released.
  ''' </summary>
  Private Sub CalcOrifice_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    If CANCEL_OK = False Then
      Save_Data(FRM_INI_PATH & Me.Name & ".ini")
    End If

    Save_Form(Me, FORMNO, 0, 1)

    BASE_BLOCK = 0

    Try
      form_calc_table.close()
    Catch ex As Exception
    End Try

  End Sub

  ''' <summary>
  ''' The order of writes is the file format: two header lines, thirteen numeric values, unit texts,
  ''' pipe code, method text, CALC_ITEM, two option codes, the GP block, then the five note fields.
  ''' No I/O error reaches the caller. A failure stops the save, closes the file and shows a
  ''' warning.
  ''' </summary>
  Public Sub Save_Data(ByRef FILE As String)

    On Error GoTo Save_Error

    Dim fnum As Short

    ' FreeFile supplies an unused file number, so this file cannot collide with another open
    ' handle.
    fnum = FreeFile()
    FileOpen(fnum, FILE, OpenMode.Output)

    PrintLine(fnum, VER_NO)
    PrintLine(fnum, PRGM_VER)

    ' Values pass through CVal before writing, and WriteLine stores them in the runtime's
    ' comma-delimited Write format.
    WriteLine(fnum, CVal(DAT_ORF.Text))
    WriteLine(fnum, CVal(DAT_DP.Text))
    WriteLine(fnum, CVal(DAT_Q.Text))
    WriteLine(fnum, CVal(DAT_SP.Text))
    WriteLine(fnum, CVal(DAT_Z.Text))
    WriteLine(fnum, CVal(DAT_TF.Text))
    WriteLine(fnum, CVal(DAT_RT_ORF.Text))
    WriteLine(fnum, CVal(DAT_RT_TUBE.Text))
    WriteLine(fnum, CVal(DAT_XORF.Text))
    WriteLine(fnum, CVal(DAT_XTUBE.Text))
    WriteLine(fnum, CVal(DAT_ZB.Text))
    WriteLine(fnum, CVal(DAT_ZF.Text))
    WriteLine(fnum, CVal(DAT_ZS.Text))

    ' Unit names, the pipe code and the method text are written as plain lines.
    PrintLine(fnum, UNIT_LST_DUS.Text)
    PrintLine(fnum, UNIT_LST_DPUS.Text)
    PrintLine(fnum, UNIT_LST_QUS.Text)
    PrintLine(fnum, UNIT_LST_PUS.Text)
    PrintLine(fnum, UNIT_LST_ZUS.Text)
    PrintLine(fnum, UNIT_LST_TUS.Text)
    PrintLine(fnum, UNIT_LST_TRUS.Text)
    PrintLine(fnum, UNIT_LST_XUS.Text)
    PrintLine(fnum, UNIT_LST_VELUS.Text)
    PrintLine(fnum, DAT_LST_TUBE.Text)
    PrintLine(fnum, LST_METHOD.Text)

    PrintLine(fnum, CALC_ITEM)
    ' The tap code is 1 when OPT_PIPE is checked, 2 when OPT_CORNER is checked, and 0 when neither
    ' is.
    PrintLine(fnum, If(OPT_PIPE.Checked, 1S, If(OPT_CORNER.Checked, 2S, 0S)))
    ' The code is 4 when OPT_DOWN is checked and 3 otherwise.
    PrintLine(fnum, If(OPT_DOWN.Checked, 4S, 3S))

    Write_GP(fnum, GP)

    ' The note fields come last and are written as plain lines. Text with embedded line breaks
    ' therefore spans several lines in the file.
    PrintLine(fnum, LOCAL_TITLE)
    PrintLine(fnum, LOCAL_PROJECT)
    PrintLine(fnum, LOCAL_PREPARED)
    PrintLine(fnum, LOCAL_REVIEWED)
    PrintLine(fnum, LOCAL_NOTES)

    FileClose(fnum)

    On Error GoTo 0

    Exit Sub

Save_Error:
    MsgBox("Unable To Save Calculation File " & FILE & ".", MsgBoxStyle.Exclamation, "LantaNia Warning...")
    Resume Save_Close

Save_Close:
    On Error Resume Next
    FileClose(fnum)
    On Error GoTo 0

  End Sub

End Class
