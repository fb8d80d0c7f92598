Partial Friend Class CalcTable
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents LBL_X_INC As System.Windows.Forms.Label
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents DAT_S_INC As System.Windows.Forms.TextBox
    Public WithEvents LBL_S_INC As System.Windows.Forms.Label
    Public WithEvents DAT_X_INC As System.Windows.Forms.TextBox
    Public WithEvents UNITS_S_INC As System.Windows.Forms.Label
    Public WithEvents UNITS_X_INC As System.Windows.Forms.Label
    Public WithEvents UNIT_LST_SUS As System.Windows.Forms.ComboBox
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region


	''' <summary>
	''' Shared by all seven text boxes, the name box included, so entering any of them runs the same
	''' focus handling.
	''' </summary>
	Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_X_MIN.Enter, DAT_X_MAX.Enter, DAT_S_MIN.Enter, DAT_S_MAX.Enter, DAT_NAME.Enter, DAT_X_INC.Enter, DAT_S_INC.Enter
		Call Form_Got_Focus(eventSender)
	End Sub

	''' <summary>
	''' DAT_NAME is not in this Handles list, so only the six numeric range boxes get this key
	''' handling.
	''' </summary>
	Private Sub DAT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_X_MIN.KeyPress, DAT_X_MAX.KeyPress, DAT_S_MIN.KeyPress, DAT_S_MAX.KeyPress, DAT_X_INC.KeyPress, DAT_S_INC.KeyPress
		Call Form_Key_Press_Clear(Me, eventArgs, True)
	End Sub
	'--------------  SAVE INPUT DATA TO FILE -------------------
    Private Function Save_Data_Ini(ByRef FILE As String) As Object
		' If any step fails, it is skipped and the rest still run; a failed open therefore makes
		' every later write fail without raising an error.
		On Error Resume Next
        Dim N As Short
        N = FreeFile
        FileOpen(N, FILE, OpenMode.Output)
		
		' The layout is two plain header lines, then seven delimited values, then three unit
		' names; whatever reads the file must take them in this order.
		PrintLine(N, VER_NO)
		PrintLine(N, PRGM_VER)
		' Unlike PrintLine, WriteLine writes a delimited field and quotes strings.
		WriteLine(N, CVal(DAT_NAME.Text))
		WriteLine(N, CVal(DAT_X_MIN.Text))
		WriteLine(N, CVal(DAT_X_MAX.Text))
		WriteLine(N, CVal(DAT_X_INC.Text))
		WriteLine(N, CVal(DAT_S_MIN.Text))
		WriteLine(N, CVal(DAT_S_MAX.Text))
		WriteLine(N, CVal(DAT_S_INC.Text))
		PrintLine(N, UNIT_LST_XUS.Text)
		PrintLine(N, UNIT_LST_SUS.Text)
		PrintLine(N, UNIT_LST_YUS.Text)
		FileClose(N)
		On Error GoTo 0
	End Function

    Private Sub Calc_Table_Reg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim INI_SIZE_STR As String
		
		Dim UNITS_DAT_XUS As String
		Dim UNITS_DAT_S_US As String
		Dim UNITS_DAT_YUS As String
		
		UNITS_DAT_XUS = ""
		UNITS_DAT_YUS = ""
		UNITS_DAT_S_US = ""
		
		Dim INI_DAT As String
		
		' Set to 1 while this window is open; FormClosed sets it back to 0.
		BASE_BLOCK = 1
		CMD_CALC.Text = "*** Ca&lculate ***"
		Call Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)
		Call Enable_Help_CMD(Name, CMD_HELP)
		
		calc_table_idx_l = calc_table_idx
		
		Call Set_Up_Table()
		
		APPFORM(FORMNO).STYLE = 2
		
		Call Make_Grid()
		
		' The settings name is the form's Name, an underscore and a suffix chosen by the table
		' index, so each table kind gets its own file.
		INI_FILE = Name & "_" & Get_Table_Ini_Suffix(calc_table_idx_l)
		
		INI_DAT = INI_FILE
		
		FRM_INI_PATH = INI_PATH
		
		INI_SIZE_STR = Get_INI(INI_DAT)
		
		' Saved units are read only when the header matches VER_NO; otherwise the three unit
		' strings stay empty and Set_List receives "".
		If INI_SIZE_STR <> VER_NO Then
		Else
			Call Get_GC60_Ini(INI_DAT, UNITS_DAT_XUS, UNITS_DAT_YUS, UNITS_DAT_S_US)
		End If
		
		'Other Unit set up.
        Call Set_List(UNIT_LST_XUS, Trim(UNITS_DAT_XUS))
        Call Set_List(UNIT_LST_YUS, Trim(UNITS_DAT_YUS))
        Call Set_List(UNIT_LST_SUS, Trim(UNITS_DAT_S_US))

		FRM_INI_PATH = Get_Path(INI_DAT) & "\"
	End Sub

    Private Sub Calc_Table_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Data is saved before Save_Form runs and before BASE_BLOCK is cleared.
		If CANCEL_OK = 0 Then
			Call Save_Data_Ini(FRM_INI_PATH & INI_FILE & ".ini")
		End If
		
		Call Save_Form(Me, FORMNO, 0, 1)
		BASE_BLOCK = 0
		' If no graph was ever opened, Graph_Form is Nothing and Close throws; the empty Catch
		' lets closing finish.
		Try
			Graph_Form.Close()
		Catch ex As Exception
		End Try
	End Sub


	' <summary>
	' Reports version number and information at start.
	' </summary>
	' <remarks>This is the one to change every time an INI file is changed.</remarks>

	''' <summary>
	''' Empties the results grid and disables the graph and clipboard menu items, which have nothing
	''' to work on until the next calculation.
	''' </summary>
	Sub Clear_Form()

		GRD.Rows.Clear()
		MENU_CALC_GRAPH.Enabled = False
		MENU_CLIPBOARD.Enabled = False
		CMD_CALC.Text = "*** Ca&lculate ***"

	End Sub
	''' <summary>
	''' Clears the six range boxes but keeps DAT_NAME and the unit selections.
	''' </summary>
	Sub Clear_All()

        DAT_X_MIN.Text = ""
        DAT_X_MAX.Text = ""
        DAT_S_MIN.Text = ""
        DAT_S_MAX.Text = ""
        DAT_X_INC.Text = ""
        DAT_S_INC.Text = ""
		Call Clear_Form()

	End Sub

End Class
