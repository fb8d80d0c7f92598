Imports System.Drawing.Printing
Imports LantaNia.FNCT_CALC
Imports LantaNia.FNCT_DEC
Imports LantaNia.FNCT_GLOBAL
Imports LantaNia.FNCT_CVAL
Imports LantaNia.FNCT_CALCFACT
Imports LantaNia.FNCT_COLOR
Imports LantaNia.FNCT_GP
Imports LantaNia.FNCT_FORMS
Imports LantaNia.FNCT_APP
Imports LantaNia.FNCT_PATM
Imports LantaNia.FNCT_LIST
Imports LantaNia.FNCT_AGA10_03
Imports LantaNia.FNCT_AGA8_92D
Imports LantaNia.FNCT_AGA8_17D
Imports LantaNia.FNCT_PROP
Imports LantaNia.FNCT_UNITS
Imports LantaNia.FNCT_PRINT
Imports LantaNia.FNCT_REF
Imports LantaNia.FNCT_FILE
Imports LantaNia.FNCT_BASE
Imports LantaNia.FNCT_TABLE
Imports LantaNia.FNCT_HELP
Imports LantaNia.DLL_GCAPI

''' <summary>
''' Data-entry form for one thermodynamic-property calculation. Inputs live in the text boxes, the
''' unit lists and a 24-row composition grid. Calculate reads them into local arrays and shows the
''' result in DAT_CALC. Save_Data, Get_GC60, Get_GC50 and Print_Handler read or write the same
''' controls in a fixed order. Almost every input handler ends in Clear_Form, so any edit discards
''' the shown result until Calculate succeeds again.
''' </summary>
Friend Class CalcTherm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' ID of the selected property from LST_CALCITEM: 1 enthalpy, 2 entropy, 3 constant-volume heat
	''' capacity, 4 constant-pressure heat capacity, 5 Joule-Thomson coefficient. Calculate rejects
	''' anything outside 1 to 5. LST_METHOD_SelectedIndexChanged reselects this ID after rebuilding
	''' the list.
	''' </summary>
	Private CALC_ITEM As Short
	''' <summary>
	''' Item data of LST_METHOD: 0 AGA 10, 1 AGA 8 Detail, 2 GERG 2008. It is read again at the
	''' start of each calculation, and Print_Handler uses it to choose the detail layout and the
	''' reference line.
	''' </summary>
	Private calc_method As Short 'The calculation method
	Private FILENAME As String ' The path & file name of the saved file
	Private FIRST_PAINT As Short ' First time form is painted.
	Private LOCAL_NOTES As String ' Local form calculation notes.
	Private LOCAL_TITLE As String ' Local form title.
	''' <summary>
	''' Once YES, pressing Enter in an input runs the calculation through CK_Calc. Load, Clear_All
	''' and the file readers set it to NO, so Enter only clears the result until Calculate is
	''' clicked.
	''' </summary>
	Private CALC_OK As Short ' Calculation condition flag.
	Private PATM_METHOD As Short ' Atmospheric pressure calculation method.
	''' <summary>
	''' Added to the entered pressure in Calculate; 0 when the pressure unit is absolute. Also
	''' printed with the base conditions.
	''' </summary>
	Private PATM As Single ' Atmospheric pressure
	''' <summary>
	''' Starts at 1 in Load and is overwritten by each calculation. Because it is passed to the AGA
	''' 8/GERG module, its value carries over from one calculation to the next.
	''' </summary>
	Private ZF As Double ' Compressibility factor
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
	''' <summary>
	''' Set to YES only when Calculate reaches its end without an error exit. Clear_Form resets it,
	''' and Print_Handler and MENU_CALC_DETAIL show results only while it is set.
	''' </summary>
	Private CALC_DONE As Short ' Done calculating successfully?
	''' <summary>
	''' NO makes FormClosed store the current inputs in the form's ini file; CMD_CANCEL sets YES to
	''' skip that save.
	''' </summary>
	Private CANCEL_OK As Short ' Cancel operation flag.
	Private FRM_INI_PATH As String ' Windows registry path of form ini information (g_reg/Forms/frm_name).
	''' <summary>
	''' While set, Clear_Form returns right after marking CHANGED, so the list and text assignments
	''' made during Load do not reset the result state.
	''' </summary>
	Private FORM_LOADING As Short ' Data form currently loading.
	''' <summary>
	''' Set by every Clear_Form call, including calls fired by programmatic changes. Load resets it
	''' to NO as its last step. CMD_CLOSE offers to save only when it is set and a file name is
	''' known.
	''' </summary>
	Private CHANGED As Short ' Changes were made to form data that have not been saved.
	Private EDIT_COL As Short ' Col of grid value being changed
	''' <summary>
	''' Both indexes are recorded by Place_Edit and used by Save_Edit and Next_Cell to find the cell
	''' under the floating EDIT_DAT box.
	''' </summary>
	Private EDIT_ROW As Short ' Row of grid value being changed
	''' <summary>
	''' YES once a key other than Enter or Escape is typed in EDIT_DAT, or Delete is pressed.
	''' Hide_Edit keeps the edit only when this is set, then clears it.
	''' </summary>
	Private grd_change As Short ' Grid changes occurred flag.
	''' <summary>
	''' Text returned by the calculation routines, emptied at the start of each calculation and
	''' joined for the details box and the printed page.
	''' </summary>
	Private DETAIL1, DETAIL2 As String ' Calculation details
	''' <summary>
	''' Base conditions and gas-property settings, filled by the base dialog or read from a file.
	''' Calculate takes sg, hv and the atmospheric method from it.
	''' </summary>
	Private GP As BASE_PROP ' Gas properties local variable.
	''' <summary>
	''' Late-bound reference to the open CalcTable window, so Clear_Form and FormClosed can close
	''' it. Calls on it are wrapped in Try because it may be Nothing or already closed.
	''' </summary>
	Private form_calc_table As Object
	''' <summary>
	''' Printed under "Calculation Not Completed" when a calculation failed with a message.
	''' </summary>
	Private calc_msg As String = ""
	Private save_failed As Boolean = False ' Last Save_Data call did not complete.
	''' <summary>
	''' Written as the first line of every saved file and matched in File_Router to pick the reader,
	''' so it must change together with Save_Data's layout.
	''' </summary>
	Const VER_NO As String = "GC62_THERMO" ' Program version number. NOTE: This should be modified whenever the file format is changed.
	Const FORMNO As Short = 101 ' The unique form number (0 - MDI Parent).
	Const FORM_TITLE As String = "Thermodynamic Properties" ' The form title string.
    Const FILE_EXT As String = "thm" ' The application file extensions.

    ''' <summary>
    ''' Attaches the form to the default instance of the MDI parent from My.Forms and shows that
    ''' parent, so this form always opens as an MDI child.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    ''' <summary>
    ''' Opens the base-conditions editor. Unless it was cancelled, the handler reloads GP, rebuilds
    ''' the elevation/atmospheric-pressure field for the chosen method and clears the result, since
    ''' all three feed Calculate.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        Call Set_Base_Props(0, GP)
        If APP_CANCEL = NO Then
            Call Get_Base_Props(0, GP)
            Call Set_Patm(GP.PATM_METHOD)
            Call Clear_Form()
        End If
    End Sub

    ''' <summary>
    ''' Clear_Form runs first so a failing calculation leaves no stale value. CALC_OK is then set so
    ''' later Enter presses recalculate.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		Call Clear_Form()
		CALC_OK = YES
		Call Calculate(0)
	End Sub

	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Call Clear_All()
	End Sub
	
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		' Yes saves and closes, No closes without writing FILENAME, and Cancel keeps the form
		' open. There is no prompt for a calculation that was never saved to a file.
		If FILENAME <> String.Empty And CHANGED <> NO Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
				Case MsgBoxResult.Yes
					Call Save_Data(FILENAME)
				Case MsgBoxResult.Cancel
					Exit Sub
			End Select
		End If
		' Closing with CANCEL_OK = NO makes FormClosed write the inputs to the ini file.
		CANCEL_OK = NO
		Me.Close()
	End Sub
	
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		CANCEL_OK = YES
		Me.Close()
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
	End Sub
	
	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub
	
	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' The result is cleared only when Get_File returns True. CALC_OK is dropped so Enter does
		' not recalculate the loaded data straight away.
		If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = NO
			Call Clear_Form()
			Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
		End If
	End Sub
	
	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		' The print-setup dialog reports cancellation through the shared APP_CANCEL flag, not
		' through a dialog result.
		SetPrint.ShowDialog()
		If APP_CANCEL = NO Then
            Call Print_Calc(Me)
		End If
	End Sub
	
	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		' File_IO returns the text CANCEL when nothing should be written. Otherwise FILENAME is
		' the save target and is shown in the caption.
		If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, YES) <> "CANCEL" Then
			Call Save_Data(FILENAME)
			If Not save_failed Then Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
		End If
    End Sub

    ''' <summary>
    ''' Tab and Delete are handled here because they raise no KeyPress. Tab hides the box, keeping
    ''' the edit only if grd_change is set, and moves focus on. Enter is swallowed so only
    ''' EDIT_DAT_KeyPress acts on it.
    ''' </summary>
    Private Sub EDIT_DAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EDIT_DAT.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab
                Call Hide_Edit(grd_change)
                Me.SelectNextControl(sender, True, True, True, True)
                e.Handled = True
            Case Keys.Enter
                e.Handled = True
            Case Keys.Delete
                grd_change = YES
        End Select
    End Sub

    ''' <summary>
    ''' EDIT_DAT and GRD are both children of FRM_PRP. Adding GRD.Left and GRD.Top turns the
    ''' grid-relative cell rectangle into FRM_PRP coordinates, so the box lies exactly over the
    ''' cell.
    ''' </summary>
    Private Sub Place_Edit(ByRef GRD_CELL As DataGridViewCell)

        'Moves the edit control over the cell.
        '*** GRD_CELL = The cell to move.

        Dim cell_pos As Rectangle

        EDIT_ROW = GRD_CELL.RowIndex
        EDIT_COL = GRD_CELL.ColumnIndex

        cell_pos = GRD.GetCellDisplayRectangle(EDIT_COL, EDIT_ROW, True)

        With EDIT_DAT
            ' Errors from the geometry are ignored so the box still opens with the cell text.
            On Error Resume Next
            .Left = cell_pos.Location.X + GRD.Left
            .Top = cell_pos.Location.Y + GRD.Top
            .Width = cell_pos.Width
            On Error GoTo 0
            ' Assigning Text raises EDIT_DAT.TextChanged, which calls Clear_Form, so opening a
            ' cell already discards the shown result. The whole value is then selected so typing
            ' replaces it.
            .Text = GRD_CELL.Value
            .SelectionStart = 0
            .SelectionLength = Int(32000)
            .Visible = True
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' After a scroll the box would float over a different cell, so it is hidden and the edit is
    ''' kept only if grd_change is set.
    ''' </summary>
    Private Sub GRD_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GRD.Scroll
        Call Hide_Edit(grd_change)
    End Sub

    ''' <summary>
    ''' A change to any input makes the shown result stale, so each TextChanged handler clears it.
    ''' </summary>
    Private Sub DAT_Z_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_ADD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDIT_DAT.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_P_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.TextChanged
		Call Clear_Form()
	End Sub
	
	Private Sub DAT_T_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.TextChanged
		Call Clear_Form()
	End Sub
	
	''' <summary>
	''' The entire text is selected on entry so a new value overwrites the old one instead of being
	''' appended.
	''' </summary>
	Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
		With DAT_Z
            .SelectionStart = 0
            .SelectionLength = 32000
        End With
    End Sub

    Private Sub DAT_ADD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDIT_DAT.Enter
        With EDIT_DAT
            .SelectionStart = 0
            .SelectionLength = Int(32000)
        End With
    End Sub

    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
		With DAT_P
            .SelectionStart = 0
            .SelectionLength = 32000
        End With
    End Sub
	
	Private Sub DAT_T_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.Enter
		With DAT_T
            .SelectionStart = 0
            .SelectionLength = 32000
        End With
    End Sub

    ''' <summary>
    ''' When Form_Key_Press_Clear reports Enter, CK_Calc decides between recalculating and only
    ''' clearing.
    ''' </summary>
    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
	End Sub

	Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
	End Sub
	
	Private Sub DAT_T_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
	End Sub

    ''' <summary>
    ''' The order matters here. FORM_LOADING blocks Clear_Form while the lists, grid and saved state
    ''' are built, and CHANGED is cleared last because those steps set it.
    ''' </summary>
    Private Sub CalcTherm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = NO
        ' Shared flag held while this form is open; FormClosed lowers it.
        BASE_BLOCK = YES
        ZF = 1 ' Default value of the compressibilty factor to be used when calculating.

        ' Set this so the form does not clear when loading particular things. Reset when form is loaded.
        FORM_LOADING = YES

        ' Initialize flags and setup the form.
        grd_change = NO ' Changes have NOT been made to the grid.
        CALC_DONE = NO
        CMD_CALC.Text = "*** Ca&lculate ***"

        Call Place_Form(Me, FORMNO, 0.5, 0.5, YES, 0) ' Place form on screen nicely.
        APPFORM(FORMNO).STYLE = 9 ' Default data to METRIC if available.

        Call Enable_Help_CMD(Me.Name, CMD_HELP) ' Enable help command if help file exists.

        ' Create the list(s) needed on the form.
        Call Make_List_Units(UNIT_LST_TUS, "TUS", -1) ' Make temperature units list.
        Call Make_List_Units(UNIT_LST_PUS, "PUS", -1) ' Make pressure units list.
        Call Make_List_Units(UNIT_LST_PUS, "PUS_ABS", False) ' Make absolute pressure units list.
        ' LST_PRP receives the property-file names that LST_PRP_SelectedIndexChanged later loads
        ' compositions from.
        Call Make_List("GP", LST_PRP, -1) ' Make the calculation reference properties list.

        ' Make the list of calculation algorithms.
        With LST_METHOD
            ' The list is sorted, so item data, not position, identifies the method. Calculate,
            ' Print_Handler and saved files all use the values 0, 1 and 2.
            .Items.Clear()
            .Items.Add(New LISTITEM("American Gas Association Report No 10 2003", 0))
            .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - Detail", 1))
            .Items.Add(New LISTITEM("American Gas Association Report No 8 2017 - GERG 2008", 2))
        End With

        ' The 24 grid rows must exist before anything writes composition values into them.
        Call Make_Grid()
        ' Initilize base tooltips & ini path
        TT.SetToolTip(GRD, "")

        ' A negative return from Form_Initialize makes Ck_Base_Prefs fill GP.
        If Form_Initialize(Me, VER_NO, FRM_INI_PATH) < 0 Then Call Ck_Base_Prefs(GP)

        ' DEC(35) sets the display decimals of the composition total. Force_Comp derives its
        ' rounding tolerance from the same format.
        With DEC(35)
            .FORMAT_STR = Set_Dec(2)
        End With

        DAT_CALC.BackColor = Set_VB_Color(08454143)
        DAT_TOTAL.BackColor = Set_VB_Color(08454143)

        FIRST_PAINT = True

        FORM_LOADING = NO
        CHANGED = NO
    End Sub
	
	''' <summary>
	''' On a normal close, Save_Data writes the inputs to an ini file named after the form under
	''' FRM_INI_PATH, in the same layout as a saved calculation. A Cancel close skips this.
	''' </summary>
	Private Sub CalcTherm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		If CANCEL_OK = NO Then
			Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		End If
        Call Save_Form(Me, FORMNO, 0, 1)
		' Releases the flag raised in Load.
		BASE_BLOCK = NO
		' Close forms displayed from this form.
		Try
			form_calc_table.close()
		Catch ex As Exception
		End Try
	End Sub

    ''' <summary>
    ''' Writes the layout Get_GC60 reads as version 62. The order is: tag, application version, the
    ''' P, T and Z values, their three units, method ID, item ID, result unit, properties name, last
    ''' grid index, the 24 composition values, GP, then four header strings and the notes. Both
    ''' readers rely on this order, so any change needs a new VER_NO and a matching reader.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)

        ' Saves the current data to a file.
        '*** FILE = The path & file name of the file to be saved.

        Dim FILENUM As Short ' The file number.

        ' An open or write failure is reported, the file is closed and save_failed is set.
        save_failed = False
        On Error GoTo SAVE_ERR
        FILENUM = FreeFile()
        Call FileOpen(FILENUM, FILE, OpenMode.Output)

        ' PrintLine writes raw lines. WriteLine quotes strings and separates fields, so text with
        ' spaces or commas reads back intact through Input.
        Call PrintLine(FILENUM, VER_NO) ' Writes the program version number to the file.
        Call PrintLine(FILENUM, PRGM_VER) ' Writes the application version number to the file.

        ' Saves the data to the file.
        Call WriteLine(FILENUM, CVal(DAT_P.Text)) ' Saves the pressure.
        Call WriteLine(FILENUM, CVal(DAT_T.Text)) ' Saves the temperature.
        Call WriteLine(FILENUM, CVal(DAT_Z.Text)) ' Saves the elevation.
        Call WriteLine(FILENUM, UNIT_LST_PUS.Text) ' Saves units of the pressure.
        Call WriteLine(FILENUM, UNIT_LST_TUS.Text) ' Saves units of the temperature value.
        Call WriteLine(FILENUM, UNIT_LST_ZUS.Text) ' Saves units of the elevation value.

        Call PrintLine(FILENUM, Get_List_Itemdata(LST_METHOD)) ' Saves calculation method ID.
        Call PrintLine(FILENUM, Get_List_Itemdata(LST_CALCITEM)) ' Saves calculation item ID.
        Call WriteLine(FILENUM, UNIT_LST_CALC.Text) ' Saves units of the calculated value.
        Call PrintLine(FILENUM, LST_PRP.Text) ' Saves the name of the reference properties.

        ' Write the last row index of the data grid and the composition values.
        Dim GX As Short

        ' The row count is stored as the last index, e.g. 23 for 24 rows, and Get_GC60 loops from
        ' 0 to that value.
        Call WriteLine(FILENUM, GRD.RowCount - 1)

        For GX = 0 To GRD.RowCount - 1
            Call WriteLine(FILENUM, GRD.Rows(GX).Cells(1).Value)
        Next GX
        ' Write temporary gas properties to file.
        Call Write_GP(FILENUM, GP)

        ' The header strings are read back with LineInput, one line each. The notes are read by
        ' CalcNotes.Notes_IO.
        Call PrintLine(FILENUM, LOCAL_TITLE)
        Call PrintLine(FILENUM, LOCAL_PROJECT)
        Call PrintLine(FILENUM, LOCAL_PREPARED)
        Call PrintLine(FILENUM, LOCAL_REVIEWED)
        Call PrintLine(FILENUM, LOCAL_NOTES)
        Call FileClose(FILENUM)
        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        save_failed = True
        MsgBox("Unable To Save Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume SAVE_END
SAVE_END:
        On Error Resume Next
        Call FileClose(FILENUM)
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Reconfigures the third input for the atmospheric method. Method 0 disables it. Method 11
    ''' turns it into a user-entered atmospheric pressure with absolute pressure units. Any other
    ''' method makes it an elevation with length units. Calculate reads DAT_Z in the same three
    ''' ways.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)

        ' Sets the information on the form based on the atmospheric pressure calculation method.
        '*** PA_METHOD = The atmosphere pressure calculation method.

        Dim unit_str As String = UNIT_LST_ZUS.Text ' Save the current unit. The list change later resets it.
        Dim is_abs As Short = False

        ' A label starting with "A" means the box already holds an atmospheric pressure, so its
        ' current unit is still valid after the list is rebuilt.
        If Microsoft.VisualBasic.Left(LBL_Z.Text, 1) = "A" Then is_abs = YES

        Select Case PA_METHOD
            Case 0
                ' The label text and the unit list are left as they were; only the controls are
                ' disabled.
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            Case 11 ' User defined atmospheric pressure.
                LBL_Z.Text = "Atm Press:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Call Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", YES) ' Make User Defined pressure units list.

                If is_abs <> 0 Then
                    Call Set_List(UNIT_LST_ZUS, unit_str)
                Else
                    ' When switching from elevation, a length unit would not fit, so the absolute
                    ' form of the current pressure unit from Set_Pus_Abs is selected.
                    Call Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Call Make_List_Units(UNIT_LST_ZUS, "ZUS", YES) ' Make Zs Units List
                ' Restoring only works when the saved unit also appears in the rebuilt length
                ' list.
                Call Set_List(UNIT_LST_ZUS, unit_str) ' Restore original unit.
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds LST_CALCITEM with the same five IDs for every method; only the wording differs. AGA
    ''' 10 labels ID 4 "Real Gas Constant Pressure Specific Heat Capacity", while the AGA 8 methods
    ''' label it "Isobaric Heat Capacity". CALC_ITEM is then reselected, so the chosen property
    ''' survives a method change.
    ''' </summary>
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Dim Base_calctype As String = ""
        Dim Thermo_type As String = ""
        Dim Iso_P As String = ""
        Dim Iso_V As String = ""

        calc_method = Get_List_Itemdata(LST_METHOD) 'The selected item will determine which calculation method is used for the calculation.
        Select Case calc_method
            Case 0, 1, 2
                'Place the items which are allowed under this calculation method in the list box.
                With LST_CALCITEM
                    .Items.Clear()
                    If calc_method = 0 Then
                        Base_calctype = "Specific "
                        Thermo_type = "Real Gas "
                        Iso_P = "Constant Pressure "
                        Iso_V = "Constant Volume "
                    Else
                        Iso_P = "Isobaric "
                        Iso_V = "Isochoric "
                    End If
                    ' The list is sorted, so the IDs 4, 3, 1, 2 and 5 are what count. They must
                    ' match CALC_ITEM handling in Calculate and the unit choice in
                    ' LST_CALCITEM_SelectedIndexChanged.
                    .Items.Add(New LISTITEM(Thermo_type & Iso_P & Base_calctype & "Heat Capacity", 4))
                    .Items.Add(New LISTITEM(Thermo_type & Iso_V & Base_calctype & "Heat Capacity", 3))
                    .Items.Add(New LISTITEM(Thermo_type & Base_calctype & "Enthalpy", 1))
                    .Items.Add(New LISTITEM(Thermo_type & Base_calctype & "Entropy", 2))
                    .Items.Add(New LISTITEM("Joule-Thomson Coefficient", 5))
                End With
        End Select
        Call Set_List_Itemdata(LST_CALCITEM, CALC_ITEM)
        Call Clear_Form()
    End Sub

    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress, LST_CALCITEM.KeyPress, LST_PRP.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Reads files written by Save_Data (verno 62) and two earlier layouts. Below 62, a flow value
    ''' follows the elevation and three unit strings follow the elevation unit. Only files above 61
    ''' hold the item ID, result unit, properties name and composition rows. Input has no field
    ''' names, so the read order must match the writer exactly.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        ' Read the saved data file
        '*** DATAFILE = The path & file name with data to be read.
        '*** verno = version number of file.

        Dim FILENUM As Short
        Dim CALCITEM As Short
        Dim AROW As Short
        Dim value As Single
        Dim temp_str As String = ""
        Dim tp_ver As String = ""
        Dim PRP As String = ""

        ' A short or damaged file stops the load, closes the file and is reported.
        On Error GoTo LOAD_ERR

        CALC_OK = NO

        FILENUM = FreeFile()

        Call FileOpen(FILENUM, DATAFILE, OpenMode.Input)

        Call Input(FILENUM, temp_str) ' Reads the program version number.
        ' The second line holds the application version and is read only to move past it.
        temp_str = LineInput(FILENUM) 'Reads the version of the program that the file was saved with.

        Call Input(FILENUM, value) 'Reads the pressure value.
        DAT_P.Text = Format(value, "0.##########") 'Write the pressure value to the data form.
        Call Input(FILENUM, value) 'Reads the temperature value.
        DAT_T.Text = Format(value, "0.##########") 'Write the temperature value to the data form.
        Call Input(FILENUM, value) 'Reads the elevation value.
        DAT_Z.Text = Format(value, "0.##########") 'Write the elevation value to the data form.
        If verno < 62 Then
            'Reads the flow rate value. Value not used - No longer in use.
            Call Input(FILENUM, value)
        End If

        'Read the unit names.
        Call Input(FILENUM, temp_str)
        Set_List(UNIT_LST_PUS, temp_str) ' Write the pressure unit to the data form.
        Call Input(FILENUM, temp_str)
        Set_List(UNIT_LST_TUS, temp_str) ' Write the temperature unit to the data form.
        ' The elevation unit is kept in tp_ver and applied after Set_Patm, because Set_Patm
        ' rebuilds UNIT_LST_ZUS and would drop an earlier selection.
        Call Input(FILENUM, tp_ver)
        'Read the unit names.
        If verno < 62 Then
            'Reads the flow unit string. Unit no longer used.
            Call Input(FILENUM, temp_str)
            'Reads the viscosity unit string. Unit no longer used.
            Call Input(FILENUM, temp_str)
            'Reads the density unit string. Unit no longer used.
            Call Input(FILENUM, temp_str)
        End If

        'Read the calculation method number. always in numeric code.
        Call Input(FILENUM, CALCITEM)
        Call Set_List_Itemdata(LST_METHOD, CALCITEM)

        If verno > 61 Then
            'Reads the calculation item index.
            Call Input(FILENUM, CALCITEM)
            ' The method is set first because a new method selection runs
            ' LST_METHOD_SelectedIndexChanged, which clears and refills LST_CALCITEM before this
            ' item ID is applied.
            Call Set_List_Itemdata(LST_CALCITEM, CALCITEM)

            'Reads the calculated value unit according to the selected calculation item.

            Call Input(FILENUM, temp_str)
            Set_List(UNIT_LST_CALC, temp_str)
            ' Reads the gas reference properties.
            Call Input(FILENUM, PRP)
            ' Read the last row index of the composition table.
            Call Input(FILENUM, CALCITEM)
            ' CALCITEM now holds the last row index written by Save_Data, e.g. 23 reads 24 values
            ' into rows 0 to 23.
            For AROW = 0 To CALCITEM

                Call Input(FILENUM, temp_str)
                GRD.Rows(AROW).Cells(1).Value = temp_str
            Next AROW ' End of table loop
        End If

        'Reads the Gas Properties Data.
        If verno > 60 Then
            ' The last argument is 1 for verno 61 and 62 files and 0 for verno 60.
            Read_GP_GC60(FILENUM, GP, 1)
        Else
            Read_GP_GC60(FILENUM, GP, 0)
        End If

        ' This must follow the GP read, because the method comes from GP, and must come before
        ' tp_ver is applied.
        Call Set_Patm(GP.PATM_METHOD) ' Set the atmospheric pressure calculation method.

        LOCAL_TITLE = LineInput(FILENUM) 'Reads the local form title
        LOCAL_PROJECT = LineInput(FILENUM) 'Reads the calculation Project Name.
        LOCAL_PREPARED = LineInput(FILENUM) 'Reads the calculation Prepared By.
        LOCAL_REVIEWED = LineInput(FILENUM) 'Reads the calculation Reviewed By.
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENUM) 'Reads the local form notes.

        Call FileClose(FILENUM)
        On Error GoTo 0
        ' Set list selection.
        Call Set_List(UNIT_LST_ZUS, tp_ver)
        ' Older layouts have no properties-name line, so the name stored in GP is used instead.
        If verno < 62 Then PRP = GP.PRP
        Call Set_List(LST_PRP, PRP)
        ' No result is stored in the file, so the total is recomputed from the loaded rows and the
        ' result area is cleared.
        Call Calc_Comp_Total()
        Call Clear_Form()
        Exit Sub
LOAD_ERR:
        FileClose(FILENUM)
        MsgBox("Error Reading Calculation File " & DATAFILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    ''' <summary>
    ''' With calc_type 1 the prepared inputs go to a CalcTable window; any other value computes one
    ''' result into DAT_CALC. The steps are: convert the inputs, read base values from GP, add
    ''' atmospheric pressure, validate, confirm the composition totals 100%, then build the
    ''' component arrays for the chosen method. Every failure shows a message and exits with
    ''' CALC_DONE still NO.
    ''' </summary>
    Public Sub Calculate(ByRef calc_type As Short)

        Dim gx_idx As Short
        Dim cp, cv, hr, sr, jt, t_delta As Single
        Dim gp_pb, gp_tb, sg, gp_mu, gp_cpcv, hv As Single
        Dim patm_meth, hv_type As Short
        Dim P_STR, lzs, TTMP_STR As String
        Dim cidx As Short
        Dim x_fact(23) As Double
        Dim pp_fact(23) As Single
        Dim pp_gs(23) As Single
        Dim x_gs(23) As Decimal
        Dim PRP_CALC As String = ""
        Dim PE As Double = 0
        Dim FF As Double = 0
        Dim Te As Double = 0
        Dim vsfb As Double = 0
        Dim zs As Double = 0
        Dim RC As Double = 0
        Dim VFB As Double = 0

        ' All three factors are looked up from the same result unit; only the one that matches the
        ' result is used below.
        Dim h_fact As Double = Calc_Fact("ENTHALPY", UNIT_LST_CALC.Text, 0)
        Dim s_fact As Double = Calc_Fact("ENTROPY", UNIT_LST_CALC.Text, 0)
        Dim JT_fact As Double = Calc_Fact("JT", UNIT_LST_CALC.Text, 0)
        Dim VOL_DEC As String = DEC(4).FORMAT_STR
        Dim ENERGY_VOL_DEC As String = DEC(8).FORMAT_STR
        Dim TDEL As Short = 0
        calc_msg = "" ' Any messages that are returned from the calculation
        DETAIL1 = "" : DETAIL2 = "" ' Initialize the calculation details for DLL versions
        TTMP_STR = UNIT_LST_TUS.Text
        ' Temperature is converted to degrees Rankine, so 60 °F becomes 519.67 R.
        Te = Calc_T(TTMP_STR, "R", CVal(DAT_T.Text)) ' Rankine
        P_STR = UNIT_LST_PUS.Text
        FF = Calc_Fact("PUS", P_STR, 0)
        ' FF converts the entered unit to psi, so PE is still gauge or absolute as entered;
        ' atmospheric pressure is added further down.
        PE = CVal(DAT_P.Text) * FF 'Psia
        zs = CVal(DAT_Z.Text) ' Elevation
        lzs = UNIT_LST_ZUS.Text ' Elevation units.
        ' vsfb is the elevation in feet and is used only when the atmospheric pressure is derived
        ' from elevation.
        vsfb = zs * Calc_Fact("LUS", lzs, 0) 'Feet
        ' Fills gp_pb, gp_tb, sg, gp_mu, gp_cpcv, hv, PRP_CALC, patm_meth and hv_type from GP. A
        ' negative return means nothing else runs.
        If Get_GP_Calc_Values(GP, gp_pb, gp_tb, sg, gp_mu, gp_cpcv, hv, PRP_CALC, patm_meth, hv_type, 0) < 0 Then
            calc_msg = "Unable To Calculate - Check Base Conditions."
            MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
        Else
            ' For Absolute calculation methods - set PATM to 0 and use Base Conditions PEx_Abs as pressure basis.
            If Pus_Is_Abs(P_STR) <> 0 Then
                ' Absolute units already include the atmosphere, so nothing is added.
                PATM = 0
            ElseIf patm_meth = 11 Then ' User defined atmospheric pressure.
                ' Under method 11, DAT_Z holds a pressure and is converted with the same PUS
                ' factors as PE.
                PATM = zs * Calc_Fact("PUS", lzs, 0)
            Else
                PATM = Calc_Patm(vsfb, vsfb, patm_meth)
            End If

            If PATM < 0 Then
                MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
                Exit Sub
            Else
                ' For example, 50 psig with PATM 14.7 gives PE 64.7. The pressure check below
                ' therefore tests the absolute value, so a gauge entry of -5 with PATM 14.7 still
                ' passes as 9.7.
                PE = PE + PATM
            End If

            calc_method = Get_List_Itemdata(LST_METHOD)

            If calc_method < 0 Then ' No calculation method selected
                calc_msg = "No Calculation Method Selected."
                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                LST_METHOD.Focus()
                Exit Sub
            End If
            ' Valid IDs are 1 to 5, as set by LST_CALCITEM_SelectedIndexChanged.
            If CALC_ITEM > 5 Or CALC_ITEM < 1 Then ' No calculation item selected
                calc_msg = "No Calculation Item Selected."
                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                LST_CALCITEM.Focus()
                Exit Sub
            End If

            If PE <= 0 Then ' Verify that the pressure is not 0 or a negative number.
                calc_msg = "Unacceptable Pressure Value."
                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_P.Focus()
                Exit Sub
            End If

            If Te <= 0 Then ' Verify that the temperture is not 0 or a negative number.
                calc_msg = "Unacceptable Temperature Value."
                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_T.Focus()
                Exit Sub
            End If

            ' Ensure that the gas composition sums to 100%.
            If Force_Comp(False) < 0 Then
                ' Force_Comp(False) still asks before prorating a total other than 100. Declining,
                ' or an empty composition, stops the calculation here.
                calc_msg = "Unable To Calculate - Composition Does Not Total 100 Percent."
                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
            End If
            'Changes to the reference properties.
            PRP_CALC = LST_PRP.Text
            ' Build the gas composition table.
            For cidx = 0 To UBound(x_fact, 1)
                ' Grid values are mole percent; dividing by 100 gives mole fractions, so 85
                ' becomes 0.85.
                Select Case calc_method
                    Case 0 ' AGA 10-2003
                        ' For AGA 10, each grid row is placed at the method's own component
                        ' position. Every index from 0 to 23 appears exactly once: row 0 (methane)
                        ' goes to 11 and row 13 (air) goes to 0. Reordering Make_Grid's rows
                        ' requires changing this table.
                        Select Case cidx
                            'Map the grid rows to the component positions of the calculation method
                            Case 0 : gx_idx = 11
                            Case 1 : gx_idx = 6
                            Case 2 : gx_idx = 5
                            Case 3 : gx_idx = 16
                            Case 4 : gx_idx = 1
                            Case 5 : gx_idx = 2
                            Case 6 : gx_idx = 14
                            Case 7 : gx_idx = 15
                            Case 8 : gx_idx = 9
                            Case 9 : gx_idx = 8
                            Case 10 : gx_idx = 18
                            Case 11 : gx_idx = 19
                            Case 12 : gx_idx = 20
                            Case 13 : gx_idx = 0
                            Case 14 : gx_idx = 23
                            Case 15 : gx_idx = 21
                            Case 16 : gx_idx = 3
                            Case 17 : gx_idx = 4
                            Case 18 : gx_idx = 22
                            Case 19 : gx_idx = 7
                            Case 20 : gx_idx = 10
                            Case 21 : gx_idx = 12
                            Case 22 : gx_idx = 13
                            Case 23 : gx_idx = 17
                        End Select
                        pp_fact(gx_idx) = CVal(GRD.Rows(cidx).Cells(1).Value) / 100
                    ' AGA 8 Detail fills both arrays in grid order: pp_fact for the input check
                    ' and x_fact for the module call.
                    Case 1 ' AGA 8-2017 - Detail
                        'Get the gas composition into the array
                        pp_fact(cidx) = CVal(Me.GRD.Rows(cidx).Cells(1).Value) / 100
                        'The gas compositions are in X fraction values.
                        x_fact(cidx) = CVal(Me.GRD.Rows(cidx).Cells(1).Value) / 100
                    Case 2 ' AGA 8-2017 - GERG 2008
                        'The gas compositions are in X fraction values.
                        x_fact(cidx) = CVal(Me.GRD.Rows(cidx).Cells(1).Value) / 100
                End Select
            Next
            ' Calculate the table of values.
            Select Case calc_type
                Case 1 ' ***************************** Calculate a table of results ******************************************
                    ' CalcTable reads its inputs from these shared calc_tbl_ fields, so all of
                    ' them must be set before it is created. thermo_form gives it a way back to
                    ' this form.
                    calc_tbl_calc_method = calc_method
                    calc_tbl_patm = PATM
                    calc_tbl_sg = sg
                    calc_tbl_hv = hv
                    calc_tbl_calc_item = Format(CALC_ITEM, "")
                    Select Case calc_method
                        Case 0
                            calc_tbl_therm_pp = pp_fact
                        Case 1
                            calc_tbl_therm_pp = pp_fact
                            calc_tbl_therm_x = x_fact
                        Case 2
                            calc_tbl_therm_x = x_fact
                    End Select

                    calc_tbl_prp = PRP_CALC
                    calc_tbl_calc_method_str = LST_METHOD.Text
                    calc_tbl_gp = GP
                    calc_table_idx = CALC_TABLE_THERM
                    calc_tbl_units_are_abs = Pus_Is_Abs(UNIT_LST_PUS.Text)
                    thermo_form = Me
                    ' The window is kept in form_calc_table so the next Clear_Form closes it. This
                    ' path exits before CALC_DONE is set.
                    form_calc_table = New CalcTable
                    form_calc_table.show()
                    Exit Sub

                Case Else ' ***************************** Calculate a single value value. ******************************************
                    Select Case calc_method
                        Case 0 ' AGA 10-2003
                            ReDim pp_gs(pp_fact.Length)
                            pp_gs = pp_fact
                            ' The AGA 8 1992 Detail routine supplies ZF and VFB for AGA 10. A
                            ' negative ZF is an error, and a ZF of exactly 1 makes VFB come from
                            ' Calc_Density instead.
                            ZF = Calc_AGA_8_92_Detail_Temp_PP_Ver(PE, Te, pp_gs, VFB, 1)

                            If ZF < 0 Then ' An error occurred calculating the compress factor.
                                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                                Exit Sub
                            ElseIf ZF = 1 Then
                                VFB = Calc_Density(PE, PE, sg, Te, ZF)
                            End If

                            ' The return code, not CALC_ITEM, chooses which output (cp, cv, hr, sr
                            ' or jt) is shown and with which factor. DETAIL1 and DETAIL2 receive
                            ' the text for the details view.
                            RC = Calc_AGA10_Therm(CALC_ITEM, PE, Te, ZF, t_delta, VFB, PATM, pp_gs, cp, cv, hr, sr, jt, DETAIL1, DETAIL2, 1)

                            If RC < 0 Then
                                calc_msg = "Unable To Calculate - Check Entered Values & Try Again."
                                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                                Exit Sub
                            ElseIf RC = 1 Then ' Specific heat at constant pressure(temperature)
                                DAT_CALC.Text = Format(cp / h_fact, VOL_DEC)
                            ElseIf RC = 2 Then ' Specific heat at constant volume(temperature)
                                DAT_CALC.Text = Format(cv / s_fact, VOL_DEC)
                            ElseIf RC = 3 Then ' Specific enthalpy.
                                DAT_CALC.Text = Format(hr * 1000 / s_fact, ENERGY_VOL_DEC)
                            ElseIf RC = 4 Then ' Entropy
                                DAT_CALC.Text = Format(sr * 1000 / s_fact, ENERGY_VOL_DEC)
                            ElseIf RC = 5 Then
                                ' DEC(31) is a shared format entry; it is changed to six decimals
                                ' here and stays that way afterwards.
                                DEC(31).FORMAT_STR = Set_Dec(6)
                                DAT_CALC.Text = Format(jt * JT_fact, DEC(31).FORMAT_STR)
                            End If
                        Case 1, 2 ' AGA 8-2017 - 9.2 Detail & GERG 2008
                            ' The Detail method checks the values and calculates the compressibility factor first.
                            If Not calc_method = 2 Then
                                Map_PP_To_X_AGA8_17(pp_fact, x_gs)
                                ZF = Ck_Values_AGA8_17_Detail(Te, PE, x_gs, hv, sg, 1)
                                If Not ZF = 0 Then Exit Sub ' Error calculating the compress factor.
                            End If
                            ' DETAIL1 is initialised by Init_Str(1281) before CalcTherm_API
                            ' receives it, along with the composition passed as x_fact(0).
                            DETAIL1 = Init_Str(1281)
                            ' -99, -100, -133 and -141 are error codes. Any other return is the
                            ' property value itself, scaled below.
                            RC = CalcTherm_API(calc_method, CALC_ITEM, PE, Te, hv_type, x_fact(0), TDEL, DETAIL1, 1, ZF)
                            If RC = -99 Then ' Module not available.
                                MsgBox("Module Not Enabled Or Licensed.", MsgBoxStyle.Critical, "LantaNia Error...")
                                Exit Sub
                            ElseIf RC = -100 Then ' ZF error
                                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                                Exit Sub
                            ElseIf RC = -133 Then ' Composition error.
                                calc_msg = "Unable To Calculate - Composition Does Not Total 100 Percent."
                                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                                Exit Sub
                            ElseIf RC = -141 Then ' Negative molar density.
                                calc_msg = "An Error Occurred Because A Negative Molar Density Was Calculated"
                                MsgBox(calc_msg & "..", MsgBoxStyle.Critical, "LantaNia Error...")
                                Exit Sub
                            Else
                                Select Case CALC_ITEM
                                    Case 1 ' Enthalpy
                                        ' For example, RC 0.5 with h_fact 1 shows 500, formatted
                                        ' with DEC(4).
                                        DAT_CALC.Text = Format(RC * 1000 / h_fact, VOL_DEC)
                                    Case 2 ' Entropy
                                        DAT_CALC.Text = Format(RC * 1000 / s_fact, VOL_DEC)
                                    Case 3, 4 ' Heat capacities
                                        DAT_CALC.Text = Format(RC * 1000 / s_fact, ENERGY_VOL_DEC)
                                    Case 5 ' Joule-Thomson coefficient
                                        DEC(31).FORMAT_STR = Set_Dec(6)
                                        DAT_CALC.Text = Format(RC * JT_fact, DEC(31).FORMAT_STR)
                                End Select
                            End If
                    End Select
            End Select
            ' Reached only when no branch exited early, so CALC_DONE marks a result that matches
            ' the current inputs.
            CALC_DONE = YES
            CMD_CALC.Text = "Ca&lculate"
        End If
    End Sub

    ''' <summary>
    ''' Called by nearly every input change. It marks unsaved changes even while loading. Outside
    ''' loading, it also empties DAT_CALC, clears CALC_DONE, flags the Calculate button with
    ''' asterisks and closes any table window built from the old inputs.
    ''' </summary>
    Public Sub Clear_Form()

        ' Clears the form neatly.

        CHANGED = YES
        If FORM_LOADING <> NO Then Exit Sub
        DAT_CALC.Text = String.Empty
        CALC_DONE = NO
        CMD_CALC.Text = "*** Ca&lculate ***"
        ' The late-bound Close throws when no table was opened or it was already disposed, and
        ' that exception is ignored.
        Try
            form_calc_table.close()
        Catch ex As Exception
        End Try
    End Sub
	
	Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub
	
	Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
		Call Clear_Form()
	End Sub


    ''' <summary>
    ''' Page handler that lays out the report through the shared print helpers, advancing PRINT_Y by
    ''' PRINT_LSPACE between sections. It always sets HasMorePages to False, so no second page is
    ''' requested.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        ' Print the calculation document.
        '*** sender = Event sender.
        '*** e = Event arguments.


        Dim gx As Short
        Dim busy As Short
        Dim pr_type As Short
        Dim msg_type As Short
        Dim xtra_ln As Short
        Dim B_COND As BASE_PROP_OK ' Base condition status.
        Dim dtstr As String = String.Empty
        Dim calc_title As String = "Calculation Details"
        Dim col_width As Double : col_width = 0.05 ' Inches

        APP_CANCEL = NO
        busy = NO
        pr_type = YES
        SKIP_DATE = NO
        xtra_ln = False
        ' The helpers draw through the shared PRINT_EVENT, so it is assigned before any of them
        ' run.
        PRINT_EVENT = e

        ' Any error jumps to PHERR. Retry resumes the failing statement; Cancel ends the page with
        ' busy set to -3.
        On Error GoTo PHERR
        Calc_Line_Height(PRINT_EVENT)

        'Print the document
        Call Do_Print_Title("Thermodynamic Properties Calculation", LOCAL_TITLE, pr_type)

        Call Do_Print_Project(YES, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, pr_type)

        Call Do_Print_Filename(FILENAME, pr_type)
        Call Do_Print_Calc_Title(NO, pr_type, "")

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_One_Line("Calculation Method", LST_METHOD.Text, pr_type, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Conditions...", 0, pr_type, 0)

        Call Do_One_Line("  Average Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, pr_type, 0) ' Print the pressure
        Call Do_One_Line("  Average Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, pr_type, 0) ' Print the temperature
        Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, pr_type)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Gas Composition...", 0, pr_type, 0)

        Call Do_One_Line("  Gas Properties File", LST_PRP.Text, pr_type, 0) ' Print the gas properties file name.

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        With GRD
            Call Do_Two_Line("  " & .Columns(0).HeaderText, " ", .Columns(1).HeaderText, " ", pr_type)
            For gx = 0 To .Rows.Count - 1
                ' Only components with a positive percentage are printed, so zero rows are left
                ' out.
                If CVal(.Rows(gx).Cells(1).Value) > 0 Then Call Do_Two_Line("    " & .Rows(gx).Cells(0).Value, String.Empty, "  " & .Rows(gx).Cells(1).Value, String.Empty, pr_type)
            Next
        End With

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("  " & LBL_TOTAL.Text, DAT_TOTAL.Text, pr_type, 0) ' Print the composition total.

        ' The result and details are printed only for a finished calculation; otherwise the notes
        ' section reports why.
        If CALC_DONE <> NO Then ' Only print results if done calculating.
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_One_Line(LST_CALCITEM.Text, DAT_CALC.Text & " " & UNIT_LST_CALC.Text, pr_type, 0) ' Print the calculated value.
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            dtstr = DETAIL1 & DETAIL2
            Call Do_One_Line(calc_title, String.Empty, pr_type, 0)
            ' Details from AGA 10 and from the module pass different last arguments to
            ' Do_Print_Notes.
            Select Case calc_method
                Case 0
                    Call Do_Print_Notes(dtstr, col_width, pr_type, 0)
                Case 1, 2
                    Call Do_Print_Notes(dtstr, col_width, pr_type, 1)
            End Select
        End If

        ' Only the atmospheric pressure and its method are selected from the base conditions; they
        ' are printed together with this form's PATM and ZF.
        B_COND.PB = NO
        B_COND.TB = NO
        B_COND.V = NO
        B_COND.SG = NO
        B_COND.CPCV = NO
        B_COND.HV = NO
        B_COND.PRP = NO
        B_COND.PATM = YES
        B_COND.PATM_METHOD = YES
        B_COND.ZF = NO
        B_COND.Z_METHOD = NO

        Call Print_Base_Props(GP, B_COND, PATM, ZF, pr_type, YES)

        Call Do_Print_Notes_Title(pr_type)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        If CALC_DONE <> NO Then
            Call Do_Print_Notes("Comments:", 0, pr_type, 0)
            Call Do_Print_Notes("These values are only valid within the constraints of the specified calculation method.", 0.1, pr_type, 0)
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, pr_type, 0)
            If calc_msg <> String.Empty Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("*** " & calc_msg & " ***", 0, pr_type, 0)
            End If
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, pr_type, 0)

        Select Case calc_method
            Case 0
                dtstr = "American Gas Association, Report No 10, Speed Of Sound, 2003."
            Case 1
                dtstr = "American Gas Association, Report No 8 Part 1, 3rd Ed, 2017."
            Case 2
                dtstr = "American Gas Association, Report No 8 Part 2, 1st Ed, 2017."
        End Select
        'Deal with the specific calculation method to return the references
        Call Do_Print_Notes("Calculation Method - " & dtstr, 0.1, pr_type, 0)
        Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, pr_type, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0, pr_type, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, pr_type, 0)

        ' Do_Print_Prgm receives the negated print type.
        msg_type = pr_type * -1
        Call Do_Print_Prgm(msg_type)

        Application.DoEvents()

        ' DoEvents lets a pending cancel set APP_CANCEL, and busy -2 then reports a cancelled
        ' print.
        If APP_CANCEL = True Then
            busy = -2
        End If
' Common exit for success, cancel and error. It stops further pages, closes SetPrint, ends the
' wait state and reports busy through Do_Print_Msg.
PHNEXT:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Call Set_App_Wait(NO)
        Call Do_Print_Msg(busy)
        Exit Sub
PHERR:
        If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = True
            busy = -3
            Resume PHNEXT
        End If
        ' Resume retries the exact statement that failed.
        Resume

    End Sub

    ''' <summary>
    ''' Resets every input and header string and clears the result. It also drops the file name, so
    ''' the caption and the close prompt no longer refer to a file.
    ''' </summary>
    Sub Clear_All()

        ' Clears all of the data & variables.

        Dim gx As Short

        CALC_OK = NO
        DAT_Z.Text = String.Empty
        DAT_P.Text = String.Empty
        DAT_T.Text = String.Empty
        ' Hide_Edit(False) runs before the grid is emptied, so an open edit box cannot write its
        ' text back into the cleared rows.
        Call Hide_Edit(False)
        With GRD
            .ClearSelection()
            For gx = 0 To .Rows.Count - 1
                .Rows(gx).Cells(1).Value = String.Empty
            Next gx
        End With
        Call Calc_Comp_Total()

        ' If this changes the selection, LST_PRP_SelectedIndexChanged runs for the first
        ' properties entry.
        LST_PRP.SelectedIndex = 0
        LOCAL_TITLE = String.Empty
        LOCAL_PROJECT = String.Empty
        LOCAL_PREPARED = String.Empty
        LOCAL_REVIEWED = String.Empty
        LOCAL_NOTES = String.Empty

        Call Clear_Form()
        FILENAME = String.Empty
        Me.Text = FORM_TITLE & "..."
    End Sub

    ''' <summary>
    ''' Enter recalculates only after Calculate has been clicked since the last load or clear;
    ''' before that it only clears the result.
    ''' </summary>
    Sub CK_Calc() ' Check calculate...

        ' Determines if the value should be calculated when the Enter key is pressed.

        If CALC_OK <> NO Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If
    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Acts only while EDIT_DAT is visible, so the LostFocus call that follows a Tab does nothing.
    ''' grd_change is often the argument, and it is read before this method resets it to NO.
    ''' </summary>
    Public Sub Hide_Edit(ByRef SAVE_OK As Short) 'Remove the editing text box from the display.

        ' Remove the editing text box from the display.
        '*** SAVE_OK = Save the change in the data grid.

        If EDIT_DAT.Visible = True Then
            If SAVE_OK <> NO Then Call Save_Edit()
            grd_change = NO ' Reset the flag indicating changes occurred.
            EDIT_DAT.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Writes EDIT_DAT's text through MakeStr into column 1 only, refreshes the total, and returns
    ''' the properties list to its first entry after any manual edit.
    ''' </summary>
    Public Sub Save_Edit()

        'Save the change made in the data grid cell.

        If EDIT_ROW < 0 Then Exit Sub ' No cell to edit has been selected. Exit.
        '  Set data.
        Select Case EDIT_COL
            Case 1 ' Only allow editing of composition column
                With GRD
                    .Rows(EDIT_ROW).Cells(EDIT_COL).Value = MakeStr(EDIT_DAT.Text)
                End With
                Call Calc_Comp_Total()
                LST_PRP.SelectedIndex = 0
        End Select
    End Sub

    ''' <summary>
    ''' Any open edit is saved unconditionally (YES, not grd_change). The box then opens over column
    ''' 1 of the row, so clicking a component name also edits its percentage.
    ''' </summary>
    Private Sub GRD_CLICK(ByVal ROW As Short)

        ' Simulate row click to allow editing of the cell.
        '*** ROW = The row selected in the data grid.

        Dim EV As Object

        Call Hide_Edit(YES)
        EV = GRD.Rows(ROW).Cells(1)
        GRD.CurrentCell = EV
        Call Place_Edit(EV)

    End Sub

    Private Sub GRD_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD.CellClick
        ' RowIndex is -1 for clicks on the column header.
        If e.RowIndex < 0 Then Exit Sub ' Click on column header, exit
        Call GRD_CLICK(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Enter stores the edit if anything was typed and opens the next row's value. Escape closes
    ''' without saving. Any other key marks a change.
    ''' </summary>
    Private Sub EDIT_DAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles EDIT_DAT.KeyPress

        'Move to the next row if in the same column and the value is being changed.

        Select Case Form_Key_Press_Clear(Me, e, True)
            Case System.Windows.Forms.Keys.Enter
                Call Hide_Edit(grd_change) ' Hide the edit box and save change if so.
                Call Next_Cell(EDIT_ROW, EDIT_COL) ' Move to the value cell in next row.
            Case System.Windows.Forms.Keys.Escape
                Call Hide_Edit(False)
            Case Else ' Some other key was pressed.
                grd_change = YES ' Flag that a change is being made.
        End Select

    End Sub

    ''' <summary>
    ''' On the last row (index RowCount - 1, which is 23 here) the method returns at once, so the
    ''' box stays hidden after the Enter that closed it.
    ''' </summary>
    Public Sub Next_Cell(ByVal ROW As Short, ByVal COL As Short)

        ' Move to the next row with the same column.
        '*** ROW = The current row.
        '*** COL = The current column.

        Dim EV As DataGridViewCell

        If ROW >= GRD.RowCount - 1 Then Exit Sub ' Already at the end of the list. Can't go lower.
        GRD.CurrentCell = GRD.Item(COL, ROW + 1)
        EV = GRD.CurrentCell
        Call Place_Edit(EV)
        GRD.CurrentCell = EV

    End Sub

    ''' <summary>
    ''' Enter on a selected row opens the editor on that row's value cell; e.Handled stops any
    ''' further handling of the key.
    ''' </summary>
    Private Sub GRD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD.KeyPress

        ' Start editing the current cell when Enter is pressed.

        If Asc(e.KeyChar) <> Keys.Enter Then Exit Sub
        Call GRD_CLICK(GRD.CurrentCell.RowIndex)
        e.Handled = True

    End Sub

    Private Sub GRD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GRD.KeyDown

        ' These are values that control how key strokes in the grid are processed.

        Select Case e.KeyCode
            Case Keys.Tab 'Tab between controls including the grid
                If e.Shift Then
                    Me.SelectNextControl(sender, False, True, True, True)
                Else
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
                e.Handled = True
            ' Marked handled so the grid's own Enter handling, which moves to the next row, does
            ' not run; GRD_KeyPress opens the editor instead.
            Case Keys.Enter ' Does nothing...
                e.Handled = True
            Case Keys.Left To Keys.Down ' Arrow keys.
                'Arrow keys are ok.
        End Select

    End Sub

    ''' <summary>
    ''' Clicking elsewhere commits a typed value the same way Tab does.
    ''' </summary>
    Private Sub EDIT_DAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EDIT_DAT.LostFocus

        ' Hide the edit control.

        Call Hide_Edit(grd_change) ' Save the change. It is either saved or discarded based on the value of the grd_change variable.

    End Sub

    Private Sub GRD_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GRD.CellFormatting


        ' Cell access is late-bound. Only editable cells get the hint, so the read-only component
        ' column shows none.
        Dim cell As Object = sender.ROWS(e.RowIndex).CELLS(e.ColumnIndex)
        If cell.readonly = False Then cell.TOOLTIPTEXT = "Select A Cell To Edit A Value"
    End Sub

    ''' <summary>
    ''' Same preparation as the Calculate button, but calc_type 1 opens the table window instead of
    ''' showing one value.
    ''' </summary>
    Private Sub MENU_CALC_TABLE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MENU_CALC_TABLE.Click
        Call Clear_Form()
        CALC_OK = YES
        Call Calculate(1)
    End Sub

    ''' <summary>
    ''' The row order here is relied on elsewhere. Calculate maps row indexes to method positions,
    ''' LST_PRP_SelectedIndexChanged fills rows 0 to 23 from pp_array, and Save_Data and Get_GC60
    ''' store values by row index. Adding, removing or reordering rows breaks all of these.
    ''' </summary>
    Private Sub Make_Grid()

        ' Configure the data grid.

        Dim gc As Short
        Dim gr As Short

        With GRD
            .ColumnCount = 2 ' Set the number of columns on the grid.
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008) ' System window text color.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False ' Hide row headers, stretch column to fill area.
            For gc = 0 To .Columns.Count - 1 ' set formatting for both columns
                ' Programmatic sort mode keeps header clicks from reordering rows, which would
                ' break the index-based mapping.
                .Columns(gc).SortMode = DataGridViewColumnSortMode.Programmatic ' Set sort capability false to stop messing up the display when sorted.
            Next gc

            .Columns(0).Name = "COMP" : .Columns(0).HeaderText = "Component" : .Columns(0).Frozen = True : .Columns(0).ReadOnly = True
            .Columns(1).Name = "MOLE_PCT" : .Columns(1).HeaderText = "Mole Percent (%)"

            ' Initialize the grid with the component names.
            gr = 0
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Methane (CH4)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Ethylene (C2H4)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Ethane (C2H6)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Propane (C3H8)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "I-Butane (iC4H10)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "N-Butane (nC4H10)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "I-Pentane (iC5H12)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "N-Pentane (nC5H12)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Hexane (C6H14)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Heptane (C7H16)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Octane (C8H18)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Nonane (C9H20)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Decane (C10H22)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Air (N2 + O2)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Water (H2O)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Argon (Ar)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Carbon Monoxide (CO)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Carbon Dioxide (CO2)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Hydrogen Sulfide (H2S)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Helium (He)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Hydrogen (H2)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Nitrogen (N2)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Oxygen (O2)" : gr = gr + 1
            .Rows.Add() : .Rows(gr).Cells(0).Value = "Other"


            .ClearSelection() 'Clear the selected Rows and Cells.
        End With
    End Sub

    ''' <summary>
    ''' Loads the 24 mole percentages of the selected properties entry into the grid, then refreshes
    ''' the total. "None" leaves the grid unchanged.
    ''' </summary>
    Private Sub LST_PRP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_PRP.SelectedIndexChanged

        'Selects the reference properties file that was selected in the combobox.

        Dim GP_PA_ID As Single
        Dim GP_MET_ID As Single
        Dim GP_PA As Single
        Dim GP_PA_VAL As Single
        Dim GP_MET As String = ""
        Dim PRP_NAME As String
        Dim MSG As String = String.Empty
        Dim busy As Short
        Dim gx As Short
        Dim method_Str As String = ""
        Dim pp_array(23) As Single

        Call Clear_Form()

        busy = False

        PRP_NAME = LST_PRP.Text ' Gets the reference file name from the LST_PRP combobox.
        If PRP_NAME <> "None" Then 'If the name does not equal none.
            ' Get_GP fills pp_array. A false return shows an error and selects the entry with item
            ' data 99; if that changes the selection, this handler runs again.
            If Get_GP(0, PRP_NAME, pp_array, GP_PA_ID, method_Str, GP_PA, GP_MET, GP_MET_ID, busy, GP_PA_VAL, 0) Then
                For gx = 0 To 23
                    GRD.Rows(gx).Cells(1).Value = pp_array(gx)
                Next gx
            Else
                MsgBox("Unable To Read Gas Properties File " & PRP_NAME & ".", MsgBoxStyle.Critical, "LantaNia Error...")
                Call Set_List_Itemdata(LST_PRP, 99)
            End If
        End If

        Call Calc_Comp_Total()

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Picks the unit family for the new item: ENTHALPY, ENTROPY for entropy and both heat
    ''' capacities, or JTUS. It tries to keep the previous unit, and hides the unit list when no
    ''' valid item is chosen.
    ''' </summary>
    Private Sub LST_CALCITEM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_CALCITEM.SelectedIndexChanged
        Dim OLD_TUNIT As String = ""
        OLD_TUNIT = UNIT_LST_CALC.Text
        UNIT_LST_CALC.Visible = True
        CALC_ITEM = Get_List_Itemdata(LST_CALCITEM) ' The selected item will be used to determine which values
        Select Case CALC_ITEM
            Case 1 ' Enthalpy
                Call Make_List_Units(UNIT_LST_CALC, "ENTHALPY", -1)
            Case 2, 3, 4 ' Entropy & heat capacities
                Call Make_List_Units(UNIT_LST_CALC, "ENTROPY", -1)
            Case 5 ' Joule-Thomson coefficient
                Call Make_List_Units(UNIT_LST_CALC, "JTUS", -1)
            Case Else
                UNIT_LST_CALC.Visible = False
        End Select
        If UNIT_LST_CALC.Visible = True Then Call Set_List(UNIT_LST_CALC, OLD_TUNIT)
        Call Clear_Form()


    End Sub
    ''' <summary>
    ''' Returns 0 when the total already rounds to 100 or the user accepted scaling, -1 for an empty
    ''' composition, -2 when the user declines, and -3 when repeated scaling still misses 100 by
    ''' more than dif. Calculate calls it with verbose off, but the confirmation prompt appears
    ''' either way.
    ''' </summary>
    Private Function Force_Comp(ByVal verbose As Short) As Short

        ' Force the composition to total 100 percent by adjusting the values proportionately.
        '*** verbose - Show the message with the result.

        Dim bg As Short
        Dim whole As Double
        Dim prop_part As Double
        Dim fpart As Double
        Dim mdisp As String
        Dim itrs As Integer
        Dim dif As Double
        Dim com(23) As Decimal
        Dim com_forced(23) As Decimal
        Dim msg As String = String.Empty
        Dim iters As Integer = 5
        Dim RC As Short = 0

        ' Check the total percent so current data in the data grid is not lost.
        mdisp = DEC(35).FORMAT_STR '  Display decimal format string.

        ' mdisp gets one more decimal than the display format, e.g. "0.00" becomes "0.000". A
        ' one-character format such as "0" becomes "0.0".
        If Len(mdisp) > 1 Then
            mdisp = mdisp & "0"
        Else
            mdisp = mdisp & ".0"
        End If

        itrs = 0 ' Initialize iteration counter
        ' For example, mdisp "0.000" has length 5, so dif = 10^-3 = 0.001.
        dif = 10 ^ -(Len(mdisp) - 2) 'Set dif to 1 if 1 decimal digit,0.01 if 2, 0.001 if 3, etc.

        whole = 0
        For bg = 0 To UBound(com, 1)
            com(bg) = CVal(GRD.Rows(bg).Cells(1).Value)
            whole = whole + com(bg)
        Next bg
        ' The raw sum is rounded with the display format before comparing, so a sum that displays
        ' as 100 is treated as 100 and left unchanged.
        fpart = CVal(Format(whole, DEC(35).FORMAT_STR))

        If fpart = 100 Then ' Composition total equals 100 percent. No adjustment needed.
            If verbose <> NO Then
                msg = "The Composition Total Equals 100% - No Adjustment Required."
                MsgBox(msg, MsgBoxStyle.Information, "LantaNia Message...")
            End If
        ElseIf fpart = 0 Then 'No values on form. Display error.
            RC = -1
            If verbose <> NO Then
                msg = "Unable To Adjust - No Composition Values Entered."
                MsgBox(msg, MsgBoxStyle.Critical, "LantaNia Error...")
            End If
        Else
            If fpart > 100 Then 'Total is greater than 100. Prorate the number.
                msg = "The Composition Total Is Greater Than 100% (" & Format(whole, mdisp) & ")." & LINEFEED
                msg = msg & "To Force The The Composition Total To Equal 100% Each Component Amount Will Be Reduced By A Prorated Amount." & LINEFEED
                msg = msg & "Proceed With The Change..."
            ElseIf fpart < 100 Then 'Total is less than 100. Prorate the number.
                msg = "The Composition Total Is Less Than 100% (" & Format(whole, mdisp) & ")." & LINEFEED
                msg = msg & "To Force The The Composition Total To Equal 100% Each Component Amount Will Be Increased By A Prorated Amount." & LINEFEED
                msg = msg & "Proceed With The Change..."
            End If

            If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Message...") <> MsgBoxResult.Yes Then
                RC = -2
            Else
TRY_AGAIN:
                ' Each value is scaled by 1 - prop_part, which equals 100/whole. With whole 80,
                ' prop_part is -0.25 and 40 becomes 50; with whole 125, prop_part is 0.2 and 50
                ' becomes 40. The grid receives the values rounded to mdisp.
                prop_part = (whole - 100) / whole
                fpart = 0
                For bg = 0 To UBound(com_forced, 1)
                    com_forced(bg) = CDbl(com(bg) - (com(bg) * prop_part))
                    fpart = fpart + com_forced(bg)
                    GRD.Rows(bg).Cells(1).Value = Format(com_forced(bg), mdisp)
                Next bg

                'Verify that the composition total is now equal to 100.
                If Math.Abs(fpart - 100) > dif Then
                    whole = 0
                    For bg = 0 To 23
                        com(bg) = CVal(GRD.Rows(bg).Cells(1).Value)
                        whole = whole + com(bg)
                    Next bg
                    If itrs >= iters Then
                        RC = -3
                    Else
                        itrs = itrs + 1
                        GoTo TRY_AGAIN
                    End If
                End If
                ' Shows the sum of the forced values as computed, not a re-read of the grid text.
                DAT_TOTAL.Text = Format(fpart, mdisp)
            End If
        End If
        Force_Comp = RC
    End Function
    ''' <summary>
    ''' Sums rows 0 to 23, the bound of gc, and shows the total with DEC(35) without changing any
    ''' row.
    ''' </summary>
    Public Sub Calc_Comp_Total()

        ' Sum the composition percents.

        Dim gx As Short
        Dim entry_total As Double
        Dim gc(23) As Decimal

        entry_total = 0
        For gx = 0 To UBound(gc, 1)
            gc(gx) = CVal(GRD.Rows(gx).Cells(1).Value)
            entry_total = entry_total + gc(gx)
        Next
        DAT_TOTAL.Text = Format(entry_total, DEC(35).FORMAT_STR) ' Write new total to form.
    End Sub

    Private Sub CMD_FORCE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_FORCE.Click
        ' An open edit is saved first so the scaling includes the value being typed.
        Call Hide_Edit(YES)
        Call Force_Comp(YES)
    End Sub

    Private Sub UNIT_LST_CALC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_CALC.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_CALC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_CALC.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = System.Windows.Forms.Keys.Enter Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Reads the oldest layout. After the tag and a second line come two table bounds and table
    ''' values, which are read only to skip them. Then come P, T and Z, units passed through
    ''' Convert_Legacy_Units, three unused units, the method ID, GP and the header strings. There
    ''' are no item, result-unit or composition lines, so the properties list is set from GP.PRP.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)

        ' Read the saved data file

        '*** DATAFILE = The path & file name with data to be read.

        Dim FILENUM As Short
        Dim AROW As Short
        Dim CALCITEM As Short
        Dim value As Single
        Dim temp_str As String = ""
        Dim tp_ver As String = ""
        Dim CALCITEM2, CALCITEM1 As Short


        On Error Resume Next

        CALC_OK = NO

        FILENUM = FreeFile()

        Call FileOpen(FILENUM, DATAFILE, OpenMode.Input)

        'Read the TABLE Information.

        Call Input(FILENUM, temp_str) 'Reads the version of the program that the file was saved with.
        temp_str = LineInput(FILENUM)

        'Read the first calculation item.
        Call Input(FILENUM, CALCITEM1)

        'Read the last calculation item.
        Call Input(FILENUM, CALCITEM2)

        ' Skips CALCITEM2 + 1 values, e.g. 4 when it is 3.
        For AROW = 0 To CALCITEM2
            'Reads the calculated values.
            Call Input(FILENUM, temp_str)
        Next AROW


        ' The loop counts from 100, so CALCITEM1 of 102 skips 3 values and anything below 100
        ' skips none.
        For AROW = 100 To CALCITEM1
            'Reads the calculated values.
            Call Input(FILENUM, temp_str)
        Next AROW

        'Reads the pressure value.
        Call Input(FILENUM, value)
        DAT_P.Text = Format(value, "0.##########")

        'Reads the temperature value.
        Call Input(FILENUM, value)
        DAT_T.Text = Format(value, "0.##########")

        'Reads the elevation value.
        Call Input(FILENUM, value)
        DAT_Z.Text = Format(value, "0.##########") 'Write the elevation value to the data form.

        'Reads the pressure unit according to the calculation method.
        Call Input(FILENUM, temp_str)
        temp_str = Convert_Legacy_Units(temp_str)
        Set_List(UNIT_LST_PUS, temp_str)

        'Reads the temperature unit according to the calculation method.
        Call Input(FILENUM, temp_str)
        temp_str = Convert_Legacy_Units(temp_str)
        Call Set_List(UNIT_LST_TUS, temp_str)

        'Read the elevation unit name.
        Call Input(FILENUM, tp_ver)
        tp_ver = Convert_Legacy_Units(tp_ver)

        'Read the unit names.
        'Reads the flow unit string. Unit no longer used.
        Call Input(FILENUM, temp_str)

        'Reads the viscosity unit string. Unit no longer used.
        Call Input(FILENUM, temp_str)

        'Reads the density unit string. Unit no longer used.
        Call Input(FILENUM, temp_str)

        'Read the calculation method number. always in numeric code.
        Call Input(FILENUM, CALCITEM)
        Call Set_List_Itemdata(LST_METHOD, CALCITEM)

        'Reads the Gas Properties Data.
        Call Read_GP(FILENUM, GP, 0)

        Call Set_Patm(GP.PATM_METHOD) ' Set the atmospheric pressure calculation method.

        LOCAL_TITLE = LineInput(FILENUM) 'Reads the local form title
        LOCAL_PROJECT = LineInput(FILENUM) 'Reads the calculation Project Name.
        LOCAL_PREPARED = LineInput(FILENUM) 'Reads the prepared by value.
        LOCAL_REVIEWED = LineInput(FILENUM) 'Reads the reviewed by value.
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENUM) 'Reads the local form notes.

        Call FileClose(FILENUM)

        On Error GoTo 0
        ' Units and properties are applied after Set_Patm, for the same reason as in Get_GC60.
        Call Set_List(UNIT_LST_ZUS, tp_ver)
        Call Set_List(LST_PRP, GP.PRP)
        Call Calc_Comp_Total()
        Call Clear_Form()
    End Sub

    Private Sub MENU_CALC_DETAIL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MENU_CALC_DETAIL.Click
        Dim msg As String
        Dim msgtype As Integer
        Dim msgtit As String = "Calculation Details..."
        ' DETAIL1 and DETAIL2 are shown only for a finished calculation, since Calculate empties
        ' them at its start.
        If CALC_DONE <> NO Then ' Only show details if done calculating.
            msg = DETAIL1 & DETAIL2 & "Calculation Details Will Be Included In Print Document."
            msgtype = MsgBoxStyle.Information
        Else
            msg = "Calculation Not Complete."
            msgtype = MsgBoxStyle.Critical
        End If
        MsgBox(msg, msgtype, msgtit)
    End Sub
    ''' <summary>
    ''' Matches the tag read from a file against the tags this form has written: the current VER_NO,
    ''' then GC61, GC60 and GC50. For Get_GC60 it passes the matching version number on. Returns 1
    ''' when a reader ran, 0 for CANCEL and -1 for an unknown tag.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        Dim RC As Short = 0
        Select Case ver_str
            Case VER_NO
                Call Get_GC60(filename, 62)
                RC = 1
            Case "GC61_THM"
                Call Get_GC60(filename, 61)
                RC = 1
            Case "GC60_THM"
                Call Get_GC60(filename, 60)
                RC = 1
            Case "GC50_THM"
                Call Get_GC50(filename)
                RC = 1
            Case "CANCEL"
            Case Else
                RC = -1
        End Select

        File_Router = RC
    End Function

    Private Sub CMD_CON_MEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
        ' A fresh CalcTherm instance is passed together with this one to Open_Duplicate_Form.
        Dim aform As New CalcTherm
        Call Open_Duplicate_Form(Me, aform)
    End Sub
End Class
