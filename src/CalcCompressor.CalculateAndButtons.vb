Option Strict Off
Option Explicit On

Imports System.Math
Partial Friend Class CalcCompressor
    Inherits System.Windows.Forms.Form

    Friend WithEvents FRM_METHOD As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The item data of the selected entry becomes METHOD_NO in Calculate and picks the method routine:
    ''' 0 is theoretic isentropic, 1 is rule of thumb and 3 is theoretic polytropic. Any other value
    ''' matches no case, so X stays 0 and no method routine runs.
    ''' </summary>
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

#Region "Calculate Result Function"
	''' <summary>
	''' Converts every entry to internal units with CALC_FACT and CALC_T, gets the base gas values
	''' and the atmospheric offset, and checks the inputs. It then works out the suction
	''' compressibility, passes everything to the chosen method routine to solve the item named by
	''' YF, and writes that item back in display units. The compression ratio, fuel use and outlet
	''' temperature follow, and CALC_DONE is set to 1 only when this whole path finishes. Any
	''' run-time error jumps to ERROR_FLAG.
	''' </summary>
	Private Sub Calculate()
		Dim TSUS, RHOSUS, MUSUS, KSUS, E_FAC As Single
		Dim POUT, PIN, PDELTA As Single
		Dim X As Short
		Dim QUS As String
		Dim PINUS As String
		Dim TINUS As String
		Dim ZUS As String
        Dim Z As Single
		Dim MolWT As Single
		Dim METHOD_NO As Short
		Dim QSUS As Double, EUS As Single
		Dim POWER As Single
		Dim FUEL As String
		Dim FR As Single
        Dim TSTND As Single
		Dim PSTND As Single
        Dim YF As String
		Dim POWER_FAC As Single
		Dim PATM_MTHD, MTX As Short
		Dim ZFB As Single
		Dim v As Single
		Dim c As Single
        Dim CALC_CASE As String = ""
	'Error Check For Calculation
	On Error GoTo ERROR_FLAG
		METHOD_NO = Get_List_Itemdata(LST_METHOD)
		QUS = UNIT_LST_QUS.Text
        QSUS = CVal(DAT_Q.Text) * CALC_FACT(("QUS"), QUS)
		PINUS = UNIT_LST_PUS.Text
        PIN = CVal(DAT_PIN.Text) * CALC_FACT(("PUS"), PINUS)
        POUT = CVal(DAT_POUT.Text) * CALC_FACT(("PUS"), PINUS)
		TINUS = UNIT_LST_TUS.Text
        TSUS = CALC_T(TINUS, "R", CVal(DAT_TIN.Text))
        Z = CVal(DAT_Z.Text)
		ZUS = UNIT_LST_ZUS.Text
        PDELTA = Z * CALC_FACT(("LUS"), ZUS)
        ' This call is the only place that supplies TSTND, PSTND, KSUS, RHOSUS, CALC_CASE,
        ' PATM_MTHD and MTX for the rest of the routine. A negative result stops the calculation
        ' and sends focus to the base-conditions button.
        If GET_GP_CALC_VALUES((GP), TSTND, PSTND, KSUS, MolWT, RHOSUS, MUSUS, CALC_CASE, PATM_MTHD, MTX, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")

            CMD_BASE.Focus()
			Exit Sub
		End If
        ' With an absolute pressure unit the offset is zero, so PIN + PATM and POUT + PATM are
        ' absolute pressures whichever kind of unit was entered.
        If PUS_IS_ABS(PINUS) Then
            PATM = 0
        Else
            If PATM_MTHD = 11 Then
                PATM = Z * CALC_FACT(("PUS"), ZUS)
            Else
                PATM = CALC_PATM(PDELTA, PDELTA, PATM_MTHD)
            End If
        End If
		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
			Exit Sub
		End If
        E_FAC = CALC_FACT(("EUS"), (UNIT_LST_EUS.Text))
        EUS = CVal(DAT_E.Text) * E_FAC
        POWER_FAC = CALC_FACT(("POWER"), (UNIT_LST_POWER.Text))
		POWER = CVal(DAT_POWER.Text) * POWER_FAC
		FUEL = UNIT_LST_FUEL.Text
		FR = CVal(DAT_FR.Text)
        If UCase(Strings.Right(FUEL, 2)) = "KW" Then FR = FR / CALC_FACT(("POWER"), ("KW"))
		' CALC_ITEM comes from the clicked label's Tag in Calc_Click. Only 0, 1, 2, 5 and 6 name a
		' solvable item; anything else, including no selection, stops here.
		Select Case CALC_ITEM
			Case 0
				YF = "Q"
			Case 1
				YF = "P1"
			Case 2
				YF = "P2"
			Case 5
				YF = "E"
			Case 6
				YF = "HP"
			Case Else
				MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
				Exit Sub
		End Select
		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
			Exit Sub
		End If
		' Each check exempts the item being solved, because that field is output and gets
		' overwritten. Flow and power may be zero, but efficiency must be strictly positive.
		If QSUS < 0 And YF <> "Q" Then
			MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()
			Exit Sub
		End If
		If EUS <= 0 And YF <> "E" Then
			MsgBox("Unacceptable Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_E.Focus()
			Exit Sub
		End If
		If POWER < 0 And YF <> "HP" Then
			MsgBox("Unacceptable Power Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_POWER.Focus()
			Exit Sub
		End If
		' Pressures are checked on the absolute basis, so a negative gauge value is accepted as
		' long as adding the atmospheric offset keeps it at zero or above.
		If PIN + PATM < 0 And YF <> "P1" Then
			MsgBox("Unacceptable Suction Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PIN.Focus()
			Exit Sub
		End If
		If POUT + PATM < 0 And YF <> "P2" Then
			MsgBox("Unacceptable Discharge Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_POUT.Focus()
			Exit Sub
		End If
		If TSUS <= 0 Then
			MsgBox("Unacceptable Inlet Flowing Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_TIN.Focus()
			Exit Sub
		End If
		If YF <> "P1" AndAlso YF <> "P2" Then
			If POUT < PIN Then
				MsgBox("Unacceptable Pressure Value - Discharge Pressure Must Be Greater Than Suction Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_PIN.Focus()
				Exit Sub
			End If
		End If
		If PATM < 0 Then
			MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
			Exit Sub
		End If
		'Calculate Inlet Gas Compressibility Factor
        If YF <> "P1" Then
            ' Compressibility is taken at the absolute suction pressure and inlet temperature.
            ' When suction pressure is the item being solved it is unknown, so ZF is set to 1
            ' instead. A result of 0 means the method is unsupported and stops the calculation; a
            ' negative result shows a warning, falls back to 1 and carries on.
            ZF = CALC_ZF(MTX, PIN + PATM, PATM, _
               TSTND, PSTND, KSUS, TSUS, CALC_CASE, ZFB, _
                    1, 0, 1)
            If ZF = 0 Then
                MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
            ElseIf ZF < 0 Then
                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                ZF = 1
            End If
        Else
            ZF = 1
        End If
		Select Case METHOD_NO
			Case CALC_METHOD_COMP.COMP_TH 'Theoretic - Isentropic
                X = Calc_Comp_Theoretic_Isentropic(YF, QSUS, PIN, POUT, TSUS, EUS, POWER, ZF, _
                TSTND, PSTND, KSUS, RHOSUS, PATM, MTX, CALC_CASE)
            Case CALC_METHOD_COMP.COMP_RT 'Rule of Thumb
                X = Calc_Comp_ROT(YF, QSUS, PIN, POUT, TSUS, EUS, POWER, TSTND, _
                PSTND, RHOSUS, PATM, CALC_CASE)
            Case CALC_METHOD_COMP.COMP_POLY 'Theoretic - Polytropic
                X = Calc_Comp_Theoretic_Polytropic(YF, QSUS, PIN, POUT, TSUS, EUS, POWER, ZF, _
                TSTND, PSTND, KSUS, RHOSUS, PATM, MTX, CALC_CASE)
		End Select
		' -3 and -2 report a general data error and -1 reports a bad suction pressure. Any other
		' code is treated as success.
		Select Case X
			Case -3, -2
				MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
				Exit Sub
			Case -1
				MsgBox("Unacceptable Suction Pressure - Check Value & Recalculate.", MsgBoxStyle.Critical, "LantaNia Error...")
				Exit Sub
		End Select
		' Only the solved field is rewritten, each by dividing by the same factor used when it was
		' read in. The DEC entries choose the display format.
		Select Case YF
			Case "Q"
				DAT_Q.Text = Format(QSUS / CALC_FACT(("QUS"), QUS), DEC(6).FORMAT_STR)
			Case "P1"
				DAT_PIN.Text = Format(PIN / CALC_FACT(("PUS"), PINUS), DEC(10).FORMAT_STR)
			Case "P2"
				DAT_POUT.Text = Format(POUT / CALC_FACT(("PUS"), PINUS), DEC(10).FORMAT_STR)
			Case "E"
				DAT_E.Text = Format(EUS / E_FAC, DEC(2).FORMAT_STR)
			Case "HP"
				DAT_POWER.Text = Format(POWER / POWER_FAC, DEC(7).FORMAT_STR)
		End Select
        'Calculate Compression Ratio
        v = (POUT + PATM) / (PIN + PATM)
        ' This is the ratio of absolute pressures. For example, suction 100, discharge 300 and
        ' offset 14.7 give 314.7 / 114.7, about 2.74. The same v drives the outlet temperature
        ' below.
        DAT_COMPR.Text = Format(v, FDec(2)) & " : 1"
        'Calculate Fuel Consumption
        c = FR * POWER
		' The per-power part is dropped from the unit label because c is a total rate, so
		' "MCFH/HP" shows as "Mcfh". A unit not listed keeps its full text.
		Select Case UCase(FUEL)
			Case "CFH/HP", "CFH/KW"
				FUEL = "Cfh"
			Case "MCFH/HP", "MCFH/KW"
				FUEL = "Mcfh"
			Case "KWH/HP", "KWH/KW"
				FUEL = "kWh"
			Case "GPH/HP", "GPH/KW"
				FUEL = "gph"
		End Select
        DAT_FUELC.Text = Format(c, DEC(16).FORMAT_STR) & " " & FUEL
        'Calculate Outlet Temperature From Efficiency
        If EUS <= 0 Then EUS = 1
		' EUS was forced to 1 just above when it was not positive. Rule of thumb uses fixed
		' arguments 1 and 1, while the other methods pass the efficiency and 0.9. The function's
		' result is added to the inlet temperature.
		If METHOD_NO = CALC_METHOD_COMP.COMP_RT Then
            TSUS = TSUS + CALC_T_COMP(TSUS, v, RHOSUS, 1, 1)
		Else
            TSUS = TSUS + CALC_T_COMP(TSUS, v, RHOSUS, EUS, 0.9)
		End If
        ' Converts the outlet temperature from the internal "R" unit back to the inlet
        ' temperature's unit and appends that unit's text.
        DAT_TOUT.Text = Format(CALC_T(("R"), TINUS, TSUS), DEC(13).FORMAT_STR) & " " & TINUS
		CALC_DONE = 1
		CMD_CALC.Text = "Ca&lculate"
' The normal exit and the error path both end here, and the handler is switched off before
' returning.
GET_OUT:
        On Error GoTo 0
        Exit Sub
ERROR_FLAG:
        ' The wait state is reset before the message so the failure does not leave the application
        ' marked as busy.
        SET_APP_WAIT(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume GET_OUT
    End Sub
#End Region
#Region "Calculate Item Click Function"
    ''' <summary>
    ''' Clears the underline, tip and solved-field state on all five solvable items, then marks only
    ''' the chosen label and field, so exactly one item is the unknown at a time. LBL.Tag must hold
    ''' one of the codes that Calculate's Select accepts.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)
        Set_Font_Underline(CALC_LBL_E, 0)
        Set_Font_Underline(CALC_LBL_PIN, 0)
        Set_Font_Underline(CALC_LBL_POUT, 0)
        Set_Font_Underline(CALC_LBL_POWER, 0)
        Set_Font_Underline(CALC_LBL_Q, 0)
        Call Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_PIN, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_POUT, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_E, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_POWER, 0, TT)
        Call Set_Calc(DAT_Q, 0, 0, TT)
        Call Set_Calc(DAT_PIN, 0, 0, TT)
        Call Set_Calc(DAT_POUT, 0, 0, TT)
        Call Set_Calc(DAT_E, 0, 0, TT)
        Call Set_Calc(DAT_POWER, 0, 0, TT)
        CALC_ITEM = LBL.Tag
        Call Set_Font_Underline(LBL, 1)
        Call Set_Calc_Tip_(LBL, 1, TT)
        Call Set_Calc(DAT, 1, 0, TT)
        ' The chosen field is now output, so if it has focus the focus moves on to the next
        ' control.
        If DAT.Focused Then SelectNextControl(DAT, True, True, True, True)
		Call Clear_Form()
	End Sub
    Private Sub CALC_LBL_E_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_E.Click
        Call Calc_Click(CALC_LBL_E, DAT_E)
    End Sub
    Private Sub CALC_LBL_PIN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PIN.Click
        Call Calc_Click(CALC_LBL_PIN, DAT_PIN)
    End Sub
    Private Sub CALC_LBL_POUT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_POUT.Click
        Call Calc_Click(CALC_LBL_POUT, DAT_POUT)
    End Sub
    Private Sub CALC_LBL_POWER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_POWER.Click
        Call Calc_Click(CALC_LBL_POWER, DAT_POWER)
    End Sub
    Private Sub CALC_LBL_Q_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_Q.Click
        Call Calc_Click(CALC_LBL_Q, DAT_Q)
    End Sub
#End Region
#Region "Base Condition Button Click Function"
    ''' <summary>
    ''' If the base-properties step is cancelled, nothing else runs. Otherwise GP is reloaded, the
    ''' atmospheric method is applied and the results are cleared, since they were worked out under
    ''' the old conditions.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        Call Set_Base_Props(0, GP)
        If APP_CANCEL <> 0 Then Exit Sub
        Call Get_Base_Props(0, GP)
        Call Set_Patm(GP.PATM_METHOD)
		Call Clear_Form()
	End Sub
#End Region
#Region "Calculate Button Click Function"
    ''' <summary>
    ''' Results are cleared before the calculation starts, so a failed run leaves no stale values on
    ''' the form.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        Call Clear_Form()
        CALC_OK = 1
        Calculate()
        If OK_LIST Then CMD_NOTE.Enabled = True
    End Sub
#End Region
#Region "Clear Button Click Function"
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub
#End Region
#Region "Close Button Click Function"
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' The prompt appears only when the calculation has a file name and has changed. Cancel
        ' keeps the form open, Yes saves first, and No closes without saving.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Call Save_Data(FILENAME)
            End Select
        End If
		' CANCEL_OK is 0 when the form is closed here and 1 when the Cancel button closes it,
		' which records how the form was dismissed.
		CANCEL_OK = 0
		Me.Close()
	End Sub
#End Region
#Region "Cancel Button Click Function"
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
		Me.Close()
	End Sub
#End Region
#Region "Help Button Click Function"
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub
#End Region
#Region "Notes Button Click Function"
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, _
                LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub
#End Region
#Region "Open Button Click Function"
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' Only a successful open resets CALC_OK, clears the results and puts the lowercased file
        ' name in the title.
        If GET_FILE((Me), 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Call Clear_Form()
            Text = "Compressor Values - " & LCase(FILENAME) & "..."
        End If
    End Sub
#End Region
#Region "Print Button Click Function"
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        SetPrint.ShowDialog()

        ' The print step is skipped when the print setup dialog was cancelled.
        If APP_CANCEL <> 0 Then Exit Sub
        Call Print_Calc(Me)
	End Sub
#End Region
#Region "Save Button Click Function"
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' "CANCEL" means the user backed out of the file dialog, so nothing is saved and the title
        ' is left as it was.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(FILENAME)
            Text = "Compressor Values - " & LCase(FILENAME) & "..."
        End If
	End Sub
#End Region
#Region "Compressor Change Functions"
    ''' <summary>
    ''' Any edit to a compressor data field clears the results. The KeyPress handlers call CK_Calc
    ''' when Form_Key_Press_Clear reports the Enter key.
    ''' </summary>
    Private Sub DAT_C1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_C1.TextChanged
        Call Clear_Form()
    End Sub
    Private Sub DAT_C1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_C1.Enter
        Call Form_Got_Focus(DAT_C1)
    End Sub
    Private Sub DAT_C1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_C1.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_C2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_C2.TextChanged
        Call Clear_Form()
    End Sub
    Private Sub DAT_C2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_C2.Enter
        Call Form_Got_Focus(DAT_C2)
    End Sub
    Private Sub DAT_C2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_C2.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_C3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_C3.TextChanged
        Call Clear_Form()
    End Sub
    Private Sub DAT_C3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_C3.Enter
        Call Form_Got_Focus(DAT_C3)
    End Sub
    Private Sub DAT_C3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_C3.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_E_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_E.TextChanged
        ' When efficiency is the item being solved, Calculate writes into this field. Skipping
        ' Clear_Form in that case stops the write-back from clearing the new result.
        If CALC_ITEM <> 5 Then Call Clear_Form()
    End Sub
    Private Sub DAT_E_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_E.Enter
        Call Form_Got_Focus(DAT_E)
    End Sub
    Private Sub DAT_E_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_E.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_FR_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_FR.TextChanged
        Call Clear_Form()
    End Sub
    Private Sub DAT_FR_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_FR.Enter
        Call Form_Got_Focus(DAT_FR)
    End Sub
    Private Sub DAT_FR_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_FR.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub
    Private Sub DAT_PIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PIN.TextChanged
        If CALC_ITEM <> 1 Then Call Clear_Form()
    End Sub
#End Region
End Class
