#Region "Imports"
Imports VB = Microsoft.VisualBasic
#End Region

#Region "CalcRelief Class"
Partial Friend Class CalcRelief
    Inherits System.Windows.Forms.Form

#Region "Controls"
#End Region

#Region "Local Constants and Variables"
#End Region

#Region "Form-Level Events"
    Private Sub CalcRelief_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim FILE As String

        ' The settings file is named after the form and placed in FRM_INI_PATH, so each start of
        ' this form reads back the same file.
        If CANCEL_OK = 0 Then
            FILE = FRM_INI_PATH & Me.Name & ".ini"
            Call Save_Data(FILE)
        End If
        Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
        ' Reset here after the form state has been saved.
        FNCT_GLOBAL.BASE_BLOCK = 0
        Try
            form_calc_table.close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UNIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged, UNIT_LST_ZUS.SelectedIndexChanged, UNIT_LST_TUS.SelectedIndexChanged, UNIT_LST_VELUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_ST.KeyPress
        ' Only a Return key reported by Form_Key_Press_Clear starts the calculation check; other
        ' keys do nothing here.
        Select Case Form_Key_Press_Clear(Me, eventArgs, True)
            Case System.Windows.Forms.Keys.Return
                Call CK_Calc()
        End Select
    End Sub

    Private Sub DAT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_ST.SelectedIndexChanged
        Dim Index As Short
        ' Set_Pressure returns -1 when the station text matches no entry, and the rated box then
        ' shows "Not Found".
        Index = Set_Pressure()
        If Index > -1 Then
            Call Set_Labels(Index)
            ' OK_A_LIST is a Short, so Not is bitwise: Not 0 gives -1 and Not 1 gives -2, both
            ' true. Only OK_A_LIST = -1 lets the code go on. Leaving here also skips Clear_Form,
            ' so earlier results stay on screen.
            If Not OK_A_LIST Then
                Exit Sub
            Else
                ' Copied only when something other than the valve value is being solved (CALC_ITEM
                ' nonzero), so the required value starts equal to the rated one.
                If CALC_ITEM Then DAT_CGCALC.Text = DAT_CGRATE.Text
            End If
        Else
            DAT_CGRATE.Text = "Not Found"
        End If
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress, UNIT_LST_QUS.KeyPress, UNIT_LST_ZUS.KeyPress, UNIT_LST_TUS.KeyPress, UNIT_LST_VELUS.KeyPress, UNIT_LST_AUS.KeyPress
        Select Case Form_Key_Press_Clear(Me, eventArgs, True)
            Case System.Windows.Forms.Keys.Return
                Call CK_Calc()
        End Select
    End Sub
#End Region

#Region "Local Procedures"
    Private Sub Set_Labels(ByRef Index As Short)
        Dim AUS_STR As String
        AUS_STR = ""

        With RLF(Index)
            ' Equation codes 12 to 14, 19 and 20 compare flow areas. Every other code compares
            ' valve factors, and the area unit list is then hidden.
            Select Case .EQ
                Case 12 To 14, 19, 20
                    LBL_CGRATE.Text = "Rated Area:"
                    CALC_LBL_CG.Text = "Required Area:"
                    LBL_RATIO.Text = "Area Ratio:"
                    cg_ok = -1
                    ' Once the area list is enabled, later station changes go through its own
                    ' change handler instead of setting the rated area here.
                    If UNIT_LST_AUS.Enabled Then
                        UNIT_LST_AUS_SelectedIndexChanged(UNIT_LST_AUS, New System.EventArgs())
                    Else
                        ' The station's table unit is mapped to a list entry. The list is filled
                        ' and the rated area written while it is still disabled, and only then
                        ' enabled, so this branch runs once per switch to an area station.
                        AUS_STR = FNCT_RV.Map_Rlf_Table_Aus(FNCT_APP.MakeStr(.AUS))
                        Call FNCT_LIST.Set_List(UNIT_LST_AUS, AUS_STR)
                        DAT_CGRATE.Text = Format(.A, FNCT_DEC.DEC(44).FORMAT_STR)
                        UNIT_LST_AUS.Visible = True
                        UNIT_LST_AUS.Enabled = True
                    End If
                    UNITS_AREA.Visible = True
                Case Else
                    LBL_CGRATE.Text = "Rated Valve Factor:"
                    CALC_LBL_CG.Text = "Required Valve Factor:"
                    LBL_RATIO.Text = "Valve Factor Ratio:"
                    UNIT_LST_AUS.Visible = False
                    UNIT_LST_AUS.Enabled = False
                    UNITS_AREA.Visible = False
                    ' The rated valve factor uses decimal format 40 and the rated area uses format
                    ' 44, so each is shown with its own precision.
                    DAT_CGRATE.Text = Format(.CV, FNCT_DEC.DEC(40).FORMAT_STR)
            End Select
        End With
    End Sub

    Public Sub Save_Data(ByRef FILE As String)
        Dim FNUM As Short
        ' Any failure (a file that can't be opened, a failed write) is skipped, and the file may be
        ' left partly written; the failure is reported once the file is closed.
        On Error Resume Next
        FNUM = FreeFile()
        FileOpen(FNUM, FILE, OpenMode.Output)
        PrintLine(FNUM, VER_NO)
        PrintLine(FNUM, FNCT_GLOBAL.PRGM_VER)
        ' WriteLine writes numbers as delimited fields and PrintLine writes text as raw lines, so
        ' a reader must use Input for the first group and LineInput for the second. CVal turns
        ' each box's text into a number.
        WriteLine(FNUM, FNCT_CVAL.CVal(DAT_CGCALC.Text))
        WriteLine(FNUM, FNCT_CVAL.CVal(DAT_Q.Text))
        WriteLine(FNUM, FNCT_CVAL.CVal(DAT_PIN.Text))
        WriteLine(FNUM, FNCT_CVAL.CVal(DAT_POUT.Text))
        WriteLine(FNUM, FNCT_CVAL.CVal(DAT_TIN.Text))
        WriteLine(FNUM, FNCT_CVAL.CVal(DAT_Z.Text))
        WriteLine(FNUM, FNCT_CVAL.CVal(DAT_SETP.Text))
        PrintLine(FNUM, LST_ST.Text)
        PrintLine(FNUM, UNIT_LST_QUS.Text)
        PrintLine(FNUM, UNIT_LST_PUS.Text)
        PrintLine(FNUM, UNIT_LST_TUS.Text)
        PrintLine(FNUM, UNIT_LST_ZUS.Text)
        PrintLine(FNUM, UNIT_LST_AUS.Text)
        PrintLine(FNUM, UNIT_LST_VELUS.Text)
        ' The unit names come first, then CALC_ITEM, the general properties, the title block and
        ' the notes, in this order.
        PrintLine(FNUM, CALC_ITEM)
        Call FNCT_GP.Write_GP(FNUM, GP)
        PrintLine(FNUM, LOCAL_TITLE)
        PrintLine(FNUM, LOCAL_PROJECT)
        PrintLine(FNUM, LOCAL_PREPARED)
        PrintLine(FNUM, LOCAL_REVIEWED)
        PrintLine(FNUM, LOCAL_NOTES)
        FileClose(FNUM)
        If Err.Number <> 0 Then MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
        CHANGED = 0
        On Error GoTo 0
    End Sub

    Public Sub Get_GC40(ByRef DATAFILE As String)
        Dim FNUM, I As Short
        Dim TEMP_STR As String = ""
        Dim TEMP_VAL As Single
        ' Reads an older calculation file. Errors are ignored, so a short or malformed file leaves
        ' the remaining controls with their previous values.
        On Error Resume Next
        CALC_OK = 0
        FNUM = FreeFile()
        FileOpen(FNUM, DATAFILE, OpenMode.Input)
        ' One header field and then ten more fields are read and dropped before the numbers start.
        Input(FNUM, TEMP_STR)
        For I = 0 To 9
            Input(FNUM, TEMP_STR)
        Next I
        ' In this format the rated value comes before the required value. Both are reformatted
        ' with up to ten decimals.
        Input(FNUM, TEMP_VAL)
        DAT_CGRATE.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_CGCALC.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_Q.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_PIN.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_POUT.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_TIN.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_Z.Text = Format(TEMP_VAL, "0.##########")
        ' The station and unit names are whole lines. Each unit name is converted from its old
        ' spelling before it is selected. In this format velocity units come before temperature
        ' units.
        TEMP_STR = LineInput(FNUM)
        Call FNCT_LIST.Set_List(LST_ST, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_TUS, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_ZUS, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_AUS, Trim(TEMP_STR))
        Input(FNUM, CALC_ITEM)
        ' Restores which value is being solved. A value outside 0 to 3 leaves the selection as it
        ' was.
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_CG, DAT_CGCALC)
            Case 1
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 2
                Call Calc_Click(CALC_LBL_PI, DAT_PIN)
            Case 3
                Call Calc_Click(CALC_LBL_PO, DAT_POUT)
        End Select
        LOCAL_TITLE = LineInput(FNUM)
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(FNUM)
        FileClose(FNUM)
        On Error GoTo 0
        ' This format has no project, prepared-by or reviewed-by lines, so they are blanked.
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        Call Clear_Form()
        ' Run last, so the labels and rated value match the loaded station once every input is in
        ' place.
        DAT_LST_SelectedIndexChanged(LST_ST, New System.EventArgs())
    End Sub

    Private Sub CalcRelief_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK = 0 Then
            ' Runs only when the preference is set. The current inputs are copied into the shared
            ' station record so other screens can take them over.
            If PREF(PREF_IDX_SHARE_DATA) Then
                SHARED_FORMNO = FORMNO
                SHARED_FORM = Me
                FNCT_SHARED.Clear_Share(FNCT_FORMS.APPFORM(FORMNO).STYLE)
                With SHARED_STA_DATA
                    .STA_TYPE = 5
                    .Q_MAX = DAT_Q.Text
                    .QUS = UNIT_LST_QUS.Text : .P1_MIN = DAT_PIN.Text : .PUS = UNIT_LST_PUS.Text
                    ' The outlet pressure becomes the downstream set pressure and uses the same
                    ' pressure unit as the inlet.
                    .SET_P_DN = DAT_POUT.Text : .SET_PUS_DN = UNIT_LST_PUS.Text
                    .T1 = DAT_TIN.Text : .TUS = UNIT_LST_TUS.Text : .Z1 = DAT_Z.Text : .ZUS = UNIT_LST_ZUS.Text
                    .PA_METHOD = GP.PATM_METHOD
                    .VELUS = UNIT_LST_VELUS.Text
                    .DEV_CODE_DN = LST_ST.Text
                    .DEV_DN_AUS = UNIT_LST_AUS.Text
                End With
            End If
        End If
    End Sub

    Public Sub Clear_Form()
        ' CHANGED is set before the loading check, so edits made while loading still count as
        ' changes.
        CHANGED = 1 ' CALCULATION BLOCK
        If FORM_LOADING <> 0 Then Exit Sub ' CALCULATION BLOCK
        DAT_DP.Text = ""
        DAT_MODE.Text = ""
        DAT_RATIO.Text = ""
        DAT_TOUT.Text = ""
        DAT_VEL.Text = ""
        CALC_DONE = 0
        ' The asterisks on the button show that the results are out of date.
        CMD_CALC.Text = "*** Ca&lculate ***"
        Try
            ' Closes any open sort report, since its figures no longer match the inputs.
            form_calc_table.close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads a newer calculation file. Its header gives a last id and a skip count that decide how
    ''' many fields to pass over before the values.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        Dim FNUM, I As Short
        Dim TEMP_STR As String = ""
        Dim TEMP_VAL As Single
        Dim LAST_ID As Short
        Dim SKIP_CNT As Short
        Dim ZUS_STR As String
        On Error GoTo GC50_ERR
        CALC_OK = 0
        FNUM = FreeFile()
        FileOpen(FNUM, DATAFILE, OpenMode.Input)
        Input(FNUM, TEMP_STR)
        TEMP_STR = LineInput(FNUM)
        Input(FNUM, LAST_ID)
        Input(FNUM, SKIP_CNT)
        ' Skips SKIP_CNT + 1 fields, then LAST_ID - 99 more. For example, SKIP_CNT = 2 and LAST_ID
        ' = 104 skip 3 + 5 = 8 fields. A LAST_ID below 100 adds none.
        For I = 0 To SKIP_CNT
            Input(FNUM, TEMP_STR)
        Next I
        For I = 100 To LAST_ID
            Input(FNUM, TEMP_STR)
        Next I
        ' Unlike the older format, there is no rated value here; the rated value comes from the
        ' station table when the station handler runs at the end.
        Input(FNUM, TEMP_VAL)
        DAT_CGCALC.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_Q.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_PIN.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_POUT.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_TIN.Text = Format(TEMP_VAL, "0.##########")
        Input(FNUM, TEMP_VAL)
        DAT_Z.Text = Format(TEMP_VAL, "0.##########")
        TEMP_STR = LineInput(FNUM)
        Call FNCT_LIST.Set_List(LST_ST, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_PUS, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_TUS, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        ' The Z unit is held in ZUS_STR and selected only after the file is closed.
        ZUS_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_AUS, Trim(TEMP_STR))
        TEMP_STR = LineInput(FNUM)
        TEMP_STR = FNCT_UNITS.Convert_Legacy_Units(TEMP_STR)
        Call FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(TEMP_STR))
        Input(FNUM, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_CG, DAT_CGCALC)
            Case 1
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 2
                Call Calc_Click(CALC_LBL_PI, DAT_PIN)
            Case 3
                Call Calc_Click(CALC_LBL_PO, DAT_POUT)
        End Select
        ' General properties follow the solve choice, and the atmospheric pressure method is
        ' applied as soon as they are read.
        Call FNCT_GP.Read_GP_GC60(FNUM, GP, 0)
        Call Set_Patm(GP.PATM_METHOD)
        LOCAL_TITLE = LineInput(FNUM)
        LOCAL_PROJECT = LineInput(FNUM)
        LOCAL_PREPARED = LineInput(FNUM)
        LOCAL_REVIEWED = LineInput(FNUM)
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(FNUM)
        FileClose(FNUM)
        On Error GoTo 0
        ' Done after the read handler is turned off, so a failure here is not caught by it.
        Call FNCT_LIST.Set_List(UNIT_LST_ZUS, ZUS_STR)
        DAT_LST_SelectedIndexChanged(LST_ST, New System.EventArgs())
        Exit Sub
GC50_ERR:
        FileClose(FNUM)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    Public Sub Clear_All()
        ' Clears every input and title field. Running the station handler then resets the labels
        ' and rated value, and Clear_Form wipes the results.
        CALC_OK = 0
        DAT_PIN.Text = ""
        DAT_POUT.Text = ""
        DAT_Q.Text = ""
        DAT_SETP.Text = ""
        DAT_TIN.Text = ""
        DAT_Z.Text = ""
        DAT_LST_SelectedIndexChanged(LST_ST, New System.EventArgs())
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Call Clear_Form()
        ' With no file name the form is back to its untitled state, as the caption shows.
        FILENAME = ""
        Text = "Relief Valve Values..."
    End Sub
#End Region
End Class
#End Region
