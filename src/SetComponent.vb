Option Strict Off
Option Explicit On
''' <summary>
''' Its controls are declared in the designer half of the class. Load fills the lists, restores the
''' last saved entries and then parses COMP_VAL to prefill the fields. Add writes COMP_VAL back in
''' the same layout. Closing writes the settings file that the next Load reads.
''' </summary>
Friend Class SetComponent
	Inherits System.Windows.Forms.Form
	'Sets Values Inserted Into The GC60 Table...
	
	Dim FRM_INI_PATH As String
	''' <summary>
	''' Put_File writes this tag as the first line, and Load only reads the saved values when
	''' Get_INI returns exactly this tag.
	''' </summary>
	Const VER_NO As String = "GC60_COMP" 'Set File Ver...
	''' <summary>
	''' Index of this form in APPFORM, also passed to Place_Form and Save_Form.
	''' </summary>
	Const FORMNO As Short = 27
	
	Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LENGTH.Enter
        Call Form_Got_Focus(eventSender)
    End Sub
	Private Sub Dat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_LUS.KeyPress, LST_CODE_PIPE.KeyPress, DAT_LENGTH.KeyPress, DAT_LST_QUANT.KeyPress, LST_FIT.KeyPress
        Call Form_Key_Press_Clear(eventSender, eventArgs, False)
    End Sub
	Private Sub SetComponent_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim SEG_ITM As Short
		Dim P1 As Short

		Dim STR_VAL As String
		Dim ERR_STR As String
		
		Call Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)

		' List Box Items
		Call Make_List_Prop(LST_CODE_PIPE, "PIPE", -1)
		Call Make_List_Units(LST_LUS, "LUS", -1)
		Call Make_List("1TO10", DAT_LST_QUANT, -1)
		
		With LST_FIT
			.Items.Clear()
			' The two relief branch entries carry item data 0 and are added before the fittings
			' list, so they lead it. In CMD_ADD, item data 0 produces a "Qty: N/A" line.
			If SET_COMP_RV_FITTING Then
				Call .Items.Add(New FNCT_LIST.LISTITEM("Relief Branch - First", 0))
				Call .Items.Add(New FNCT_LIST.LISTITEM("Relief Branch - Second", 0))
			End If
		End With
		Call Make_List_Prop(LST_FIT, "FITTING", 0)

        STR_VAL = Me.Name
        FRM_INI_PATH = INI_PATH
        ERR_STR = Get_INI(STR_VAL)
        ' Saved values are loaded only when the version tag matches; otherwise the controls keep
        ' the defaults set by the list builders above.
        If ERR_STR = VER_NO Then
            Call Get_GC60(STR_VAL)
        End If

        ' Replaces the INI_PATH value assigned above with the folder returned by Get_Path plus a
        ' trailing backslash.
        FRM_INI_PATH = Get_Path(STR_VAL) & "\" 'Save Path...
        If COMP_VAL <> "" Then
            Select Case Strings.Left(COMP_VAL, 1)
                Case "P"
                    TB.SelectedIndex = 0
                    ' Parses the layout CMD_ADD builds, e.g. "P: ABC  L: 10 ft". The double-spaced
                    ' "  L: " is found at 7, Left 6 gives "P: ABC", and Mid from 4 gives "ABC".
                    ' The length starts at 12 and runs to the space at 14, giving "10", and the
                    ' units are everything from 15, "ft".
                    SEG_ITM = InStr(1, COMP_VAL, "  L: ")
                    STR_VAL = Strings.Left(COMP_VAL, SEG_ITM - 1)
                    STR_VAL = Mid$(STR_VAL, 4)
                    Call Set_List(LST_CODE_PIPE, STR_VAL)
                    P1 = InStr(SEG_ITM + 5, COMP_VAL, " ")
                    DAT_LENGTH.Text = Mid$(COMP_VAL, SEG_ITM + 5, P1 - (SEG_ITM + 5))
                    Call Set_List(LST_LUS, Mid$(COMP_VAL, P1 + 1))
                Case "F"
                    TB.SelectedIndex = 1
                    ' For "F: Elbow  Qty: 3", the marker is found at 9 and the quantity starts 7
                    ' characters later at 16, giving "3". A saved "N/A" is copied into the
                    ' quantity box as is.
                    SEG_ITM = InStr(1, COMP_VAL, "  Qty: ")
                    STR_VAL = Strings.Left(COMP_VAL, SEG_ITM - 1)
                    STR_VAL = Mid$(STR_VAL, 4)
                    Call Set_List(LST_FIT, STR_VAL)
                    DAT_LST_QUANT.Text = Mid$(COMP_VAL, SEG_ITM + 7)
            End Select
        End If

		' If the restored tab's page is disabled, the other tab is selected instead.
		Select Case TB.SelectedIndex
			Case 0
				If Not(TB.TabPages.Item(0).Enabled) Then TB.SelectedIndex = 1
			Case 1
				If Not(TB.TabPages.Item(1).Enabled) Then TB.SelectedIndex = 0
		End Select
		
		APPFORM(FORMNO).OPEN = 1
	End Sub

	Private Sub SetComponent_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call Put_File(INI_PATH & Me.Name & ".ini")
        Call Save_Form(Me, FORMNO, TB.SelectedIndex, 1)
	End Sub
	Private Sub LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Call Form_Key_Press_Clear(eventSender, eventArgs, False)
	End Sub
	''' <summary>
	''' Only the group box on the selected tab is enabled, so the pipe and fitting controls are
	''' never both active.
	''' </summary>
	Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged
        Select Case TB.SelectedIndex
            Case 0
                FRM_1.Enabled = True
                FRM_2.Enabled = False
                Call LST_CODE_PIPE.Focus()
            Case 1
                FRM_2.Enabled = True
                FRM_1.Enabled = False
                Call LST_FIT.Focus()
        End Select
    End Sub
    Private Sub TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
        Call Form_Key_Press_Clear(eventSender, eventArgs, False)
    End Sub
    '*************************************************************
    'Gets Component Data Info From The GC60 Save File...
    '*************************************************************
    Public Sub Get_GC60(ByRef DATAFILE As String)
        Dim FNO As Short
        Dim ROW_COL As Short
        Dim STR_VAL As String = ""

        ' Any failure, such as a missing file or a short or bad field, skips that step and
        ' continues, leaving the affected controls as they were.
        On Error Resume Next
        'Open File And Get Values...
        FNO = FreeFile()
        FileOpen(FNO, DATAFILE, OpenMode.Input)
        ' The fields are read in the same order Put_File writes them: tag, length, quantity, pipe,
        ' units, fitting text, fitting index, tab. The tag is read here only to skip it.
        Input(FNO, STR_VAL)
        'Segment Length
        Dim FVAL As Single
        Input(FNO, FVAL)
        DAT_LENGTH.Text = Format$(FVAL, DEC(9).FORMAT_STR)
        'Fitting Quantity
        Input(FNO, FVAL)
        DAT_LST_QUANT.Text = Format$(FVAL, "0")

        'Pipe Size/Type...
        Input(FNO, STR_VAL)
        Call Set_List(LST_CODE_PIPE, Trim(STR_VAL))
        'Length Units...
        Input(FNO, STR_VAL)
        Call Set_List(LST_LUS, Trim(STR_VAL))
        'Fitting Type...
        Input(FNO, STR_VAL)
        LST_FIT.Text = STR_VAL
        Input(FNO, ROW_COL)
        ' The saved index is applied after the text, so it decides the final selection. A saved -1
        ' clears it.
        LST_FIT.SelectedIndex = ROW_COL
        
        Input(FNO, ROW_COL)
        TB.SelectedIndex = ROW_COL
        
        FileClose(FNO)
        On Error GoTo 0
    End Sub
	Private Sub Put_File(ByRef FILE As String)
        Dim FNO As Short     'File Number For The Different Files...

        On Error Resume Next
        FNO = FreeFile()
        Call FileOpen(FNO, FILE, OpenMode.Output)
        Call PrintLine(FNO, VER_NO)
        ' The length and quantity are written as numbers through CVal, so Get_GC60 can read them
        ' back into a Single.
        WriteLine(FNO, CVal(DAT_LENGTH.Text))
        WriteLine(FNO, CVal(DAT_LST_QUANT.Text))
        Call PrintLine(FNO, LST_CODE_PIPE.Text) 'Pipe Size/Type...
        Call PrintLine(FNO, LST_LUS.Text) 'Length Units...
        Call PrintLine(FNO, LST_FIT.Text) 'Fitting Type...
        Call PrintLine(FNO, LST_FIT.SelectedIndex)
        Call PrintLine(FNO, TB.SelectedIndex) 'Last Tab Selected...
        Call FileClose(FNO)

        On Error GoTo 0
    End Sub

	''' <summary>
	''' Tells the caller no component was chosen; CMD_ADD sets this flag back to False.
	''' </summary>
	Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
        APP_CANCEL = True
        Close()
    End Sub
	Private Sub CMD_INFO_PIPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INFO_PIPE.Click
        Dim DEV_CODE As Short

        ' Get_Pipe_Idx returns -1 when it finds no data for the code, and the warning is shown
        ' instead.
        DEV_CODE = Get_Pipe_Idx(LST_CODE_PIPE.Text)
        If (DEV_CODE <> -1) Then
            Call Show_Device(0, 0, DEV_CODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

	Private Sub CMD_INFO_FIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INFO_FIT.Click
        Dim DEV_CODE As Short

        DEV_CODE = Get_List_Itemdata(LST_FIT)
        If (DEV_CODE <> -1) Then
            Call Show_Device(5, 0, DEV_CODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

	Private Sub CMD_SEL_FIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_FIT.Click

        ' The current text seeds the shared last-code value for the selection dialog. The value is
        ' read back only when APP_CANCEL is False after the dialog closes.
        FITTING_SELECT_LAST_CODE = LST_FIT.Text
        Call SelectFitting.ShowDialog()

        If APP_CANCEL = False Then
            Call Set_List(LST_FIT, FITTING_SELECT_LAST_CODE)
        End If

    End Sub

	Private Sub CMD_SEL_PIPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_PIPE.Click
        PIPE_SELECT_LAST_CODE = LST_CODE_PIPE.Text
        Call SelectPipe.ShowDialog()

        If APP_CANCEL = False Then
            Call Set_List(LST_CODE_PIPE, PIPE_SELECT_LAST_CODE)
        End If
    End Sub
	
	''' <summary>
	''' Builds COMP_VAL in the layout Load parses: the type letter, the code, a double space, and
	''' then the length with units or the quantity.
	''' </summary>
	Private Sub CMD_ADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD.Click
		Dim CODE As Short
		Dim DATA_VAL As Single

        APP_CANCEL = False
		
		Select Case TB.SelectedIndex
			Case 0
                COMP_VAL = "P: " & Trim(LST_CODE_PIPE.Text) & " "
				DATA_VAL = CVal(DAT_LENGTH.Text)
                ' A zero or negative length is stored as 1, so "-5" becomes "L: 1".
                If DATA_VAL <= 0 Then DATA_VAL = 1
                COMP_VAL = COMP_VAL & " L: " & Format$(DATA_VAL, "") & " " & Trim(LST_LUS.Text)

			Case 1
                CODE = Get_List_Itemdata(LST_FIT)
                ' Any nonzero item data, including -1, takes the quantity branch. Only item data
                ' 0, as on the relief branch entries, gives "Qty: N/A".
                If CODE Then
                    COMP_VAL = "F: " & MakeStr(LST_FIT.Text) & " "
                    DATA_VAL = CVal(DAT_LST_QUANT.Text)
                    ' A zero or negative quantity becomes 1, so "0" is written as "Qty: 1".
                    If DATA_VAL <= 0 Then DATA_VAL = 1
                    COMP_VAL = COMP_VAL & " Qty: " & Format$(DATA_VAL, "0")

                Else
                    COMP_VAL = "F: " & MakeStr(LST_FIT.Text) & "  Qty: " & "N/A"
                End If

        End Select

        Call Close()

	End Sub
	
	Private Sub SetComponent_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs the tab handler once the form is visible. Focus calls made during Load cannot land
        ' on a hidden control, and keeping the initial index may never raise SelectedIndexChanged.
        Call TB_SelectedIndexChanged(TB, New System.EventArgs())
    End Sub
End Class
