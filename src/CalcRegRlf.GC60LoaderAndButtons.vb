Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from an open calculation file by reading fields strictly in sequence, so
    ''' every Input or LineInput must stay in the same order as the file was written; adding,
    ''' removing or reordering one read shifts every later value into the wrong control. verno picks
    ''' how the basecase block is read, and the method ends by clearing calculated results so
    ''' nothing from a previous run survives the load.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim FINP As Short
        Dim IDUM, J, CC As Short
        Dim SDUM, DDUM As String
        Dim DYNDUM As Single
        Dim LUSDUM As String
        ' From here until On Error GoTo 0, any statement that raises an error is skipped and
        ' execution continues with the next one, so a bad field does not stop the rest of the
        ' load.
        On Error Resume Next
        ' A freshly loaded file has no valid calculation result until the user calculates again.
        CALC_OK = 0
        ' FreeFile hands out a file number not currently in use, so this read cannot collide with
        ' another open file.
        FINP = FreeFile()
        FileOpen(FINP, DATAFILE, OpenMode.Input)
        ' The first field and the rest of its line are read into SDUM and never used; they only
        ' move the reader past the heading line.
        Input(FINP, SDUM)
        SDUM = LineInput(FINP)
        'read supply pressure conditions
        Input(FINP, DYNDUM)
        ' The format keeps at least one integer digit and up to ten decimals with no trailing
        ' zeros, e.g. 2.5 shows as "2.5", 100 as "100" and 0.25 as "0.25".
        DAT_EFF_SUP.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_PMIN_SUP.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_PMAX_SUP.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_Z.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_T_SUP.Text = Format(DYNDUM, "0.##########")
        'read stack data
        Input(FINP, DYNDUM)
        DAT_EFF_STK.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_PSET_REG.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_QMIN_OUT.Text = Format(DYNDUM, "0.##########")
        'read inlet data
        Input(FINP, DYNDUM)
        DAT_EFF_INT.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_PSET_RLF.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_BUILDUP.Text = Format(DYNDUM, "0.##########")
        ' This field goes straight into the text box as a string, so it is not reformatted like
        ' the numeric fields around it.
        Input(FINP, DDUM)
        DAT_PREVIOUS.Text = DDUM
        'read outlet data
        Input(FINP, DYNDUM)
        DAT_MAOPUP.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_MAOPINT.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_MAOPOUT.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_PVENT.Text = Format(DYNDUM, "0.##########")
        Input(FINP, DYNDUM)
        DAT_QMAX_OUT.Text = Format(DYNDUM, "0.##########")
        'other stuff
        Input(FINP, DDUM)
        DAT_STA_ID.Text = DDUM
        Input(FINP, DDUM)
        DAT_STA_DESC.Text = DDUM
        Input(FINP, DDUM)
        DAT_DIST_ID.Text = DDUM
        Input(FINP, DDUM)
        DAT_LEGAL.Text = DDUM
        Input(FINP, DDUM)
        DAT_LOC.Text = DDUM
        Input(FINP, DDUM)
        DAT_DATE.Text = DDUM
        Input(FINP, DDUM)
        DAT_NEXT.Text = DDUM
        Input(FINP, DDUM)
        DAT_BY.Text = DDUM
        'Get unit styles
        Input(FINP, SDUM)
        ' Set_List selects the list entry matching the saved text, restoring each unit style the
        ' file was saved with.
        Call Set_List(UNIT_LST_EUS, SDUM)
        Input(FINP, SDUM)
        Call Set_List(UNIT_LST_PUS1, SDUM)
        ' This unit value is held in LUSDUM and applied to UNIT_LST_ZUS only after the file is
        ' closed and normal error handling is back on, so a failure there is not silently skipped.
        Input(FINP, LUSDUM)
        Input(FINP, SDUM)
        Call Set_List(UNIT_LST_TUS, SDUM)
        Input(FINP, SDUM)
        Call Set_List(UNIT_LST_PUS2, SDUM)
        Input(FINP, SDUM)
        Call Set_List(UNIT_LST_QUS, SDUM)
        Input(FINP, SDUM)
        Call Set_List(UNIT_LST_PUS3, SDUM)
        Input(FINP, SDUM)
        Call Set_List(UNIT_LST_AUS, SDUM)
        Input(FINP, SDUM)
        Call Set_List(UNIT_LST_VELUS, SDUM)
        'Get Setpoint units and code class
        Input(FINP, IDUM)
        ' These two lists are restored by item data value rather than by display text.
        Call Set_List_Itemdata(LST_MODE, IDUM)
        Input(FINP, IDUM)
        Call Set_List_Itemdata(LST_CODE, IDUM)
        'Get List settings
        SDUM = LineInput(FINP)
        Call Set_List(DAT_LST_REG, SDUM)
        SDUM = LineInput(FINP)
        Call Set_List(DAT_LST_RLF, SDUM)
        SDUM = LineInput(FINP)
        Call Set_List(DAT_LST_NV, SDUM)
        Input(FINP, DYNDUM)
        ' The equipment selections are stored as numbers and narrowed with CShort to match
        ' Set_List_Itemdata.
        Call Set_List_Itemdata(DAT_LST_EQ_SUP, CShort(DYNDUM))
        Input(FINP, DYNDUM)
        Call Set_List_Itemdata(DAT_LST_EQ_INT, CShort(DYNDUM))
        Input(FINP, DYNDUM)
        Call Set_List_Itemdata(DAT_LST_EQ_STK, CShort(DYNDUM))
        'Get supply/stack/inlet/outlet components
        COMP_SUPPLY.Items.Clear()
        ' CC holds the last index, not the count: CC = 2 reads three lines, and CC = -1 reads
        ' none. Blank lines are still read so the file position stays in step, but they are not
        ' added to the list.
        Input(FINP, CC)
        If CC >= 0 Then
            For J = 0 To CC
                DDUM = LineInput(FINP)
                If DDUM <> "" Then
                    COMP_SUPPLY.Items.Add(DDUM)
                End If
            Next J
        End If
        COMP_INT.Items.Clear()
        Input(FINP, CC)
        If CC >= 0 Then
            For J = 0 To CC
                DDUM = LineInput(FINP)
                If DDUM <> "" Then
                    COMP_INT.Items.Add(DDUM)
                End If
            Next J
        End If
        COMP_STACK.Items.Clear()
        Input(FINP, CC)
        If CC >= 0 Then
            For J = 0 To CC
                DDUM = LineInput(FINP)
                If DDUM <> "" Then
                    COMP_STACK.Items.Add(DDUM)
                End If
            Next J
        End If
        COMP_OUT.Items.Clear()
        Input(FINP, CC)
        If CC >= 0 Then
            For J = 0 To CC
                DDUM = LineInput(FINP)
                If DDUM <> "" Then
                    COMP_OUT.Items.Add(DDUM)
                End If
            Next J
        End If
        'Get reference pressure style
        Input(FINP, IDUM)
        ' The stored integer maps directly onto CheckState: 0 is unchecked, 1 checked and 2
        ' indeterminate.
        CK_PATM.CheckState = CType(IDUM, CheckState)
        'Get basecase conditions
        If verno > 60 Then
            Call Read_GP_GC60(FINP, GP, 1)
        Else
            Call Read_GP_GC60(FINP, GP, 0)
        End If
        ' Set_Patm runs after GP is loaded so the form follows the atmospheric pressure method
        ' stored in the file.
        Call Set_Patm(GP.PATM_METHOD)
        'Get prtg list
        For J = 0 To GRD_REQS.RowCount - 1
            Input(FINP, SDUM)
            DYNDUM = CVal(SDUM)
            If DYNDUM <> 0 Then
                GRD_REQS.Rows(J).Cells(2).Value = Format(DYNDUM, "0.##########")
            Else
                GRD_REQS.Rows(J).Cells(2).Value = ""
            End If
            SDUM = LineInput(FINP)
            GRD_REQS.Rows(J).Cells(3).Value = SDUM
            Input(FINP, DYNDUM)
            PRTG(J) = DYNDUM
        Next J
        'Get pressure limit data
        DDUM = ""
        Input(FINP, DDUM)
        Input(FINP, DDUM)
        ' The text field is converted to a number and used as the CheckState of the include box.
        CK_INCLUDE.CheckState = CShort(DDUM)
        Input(FINP, DDUM)
        GRD_LIMITS.Rows(0).Cells(1).Value = DDUM
        Input(FINP, DDUM)
        GRD_LIMITS.Rows(0).Cells(2).Value = DDUM
        Input(FINP, DDUM)
        Input(FINP, DDUM)
        GRD_LIMITS.Rows(1).Cells(1).Value = DDUM
        Input(FINP, DDUM)
        GRD_LIMITS.Rows(1).Cells(2).Value = DDUM
        Input(FINP, DDUM)
        Input(FINP, DDUM)
        GRD_LIMITS.Rows(2).Cells(1).Value = DDUM
        Input(FINP, DDUM)
        GRD_LIMITS.Rows(2).Cells(2).Value = DDUM
        Input(FINP, DDUM)
        Input(FINP, DDUM)
        Input(FINP, DDUM)
        Input(FINP, DDUM)
        Input(FINP, DDUM)
        Input(FINP, DDUM)
        ' After the six unused fields above, this read gives the drawing path; the next field is
        ' read and not used.
        Input(FINP, DDUM)
        DAT_DRAWING.Text = DDUM
        Input(FINP, DDUM)
        ' The note header values are read as whole lines so commas inside them are kept.
        LOCAL_TITLE = LineInput(FINP)
        LOCAL_PROJECT = LineInput(FINP)
        LOCAL_PREPARED = LineInput(FINP)
        LOCAL_REVIEWED = LineInput(FINP)
        ' CalcNotes.Notes_IO reads the notes from the same open file number, so it must run before
        ' FileClose.
        LOCAL_NOTES = CalcNotes.Notes_IO(FINP)
        FileClose(FINP)
        ' Errors raise normally again from this point, including for the unit list and Clear_Form
        ' calls below.
        On Error GoTo 0
        Call Set_List(UNIT_LST_ZUS, LUSDUM)
        'Clear calculated form data
        Call Clear_Form()
    End Sub
    
    ''' <summary>
    ''' One handler serves every input control: when Form_Key_Press_Clear reports Enter, the
    ''' calculation check runs, so pressing Enter in any field works like asking for a result.
    ''' </summary>
    Private Sub DAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    DAT_PREVIOUS.KeyPress, DAT_STA_ID.KeyPress, DAT_DIST_ID.KeyPress, DAT_LEGAL.KeyPress, DAT_STA_DESC.KeyPress, DAT_LOC.KeyPress, DAT_DATE.KeyPress, DAT_NEXT.KeyPress, DAT_BY.KeyPress, DAT_EFF_SUP.KeyPress, DAT_T_SUP.KeyPress, DAT_Z.KeyPress, DAT_PMAX_SUP.KeyPress, DAT_LST_EQ_SUP.KeyPress, DAT_PMIN_SUP.KeyPress, DAT_LST_REG.KeyPress, DAT_PSET_REG.KeyPress, DAT_LST_EQ_INT.KeyPress, DAT_EFF_INT.KeyPress, DAT_LST_NV.KeyPress, DAT_LST_RLF.KeyPress, DAT_PSET_RLF.KeyPress, DAT_BUILDUP.KeyPress, DAT_PVENT.KeyPress, DAT_LST_EQ_STK.KeyPress, DAT_EFF_STK.KeyPress, DAT_QMIN_OUT.KeyPress, DAT_QMAX_OUT.KeyPress, DAT_MAOPINT.KeyPress, DAT_MAOPUP.KeyPress, DAT_MAOPOUT.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then
            Call CK_Calc()
        End If

    End Sub
    
    Private Sub CMD_ADD_SUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_SUP.Click
        ' A return of 0 from Comp_Add means the list changed, so calculated results are cleared;
        ' any other return leaves them.
        If Comp_Add(COMP_SUPPLY, 1, 1) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_CALC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CALC.Click
        ' Old results are cleared before CALC_OK is set to 1, so Calculate starts from an empty
        ' result area.
        Call Clear_Form()
        CALC_OK = 1
        Call Calculate()

    End Sub
    
    Private Sub CMD_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the save dialog is cancelled; otherwise the data is
        ' written to FILENAME as it stands after the dialog.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(FILENAME)
            ' The title bar is updated to show the lower-cased file name.
            Me.Text = "Regulator & Relief Valve System - " & LCase(FILENAME) & "..." 'Show that form is saved
        End If

    End Sub
    
    Private Sub CMD_PRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PRINT.Click
3:      SetPrint.ShowDialog()
        ' APP_CANCEL is set by the dialogs; a nonzero value means the user backed out, so printing
        ' stops.
        If APP_CANCEL <> 0 Then Exit Sub
        ' The style is reset to 0 before the output dialog opens, so the standard report is
        ' printed unless that dialog changes it.
        PRINT_OUTPUT_STYLE = 0
        SetOutput.ShowDialog()
        ' Cancelling the output dialog jumps back to label 3 and reopens print setup, so the user
        ' steps back one dialog instead of leaving printing.
        If APP_CANCEL <> 0 Then GoTo 3
        'Finally print it
        If Do_Print_Vars() Then
            ' Style 2 prints the inspection report, 1 the short report and 0 the standard report;
            ' any other value prints nothing.
            Select Case PRINT_OUTPUT_STYLE
            Case 2
                ' Each case attaches its page handler only for this print and removes it after the
                ' Try, even when printing fails. Otherwise a later print would raise PrintPage
                ' into every handler still attached.
                AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Inspection
                Try
                    PRINT_DOC.Print()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Inspection
            Case 1
                AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Short
                Try
                    PRINT_DOC.Print()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Short
            Case 0
                AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Standard
                Try
                    PRINT_DOC.Print()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Standard
            End Select
        End If
        ' PRINT_DOC is disposed whether or not anything printed, but this is not reached when the
        ' setup dialog is cancelled at the first step.
        PRINT_DOC.Dispose()
        
    End Sub
    
    Private Sub CMD_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click
        ' The save prompt appears only when the form has a file name and CHANGED is nonzero. Yes
        ' saves then closes, No closes without saving, and Cancel keeps the form open.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
            Case vbCancel
                Exit Sub
            Case vbYes
                Call Save_Data(FILENAME)
            End Select
        End If
        ' CANCEL_OK = 0 marks a normal close, while the Cancel button closes with CANCEL_OK = 1.
        CANCEL_OK = 0
        Me.Close()
        
    End Sub
    
    Private Sub CMD_BCOND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BASE.Click
        Dim edat As Short
        edat = 0
        ' If the base conditions dialog is cancelled, Get_Base_Props, Set_Patm and Clear_Form are
        ' all skipped.
        Call Set_Base_Props(edat, GP)
        If APP_CANCEL <> 0 Then Exit Sub
        ' edat is reassigned so the second call receives 0 whatever value it holds after the first
        ' call.
        edat = 0
        Call Get_Base_Props(edat, GP)
        'turn off the patm modifications
        Call Set_Patm(GP.PATM_METHOD)
        'clear
        Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_OPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_OPEN.Click
        Dim result As Boolean
        ' Only a successful Get_File resets CALC_OK, clears results and puts the file name in the
        ' title bar; a failed or cancelled open leaves the form as it was.
        result = Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE)
        If result = True Then
            CALC_OK = 0
            Call Clear_Form()
            Me.Text = "Regulator & Relief Valve System - " & LCase(FILENAME) & "..." 'Show that file is loaded
        End If
        
    End Sub
    
    Private Sub CMD_DEL_SUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_SUP.Click
        ' Delete, insert and clear on each component list follow one pattern: any change to a list
        ' clears calculated results.
        If Comp_Del(COMP_SUPPLY) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_INS_SUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_SUP.Click
        If Comp_Insert(COMP_SUPPLY, 1, 1) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_CLR_SUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_SUP.Click
        COMP_SUPPLY.Items.Clear()
        'Clear calculated form data
        Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_ADD_INT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_INT.Click
        ' The inlet list passes 2 as the last argument, where the supply, stack and outlet lists
        ' pass 1.
        If Comp_Add(COMP_INT, 1, 2) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_DEL_INT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_INT.Click
        If Comp_Del(COMP_INT) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_INS_INT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_INT.Click
        If Comp_Insert(COMP_INT, 1, 2) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_CLR_INT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_INT.Click
        COMP_INT.Items.Clear()
        'Clear calculated form data
        Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_ADD_STK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_STK.Click
        If Comp_Add(COMP_STACK, 1, 1) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_DEL_STK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_STK.Click
        If Comp_Del(COMP_STACK) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_INS_STK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_STK.Click
        If Comp_Insert(COMP_STACK, 1, 1) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_CLR_STK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_STK.Click
        COMP_STACK.Items.Clear()
        'Clear calculated form data
        Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_NOTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NOTE.Click
        ' The LOCAL_ note fields filled by Get_GC60 are handed to the notes editor.
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
        
    End Sub
    
    Private Sub CMD_CLEAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
        
    End Sub
    
    Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
        'cancel the calculation & return to main form
        CANCEL_OK = 1
        ' Closing with CANCEL_OK = 1 tells the caller the calculation was abandoned.
        Me.Close()
        
    End Sub
    
    Private Sub CMD_CALCDATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CALCDATE.Click
        ' The next inspection date is worked out from the text in DAT_DATE and written into
        ' DAT_NEXT, replacing whatever was there.
        DAT_NEXT.Text = Calc_Code_Date(MakeStr(DAT_DATE.Text))
        
    End Sub
    
    Private Sub CMD_ADD_OUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_OUT.Click
        If Comp_Add(COMP_OUT, 1, 1) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_DEL_OUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_OUT.Click
        If Comp_Del(COMP_OUT) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_INS_OUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_OUT.Click
        If Comp_Insert(COMP_OUT, 1, 1) = 0 Then Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_CLR_OUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_OUT.Click
        COMP_OUT.Items.Clear()
        'Clear calculated form data
        Call Clear_Form()
        
    End Sub
    
    Private Sub CMD_SEL_REG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_REG.Click
        ' DEV_SELECT_STYLE tells the selection dialog which kind of device to show, 2 here and 1
        ' for relief valves. DEV_SELECT_LAST_CODE carries the current code in and returns the
        ' chosen code.
        DEV_SELECT_STYLE = 2
        DEV_SELECT_LAST_CODE = DAT_LST_REG.Text
        SelectDevice.ShowDialog()
        'back from select device form
        If APP_CANCEL = 0 Then
            ' Only when the dialog was not cancelled is the returned code selected in the list and
            ' the calculation check run.
            Call Set_List(DAT_LST_REG, DEV_SELECT_LAST_CODE)
            Call CK_Calc()
        End If
        
    End Sub
    
    Private Sub CMD_SEL_RLF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_RLF.Click
        DEV_SELECT_STYLE = 1
        DEV_SELECT_LAST_CODE = DAT_LST_RLF.Text
        SelectDevice.ShowDialog()
        'back from select device form
        If APP_CANCEL = 0 Then
            Call Set_List(DAT_LST_RLF, DEV_SELECT_LAST_CODE)
            Call CK_Calc()
        End If
        
    End Sub
    
    Private Sub CMD_REG_INFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_REG_INFO.Click
        Dim icode As Long
        ' Get_List_Itemdata returns -1 when the selected entry has no device data, and then a
        ' warning is shown instead of the device window.
        icode = Get_List_Itemdata(DAT_LST_REG)
        If icode <> -1 Then
            Call Show_Device(1, 0, icode, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
        
    End Sub
    
    Private Sub CMD_RLF_INFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_RLF_INFO.Click
        Dim icode As Long
        icode = Get_List_Itemdata(DAT_LST_RLF)
        If icode <> -1 Then
            ' The first argument is 6 for a relief valve where the regulator information button
            ' passes 1.
            Call Show_Device(6, 0, icode, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
        
    End Sub
    
    Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
        
        ' The form name selects which help document is opened.
        Call Show_Help_PDF(Me.Name)

    End Sub
    
    Private Sub CMD_BROWSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BROWSE.Click
        ' Hide_Edit(1) runs before the drawing file dialog opens.
        Call Hide_Edit(1)
        Dim LFILE As String
        LFILE = Get_DWG_File(DAT_DRAWING.Text)
        ' A cancelled browse leaves the current drawing path unchanged.
        If APP_CANCEL = 0 Then
            DAT_DRAWING.Text = LFILE
        End If
        
    End Sub
    
    Private Sub CMD_BACK1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BACK1.Click
        ' The back button on the first page jumps to the last tab.
        TAB.SelectedIndex = TAB.TabPages.Count - 1
        
    End Sub
    
    Private Sub CMD_NEXT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT1.Click
        ' Each next button moves one tab forward from the currently selected tab.
        TAB.SelectedIndex = TAB.SelectedIndex + 1
        
    End Sub
    
    Private Sub CMD_NEXT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT2.Click
        TAB.SelectedIndex = TAB.SelectedIndex + 1
        
    End Sub
    
    Private Sub CMD_NEXT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT3.Click
        TAB.SelectedIndex = TAB.SelectedIndex + 1
        
    End Sub
    
    Private Sub CMD_NEXT4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT4.Click
        TAB.SelectedIndex = TAB.SelectedIndex + 1
        
    End Sub
    
    Private Sub CMD_NEXT5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT5.Click
        TAB.SelectedIndex = TAB.SelectedIndex + 1
        
    End Sub
    
    Private Sub CMD_NEXT6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT6.Click
        TAB.SelectedIndex = TAB.SelectedIndex + 1
        
    End Sub
    
    Private Sub CMD_NEXT7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT7.Click
        TAB.SelectedIndex = TAB.SelectedIndex + 1
        
    End Sub
    
    Private Sub CMD_NEXT8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT8.Click
        TAB.SelectedIndex = TAB.SelectedIndex + 1
        
    End Sub

End Class
