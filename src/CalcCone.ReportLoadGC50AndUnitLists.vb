Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcCone
	Inherits System.Windows.Forms.Form
#Region "Printing Module..."
	''' <summary>
	''' Builds the whole report on one page by moving FNCT_PRINT.PRINT_Y down as each block is
	''' written, so the order of the calls below is the order on paper. Any runtime error jumps to
	''' PROC_ERR, and every path ends at PROC_EXIT, which closes SetPrint and reports D_ERR.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim D_ERR As Short

		Dim PRINT_BASE As FNCT_PROP.BASE_PROP_OK
		Dim GT_METER As String = ""

		' Both flags start at zero so that a cancel or error left over from an earlier print job
		' cannot change this job's result message.
		APP_CANCEL = 0
        D_ERR = 0
		FNCT_PRINT.SKIP_DATE = 0
		' The shared print helpers draw on this stored event rather than taking it as a parameter,
		' so it must be set before any of them is called.
		FNCT_PRINT.PRINT_EVENT = e

        On Error GoTo PROC_ERR
        FNCT_PRINT.Calc_Line_Height(FNCT_PRINT.PRINT_EVENT)
		FNCT_PRINT.Do_Print_Title("Cone Meter Values Calculation", LOCAL_TITLE, 1)
		FNCT_PRINT.Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, 1)
        FNCT_PRINT.Do_Print_Filename(FILENAME, 1)
		FNCT_PRINT.Do_Print_Calc_Title(0, 1, "")

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		FNCT_PRINT.Do_One_Line("Calculation Method", LST_METHOD.Text, 1, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		' The tube label is indented to match the other meter run lines and is passed to
		' Do_Print_Pipe as its label text.
		GT_METER = "  " & FNCT_PRINT.Get_Print_Lbl(LBL_TUBE.Text)
		FNCT_PRINT.Do_Print_Notes("Meter Run Data...", 0, 1, 0)
		FNCT_PRINT.Do_One_Line("  Meter Coefficient", DAT_METER.Text, 1, 0)
		FNCT_PRINT.Do_Print_Pipe(DAT_LST_TUBE.Text, "  Meter Tube Size/Type Code", GT_METER, UNIT_LST_DUS.Text, 1, 0, GT_METER, 1)
		FNCT_PRINT.Do_One_Line("  Cone Diameter", DAT_CONE.Text & " " & UNITS_CONE.Text, 1, 0)
		FNCT_PRINT.Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, 1, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		FNCT_PRINT.Do_One_Line("  Differential Pressure", DAT_DP.Text & " " & UNIT_LST_DPUS.Text, 1, 0)
		FNCT_PRINT.Do_One_Line("  Static Pressure", DAT_SP.Text & " " & UNIT_LST_PUS.Text, 1, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		' The label passed here is whatever Set_Patm last put on LBL_Z ("Atm Pressure:" or
		' "Elevation:"), so the printed caption follows the chosen atmospheric pressure method.
		FNCT_PRINT.Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, 1)
		FNCT_PRINT.Do_One_Line("  Gas Flowing Temperature", DAT_TF.Text & " " & UNIT_LST_TUS.Text, 1, 0)

		' Base and flowing compressibility appear only when Set_Z_F has made them visible, which
		' happens only for Z method 11.
		If LBL_ZB.Visible Then
            FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
			FNCT_PRINT.Do_One_Line("  Compressibility Factor (Base)", DAT_ZB.Text, 1, 0)
            FNCT_PRINT.Do_One_Line("  Compressibility Factor (Flowing)", DAT_ZF.Text, 1, 0)
        End If


        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		FNCT_PRINT.Do_Print_Notes("Other Data...", 0, 1, 0)

		' The cone reference temperature and cone expansion lines are printed only while their
		' input is enabled, so a disabled input leaves both out of the report.
		If DAT_TR_CONE.Enabled Then
			' The cone line uses the unit list's own text, and the tube line below uses the
			' UNITS_TR_TUBE label, which UNIT_LST_TRUS_SelectedIndexChanged keeps equal to the
			' same list.
			FNCT_PRINT.Do_One_Line("  Reference Temperature For Cone Dimensions", DAT_TR_CONE.Text & " " & UNIT_LST_TRUS.Text, 1, 0)
			FNCT_PRINT.Do_One_Line("  Cone Material Expansion Factor", DAT_XCONE.Text & " " & UNIT_LST_XUS.Text, 1, 0)
        End If

        If DAT_TR_TUBE.Enabled Then
            FNCT_PRINT.Do_One_Line("  Reference Temperature For Tube Dimensions", DAT_TR_TUBE.Text & " " & UNITS_TR_TUBE.Text, 1, 0)
            FNCT_PRINT.Do_One_Line("  Tube Material Expansion Factor", DAT_XTUBE.Text & " " & UNIT_LST_XUS.Text, 1, 0)
        End If

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		FNCT_PRINT.Do_One_Line("  Meter Factor", DAT_MFACTOR.Text, 1, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		FNCT_PRINT.Do_Print_Notes("Calculated Values...", 0, 1, 0)
		FNCT_PRINT.Do_One_Line("  Gas Velocity Through The Meter Tube/Pipe (At Static Pressure)", DAT_VELTUBE.Text & " " & UNIT_LST_VELUS.Text, 1, 0)
		FNCT_PRINT.Do_One_Line("  Gas Velocity Through The Cone Throat (At Static Pressure)", DAT_VELTHROAT.Text & " " & UNITS_TVEL.Text, 1, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		FNCT_PRINT.Do_Print_Notes("  Other Values...", 0, 1, 0)
        ' The free text from DAT_OTHER goes through MakeStr before it is printed as a list, so the
        ' calculation code can fill it with several values.
        FNCT_PRINT.Print_Data_List(FNCT_APP.MakeStr(DAT_OTHER.Text), 1)

		' Each flag set to 1 includes that gas base property in the block printed by
		' Print_Base_Props; HV and ZF are set to 0 and are left out.
		With PRINT_BASE
			.PB = 1
			.TB = 1
			.V = 1
			.SG = 1
			.CPCV = 1
			.HV = 0
			.PRP = 1
			.PATM = 1
			.PATM_METHOD = 1
			.ZF = 0
			.Z_METHOD = 1
		End With

        FNCT_PRINT.Print_Base_Props(GP, PRINT_BASE, PATM, 0, 1, 1)
		FNCT_PRINT.Do_Print_Notes_Title(1)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE

		' CALC_DONE and CALC_ITEM tell the reader which of the three values was calculated rather
		' than entered. The IGNORED warning can only appear when the calculation was completed.
		If CALC_DONE Then
			Select Case CALC_ITEM
				Case CALC_ITEM_CONE
					FNCT_PRINT.Do_Print_Notes("The Cone Diameter Size value was calculated.", 0, 1, 0)

				Case CALC_ITEM_DP
					FNCT_PRINT.Do_Print_Notes("The Differential Pressure valuewas calculated.", 0, 1, 0)

				Case CALC_ITEM_Q
					FNCT_PRINT.Do_Print_Notes("The Flow Rate value was calculated.", 0, 1, 0)
			End Select

			If IGNORED Then
                FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
				FNCT_PRINT.Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, 1, 0)
            End If

		Else
			FNCT_PRINT.Do_Print_Notes("*** Calculation Not Completed ***", 0, 1, 0)
        End If

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
		Dim GT_REF As String
		FNCT_PRINT.Do_Print_Notes("References:", 0, 1, 0)

		' Method items 1, 2 and 3 share one literature reference; any other item prints a
		' no-reference note.
		Select Case FNCT_LIST.Get_List_Itemdata(LST_METHOD)
			Case 1, 2, 3
				GT_REF = "McCrometer, Lit.#24509-54, Rev.3.2/02-08; McCrometer, Article ARTC02031710, 2002."

			Case Else
				GT_REF = "No Reference Available."
		End Select

		FNCT_PRINT.Do_Print_Notes("Cone Meter Calculation Method - " & GT_REF, 0.1, 1, 0)
		FNCT_PRINT.Do_Print_Notes("Atmospheric Pressure Method - " & FNCT_REF.Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, 1, 0)
		FNCT_PRINT.Do_Print_Notes("Compressibility Factor Method - " & FNCT_REF.Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, 1, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        FNCT_PRINT.Do_Print_Notes("Calculation Notes:", 0, 1, 0)
        FNCT_PRINT.Do_Print_Notes(LOCAL_NOTES, 0.1, 1, 0)
		' Writes the program footer last so that it follows the user notes.
		FNCT_PRINT.Do_Print_Prgm(-(1))

		' Processes waiting window messages so a cancel request raised during printing can set
		' APP_CANCEL to -1 before the result is decided.
		System.Windows.Forms.Application.DoEvents()

		If APP_CANCEL = -1 Then
			D_ERR = -2
        End If

PROC_EXIT: 
		' The report is always one page, because HasMorePages is reset to False on both the normal
		' path and the cancel path.
		FNCT_PRINT.PRINT_EVENT.HasMorePages = False
		SetPrint.Close()

		' Error trapping is turned off before the wait cursor is cleared and the message is shown,
		' so a failure in these steps is not sent back into PROC_ERR.
		On Error GoTo 0

		FNCT_APP.Set_App_Wait(0)
		' D_ERR is 0 for success, -2 when the user cancelled during printing, and -3 when the user
		' cancelled after a print error.
		FNCT_PRINT.Do_Print_Msg(D_ERR)
		Exit Sub

PROC_ERR: 
		' Cancel stops the job and goes to PROC_EXIT. Any other answer runs Resume, which retries
		' the statement that failed.
		If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
			APP_CANCEL = -1
			D_ERR = -3
			Resume PROC_EXIT
        End If
		Resume
	End Sub

	Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
		Clear_Form()
	End Sub


    ''' <summary>
    ''' Form_Key_Press_Clear handles the key and returns its code; only Enter (13) goes on to
    ''' CK_Calc. Every unit list below uses this same pattern.
    ''' </summary>
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
#End Region

#Region "GC60 Input/Output Module..."
    ''' <summary>
    ''' Resets every input, the report header fields and the file name, so the next print or save
    ''' starts empty. Meter factor and both Z values are set to 1 rather than blank, which gives
    ''' them a neutral default.
    ''' </summary>
    Sub Clear_All()
		CALC_OK = 0
        DAT_METER.Text = ""
        DAT_CONE.Text = ""
        DAT_DP.Text = ""
        DAT_Q.Text = ""
        DAT_SP.Text = ""
        DAT_Z.Text = ""
        DAT_TF.Text = ""
		DAT_TR_CONE.Text = ""
		DAT_TR_TUBE.Text = ""
        DAT_XCONE.Text = ""
        DAT_XTUBE.Text = ""
        DAT_MFACTOR.Text = "1.000"
		DAT_ZB.Text = "1"
		DAT_ZF.Text = "1"
		DAT_LST_TUBE.Text = ""
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		' Clear_Form runs before FILENAME is emptied and the caption is reset.
		Clear_Form()
		FILENAME = ""
        Text = "Cone Meter Values..."
    End Sub

	''' <summary>
	''' Reads a saved calculation file strictly in sequence, so the order of reads below must match
	''' the order in which the file was written. On Error Resume Next lets a short or damaged file
	''' still load whatever fields come before the fault.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String)
		Dim DFile As Short
		Dim GT_IN As String = ""
		Dim GS_IN As Single
		Dim HI_TF As Short
		Dim LO_TF As Short
        Dim GT_UNIT As String = ""
        Dim RC As Short

		On Error Resume Next
		CALC_OK = False
		DFile = FreeFile

		FileOpen(DFile, DATAFILE, OpenMode.Input)
        ' The first item and the rest of that line are read and discarded to move past the file
        ' header.
        Input(DFile, GT_IN)
		GT_IN = LineInput(DFile)

		' The two counts give how many entries to skip. For example, LO_TF = 2 skips three items
		' (0 to 2), and HI_TF = 102 skips three more (100 to 102). If HI_TF is below 100, the
		' second loop skips nothing.
		Input(DFile, HI_TF)
		Input(DFile, LO_TF)
		For RC = 0 To LO_TF
			Input(DFile, GT_IN)
		Next RC
		For RC = 100 To HI_TF
			Input(DFile, GT_IN)
		Next RC

        ' Fourteen numbers follow in fixed order. The "0.##########" format keeps up to ten
        ' decimals without trailing zeros, so 2.5 is shown as "2.5".
        Input(DFile, GS_IN)
        DAT_METER.Text = Format(GS_IN, FNCT_APP.FDec(4))
        Input(DFile, GS_IN)
        DAT_CONE.Text = Format(GS_IN, "0.##########")
		Input(DFile, GS_IN)
        DAT_DP.Text = Format(GS_IN, "0.##########")
        Input(DFile, GS_IN)
        DAT_Q.Text = Format(GS_IN, "0.##########")
		Input(DFile, GS_IN)
		DAT_SP.Text = Format(GS_IN, "0.##########")
        Input(DFile, GS_IN)
        DAT_Z.Text = Format(GS_IN, "0.##########")
        Input(DFile, GS_IN)
        DAT_TF.Text = Format(GS_IN, "0.##########")
		Input(DFile, GS_IN)
		DAT_ZB.Text = Format(GS_IN, "0.##########")
		Input(DFile, GS_IN)
		DAT_ZF.Text = Format(GS_IN, "0.##########")
		Input(DFile, GS_IN)
        DAT_TR_CONE.Text = Format(GS_IN, "0.##########")
        Input(DFile, GS_IN)
        DAT_TR_TUBE.Text = Format(GS_IN, "0.##########")
        Input(DFile, GS_IN)
        DAT_XCONE.Text = Format(GS_IN, FNCT_APP.FDec(8))
        Input(DFile, GS_IN)
        DAT_XTUBE.Text = Format(GS_IN, FNCT_APP.FDec(8))
        Input(DFile, GS_IN)
        DAT_MFACTOR.Text = Format(GS_IN, FNCT_APP.FDec(3))
        ' Each unit line goes through Convert_Legacy_Units before it is selected, so unit names
        ' from older files still match the current list entries.
        GT_IN = LineInput(DFile)
        GT_IN = FNCT_UNITS.Convert_Legacy_Units(GT_IN)
		FNCT_LIST.Set_List(UNIT_LST_DUS, GT_IN)
		GT_IN = LineInput(DFile)
        GT_IN = FNCT_UNITS.Convert_Legacy_Units(GT_IN)
        FNCT_LIST.Set_List(UNIT_LST_DPUS, GT_IN)
		GT_IN = LineInput(DFile)
        GT_IN = FNCT_UNITS.Convert_Legacy_Units(GT_IN)
		FNCT_LIST.Set_List(UNIT_LST_QUS, GT_IN)
		GT_IN = LineInput(DFile)
        GT_IN = FNCT_UNITS.Convert_Legacy_Units(GT_IN)
		FNCT_LIST.Set_List(UNIT_LST_PUS, GT_IN)
        ' The elevation/atmospheric pressure unit is only held in GT_UNIT here. Set_Patm rebuilds
        ' UNIT_LST_ZUS later, which would wipe out a selection made now, so the unit is applied
        ' after that rebuild.
        GT_IN = LineInput(DFile)
        GT_UNIT = FNCT_UNITS.Convert_Legacy_Units(GT_IN)
		GT_IN = LineInput(DFile)
        GT_IN = FNCT_UNITS.Convert_Legacy_Units(GT_IN)
		FNCT_LIST.Set_List(UNIT_LST_TUS, GT_IN)
		GT_IN = LineInput(DFile)
        GT_IN = FNCT_UNITS.Convert_Legacy_Units(GT_IN)
		FNCT_LIST.Set_List(UNIT_LST_TRUS, GT_IN)
		GT_IN = LineInput(DFile)
        GT_IN = FNCT_UNITS.Convert_Legacy_Units(GT_IN)
		FNCT_LIST.Set_List(UNIT_LST_XUS, GT_IN)
		GT_IN = LineInput(DFile)
        GT_IN = FNCT_UNITS.Convert_Legacy_Units(GT_IN)
		FNCT_LIST.Set_List(UNIT_LST_VELUS, GT_IN)
		GT_IN = LineInput(DFile)
		' The tube size/type code is copied as raw text; it is not matched against a list.
		DAT_LST_TUBE.Text = GT_IN
		GT_IN = LineInput(DFile)
		FNCT_LIST.Set_List(LST_METHOD, GT_IN)
		' CALC_ITEM marks which field was the calculated one: 1 is cone diameter, 2 is
		' differential pressure and 3 is flow rate. Any other value marks nothing.
		Input(DFile, CALC_ITEM)

		Select Case CALC_ITEM
			Case CALC_ITEM_CONE
				Calc_Click(CALC_LBL_CONE, DAT_CONE)

			Case CALC_ITEM_DP
				Calc_Click(CALC_LBL_DP, DAT_DP)

			Case CALC_ITEM_Q
				Calc_Click(CALC_LBL_Q, DAT_Q)
		End Select

		' Gas base properties come from the same open file, right after the method data. Set_ZF
		' and Set_Patm then update the form to match the Z and atmospheric pressure methods that
		' were just read.
		FNCT_GP.Read_GP_GC60(DFile, GP, 0)
		Set_ZF(GP.Z_METHOD)
		Set_Patm(GP.PATM_METHOD)
		LOCAL_TITLE = LineInput(DFile)
		LOCAL_PROJECT = LineInput(DFile)
		LOCAL_PREPARED = LineInput(DFile)
		LOCAL_REVIEWED = LineInput(DFile)
        ' Notes_IO reads the notes block from the open file, so it must come after the four header
        ' lines and before FileClose.
        LOCAL_NOTES = CalcNotes.Notes_IO(DFile)
		FileClose(DFile)
		On Error GoTo 0
        ' This runs after error trapping is switched off, so a failure here is not ignored.
        FNCT_LIST.Set_List(UNIT_LST_ZUS, GT_UNIT)
		Clear_Form()
    End Sub

	''' <summary>
	''' Only Z method 11 shows the base and flowing compressibility inputs. A value that is zero,
	''' negative or unreadable as a number is replaced with "1" (for example "0" or "-2" becomes
	''' "1"). Every other method hides both inputs, and their values are left as they are.
	''' </summary>
	Sub Set_ZF(ByRef Z_METHOD As Short)
		Select Case Z_METHOD
			Case 11
                LBL_ZB.Visible = True
                DAT_ZB.Visible = True
                If FNCT_CVAL.CVal(DAT_ZB.Text) <= 0 Then
                    DAT_ZB.Text = "1"
                End If

                LBL_ZF.Visible = True
                DAT_ZF.Visible = True
                If FNCT_CVAL.CVal(DAT_ZF.Text) <= 0 Then
                    DAT_ZF.Text = "1"
                End If

            Case Else
                LBL_ZB.Visible = False
                DAT_ZB.Visible = False
                LBL_ZF.Visible = False
                DAT_ZF.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' The current unit text is captured before any branch rebuilds the list, because
    ''' Make_List_Units replaces the list's contents.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)

		Dim GT_UNIT As String = UNIT_LST_ZUS.Text
		Dim IS_ABS As Short = 0

        ' A label starting with "A" means the label already reads "Atm Pressure:", so the unit
        ' list currently holds absolute pressure units.
        If VB.Left(LBL_Z.Text, 1) = "A" Then
            IS_ABS = 1
        End If

        Select Case PA_METHOD
            ' Method 0 only disables the input; its label text and unit list stay unchanged.
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False

            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

                ' When switching from elevation, the old unit is not a pressure unit, so
                ' Set_Pus_Abs derives an absolute unit from the static pressure unit instead.
                If IS_ABS Then
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, GT_UNIT)
                Else
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If

            ' Every other method uses elevation. The list is rebuilt with elevation units and the
            ' previous unit text is selected again.
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                FNCT_LIST.Set_List(UNIT_LST_ZUS, GT_UNIT)
        End Select
    End Sub

    ''' <summary>
    ''' Enter runs the calculation only when CALC_OK is nonzero. Otherwise it falls back to
    ''' Clear_Form.
    ''' </summary>
    Sub CK_Calc()
		If CALC_OK Then
			CMD_CALC_Click(CMD_CALC, New System.EventArgs())
			Exit Sub
		End If

		Clear_Form()
    End Sub

	Private Sub UNIT_LST_DPUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DPUS.SelectedIndexChanged
		Clear_Form()
	End Sub

    Private Sub UNIT_LST_DPUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DPUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

	Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
		' The cone diameter uses the same length unit as the tube size, so its unit label follows
		' this list and is printed with the cone diameter in the report.
		UNITS_CONE.Text = UNIT_LST_DUS.Text
		Clear_Form()
	End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

	Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
		Clear_Form()
	End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

	Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
		Clear_Form()
	End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

	Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
		Clear_Form()
	End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

	Private Sub UNIT_LST_TRUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TRUS.SelectedIndexChanged
		' Keeps the tube reference temperature unit equal to the cone reference temperature unit.
		UNITS_TR_TUBE.Text = UNIT_LST_TRUS.Text

		Clear_Form()
	End Sub

    Private Sub UNIT_LST_TRUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TRUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

	Private Sub UNIT_LST_VELUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged
		' Throat velocity is shown in the same unit as tube velocity, and the report prints
		' UNITS_TVEL next to it.
		UNITS_TVEL.Text = UNIT_LST_VELUS.Text
		Clear_Form()
	End Sub

    Private Sub UNIT_LST_VELUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

	Private Sub UNIT_LST_XUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_XUS.SelectedIndexChanged
		' Tube expansion uses the same unit as cone expansion. The report prints both expansion
		' lines with UNIT_LST_XUS.
		UNITS_XTUBE.Text = UNIT_LST_XUS.Text
		Clear_Form()
	End Sub


    Private Sub UNIT_LST_XUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_XUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub

	Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
		Clear_Form()
	End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
		Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            CK_Calc()
        End If
    End Sub
#End Region

End Class
