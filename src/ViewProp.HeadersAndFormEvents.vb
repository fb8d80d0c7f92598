Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class ViewProp
	Inherits System.Windows.Forms.Form
	
	Public WithEvents LST_PROP As System.Windows.Forms.ComboBox
	Public WithEvents DAT_PROP As System.Windows.Forms.TextBox
	
	
	Public Sub Make_Well_Header()
		
		Dim I As Short
		Dim COMM_STR As String
		
		' COMM_STR is added to the end of every header text. It stays empty here, so each header
		' reads exactly as written.
		COMM_STR = ""
		
		I = 0
		
		FRM_PROP.Text = "Well Data..."
		SPEC = "PDF_WELL"
		
		With GRD_PROP
			
			' Column 0 holds the record number. It is centered, frozen so it stays in view while
			' the grid scrolls sideways, and read-only so users cannot renumber rows.
			.ColumnCount = I + 1
			.Columns(I).Name = "REC"
			.Columns(I).HeaderText = "Record No" & COMM_STR
			.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.Columns(I).Frozen = True
			.Columns(I).ReadOnly = True
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DISPLAY"
			.Columns(I).HeaderText = "Display" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "ID_TYPE"
			.Columns(I).HeaderText = "Well ID/Type" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "COEFF"
			.Columns(I).HeaderText = "Coefficient" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "EXP"
			.Columns(I).HeaderText = "Exponent" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DESC"
			.Columns(I).HeaderText = "Description" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "REF"
			.Columns(I).HeaderText = "Reference" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			' The well, fitting, valve, compressor and relief headers all start with REC and
			' DISPLAY and end with DESC, REF and SPEC, so those column names exist on each of
			' these grids.
			.Columns(I).Name = "SPEC"
			.Columns(I).HeaderText = "Specification" & COMM_STR
			
		End With 'GRD_PROP
		
	End Sub
	
	''' <summary>
	''' Same pattern as the well header, giving 18 fitting columns (indexes 0 to 17). Diameter and
	''' roughness share the DUS units column, and equivalent length has its own LUS column.
	''' </summary>
	Public Sub Make_Fitting_Header()
		
		Dim I As Short
		Dim COMM_STR As String
		
		COMM_STR = ""
		
		I = 0
		
		FRM_PROP.Text = "Fitting Data..."
		SPEC = "PDF_FITTING"
		
		With GRD_PROP
			
			.ColumnCount = I + 1
			.Columns(I).Name = "REC"
			.Columns(I).HeaderText = "Record No" & COMM_STR
			.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.Columns(I).Frozen = True
			.Columns(I).ReadOnly = True
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DISPLAY"
			.Columns(I).HeaderText = "Display" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "ST_CODE"
			.Columns(I).HeaderText = "Size/Type Code" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "FIT_TYPE"
			.Columns(I).HeaderText = "Fitting Type" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "NOM_SIZE"
			.Columns(I).HeaderText = "Nominal Size" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "EQ_D"
			.Columns(I).HeaderText = "Equivalent Diameter" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "EQ_R"
			.Columns(I).HeaderText = "Roughness" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DUS"
			.Columns(I).HeaderText = "D, R Units" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "EQ_E"
			.Columns(I).HeaderText = "Efficiency, %" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "EQ_L"
			.Columns(I).HeaderText = "Equivalent Length" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "LUS"
			.Columns(I).HeaderText = "L Units    " & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "SIZE_TYPE"
			.Columns(I).HeaderText = "Sizing Type" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "SIZE_GRP"
			.Columns(I).HeaderText = "Sizing Group" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "MIN_ID"
			.Columns(I).HeaderText = "Min Pipe ID" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "MAX_ID"
			.Columns(I).HeaderText = "Max Pipe ID" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DESC"
			.Columns(I).HeaderText = "Description" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "REF"
			.Columns(I).HeaderText = "Reference" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "SPEC"
			.Columns(I).HeaderText = "Specification" & COMM_STR
			
		End With 'GRD_PROP
		
	End Sub
	
	''' <summary>
	''' Same pattern, giving 13 valve columns (indexes 0 to 12). EQ_D and P_MAX are each followed by
	''' their units column, DUS and PUS.
	''' </summary>
	Public Sub Make_Valve_Header()
		
		Dim I As Short
		Dim COMM_STR As String
		
		COMM_STR = ""
		
		I = 0
		
		FRM_PROP.Text = "Valve Data..."
		SPEC = "PDF_VALVE"
		
		With GRD_PROP
			
			.ColumnCount = I + 1
			.Columns(I).Name = "REC"
			.Columns(I).HeaderText = "Record No" & COMM_STR
			.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.Columns(I).Frozen = True
			.Columns(I).ReadOnly = True
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DISPLAY"
			.Columns(I).HeaderText = "Display" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "ST_CODE"
			.Columns(I).HeaderText = "Size/Type Code" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "V_EQ"
			.Columns(I).HeaderText = "Equation" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "EQ_D"
			.Columns(I).HeaderText = "Equivalent Diameter" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DUS"
			.Columns(I).HeaderText = "D Units" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "CV"
			.Columns(I).HeaderText = "Valve Factor" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "P_1"
			.Columns(I).HeaderText = "Parameter 1" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "P_MAX"
			.Columns(I).HeaderText = "Pressure Rating" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "PUS"
			.Columns(I).HeaderText = "P Units    " & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DESC"
			.Columns(I).HeaderText = "Description" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "REF"
			.Columns(I).HeaderText = "Reference" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "SPEC"
			.Columns(I).HeaderText = "Specification" & COMM_STR
			
		End With 'GRD_PROP
		
	End Sub
	
	''' <summary>
	''' Recomputes the inside diameter for row CALC_ROW as OD minus twice WALL_T, reading both from
	''' named cells, so the grid must have OD, WALL_T and ID columns. Example: OD 4.5 and wall 0.237
	''' give an ID of 4.026. OD 1.0 and wall 0.5 give 0, which is rejected.
	''' </summary>
	Public Sub Update_ID(ByRef CALC_ROW As Short)
		
		Dim WALL_T As Single
		Dim DIAM As Single
		Dim RESULT As Single
		
		' CStr turns each cell's Value into text before CVal converts it to a number.
		DIAM = CVal(CStr(GRD_PROP.Rows(CALC_ROW).Cells("OD").Value))
		WALL_T = CVal(CStr(GRD_PROP.Rows(CALC_ROW).Cells("WALL_T").Value))
		
		RESULT = DIAM - (2 * WALL_T)
		
		' On a zero or negative result the ID cell is left unchanged. The cell at EDIT_ROW and
		' EDIT_COL gets OLD_VAL back; it is addressed separately from CALC_ROW.
		If RESULT <= 0 Then
			MsgBox("Unacceptable Dimensional Values Entered - " & "Inside Diameter Is Less Than Or Equal To Zero.", MsgBoxStyle.Critical, "LantaNia Error...")
			GRD_PROP.Rows(EDIT_ROW).Cells(EDIT_COL).Value = OLD_VAL
		Else
			GRD_PROP.Rows(CALC_ROW).Cells("ID").Value = RESULT
		End If
		
	End Sub
	
	
	''' <summary>
	''' Sets the form up in a fixed order: default sizes, placement, columns, number formats, then
	''' reading the table with Lookup_IO. This order means the columns exist before Lookup_IO runs.
	''' </summary>
	Private Sub ViewProp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		FORM_SAVE_OK = 0
		FORM_LOADING = 0
		
		PROP_FILE = ""
		LOCKED = 0
		
		' The extract and export images start hidden, and nothing in Load shows them.
		With IMG_EXTRACT
			.Visible = False
		End With
		
		With IMG_EXPORT
			.Visible = False
		End With
		
		' Example: a main form 1200 wide and 800 high gives DFLT_W 800 (1200 * 0.667 = 800.4,
		' rounded into the Short) and DFLT_H 400. It gives DFLT_LEFT 200 and DFLT_TOP 200 minus
		' twice WIN_MENU.
		With My.Forms.LantaNia
			DFLT_H = .Height * 0.5
			DFLT_W = .Width * 0.667
			DFLT_LEFT = (.Width - DFLT_W) * 0.5
			DFLT_TOP = ((.Height - DFLT_H) * 0.5) - (WIN_MENU * 2)
		End With
		
		' FormClosed passes the same FORM_NO to Save_Form.
		Place_Form(Me, FORM_NO, 0.5, 0.5, 1, 1)
		
		Make_Header()
		
		' DEC entries 46 and 49 both get a two-decimal format string from Set_Dec(2).
		With DEC(46)
			.FORMAT_STR = Set_Dec(2)
		End With
		
		With DEC(49)
			.FORMAT_STR = Set_Dec(2)
		End With
		
		' Called with -1 and the current table index once Make_Header has built the columns.
		Lookup_IO((-1), TBL_IDX, 0, "")
		
		' LOCKED is reset to 0 at the top of Load and read only here, after Lookup_IO, so exactly
		' one lock image is shown.
		If LOCKED Then
			IMG_LOCK.Visible = True
			IMG_UNLOCK.Visible = False
		Else
			IMG_LOCK.Visible = False
			IMG_UNLOCK.Visible = True
		End If
		
		' Clearing CHANGE_MADE after loading means only edits made after this point trigger the
		' CMD_CLOSE click when the form closes.
		CHANGE_MADE = 0
		FORM_SAVE_OK = 1
		FORM_LOADING = 1
		
	End Sub
	
	
	''' <summary>
	''' Cancel is copied from the event, changed only while printing, then written back, so a close
	''' during printing is refused. With unsaved changes the close button's handler runs first. The
	''' close then goes ahead, because Cancel keeps its incoming value.
	''' </summary>
	Private Sub ViewProp_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		If PRINTING Then
			MsgBox("Printing Report - Cannot Close At This Time.", MsgBoxStyle.Critical, "LantaNia Warning...")
			Cancel = True
		Else
			If CHANGE_MADE Then
				CMD_CLOSE.PerformClick()
			End If
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	''' <summary>
	''' Resets SEARCH_REC, calls Set_Columns for the current table with 2, and saves the form under
	''' the same FORM_NO that Load passed to Place_Form.
	''' </summary>
	Private Sub ViewProp_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		SEARCH_REC = 0
		Set_Columns(TBL_IDX, 2)
		Save_Form(Me, FORM_NO, 0, 1)
	End Sub
	
	''' <summary>
	''' Same pattern, giving 14 compressor columns (indexes 0 to 13). FUEL and POWER are each
	''' followed by their own units column.
	''' </summary>
	Public Sub Make_Compressor_Header()
		
		Dim I As Short
		Dim COMM_STR As String
		
		COMM_STR = ""
		
		I = 0
		
		FRM_PROP.Text = "Compressor Data..."
		SPEC = "PDF_COMPRESSOR"
		
		With GRD_PROP
			
			.ColumnCount = I + 1
			.Columns(I).Name = "REC"
			.Columns(I).HeaderText = "Record No" & COMM_STR
			.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.Columns(I).Frozen = True
			.Columns(I).ReadOnly = True
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DISPLAY"
			.Columns(I).HeaderText = "Display" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "ST_CODE"
			.Columns(I).HeaderText = "Size/Type Code" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "COMP_EQ"
			.Columns(I).HeaderText = "Equation" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "P_1"
			.Columns(I).HeaderText = "Parameter 1" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "P_2"
			.Columns(I).HeaderText = "Parameter 2" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "P_3"
			.Columns(I).HeaderText = "Parameter 3" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "FUEL"
			.Columns(I).HeaderText = "Fuel Consumption" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "FUELUS"
			.Columns(I).HeaderText = "F Units" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "POWER"
			.Columns(I).HeaderText = "Rated Power" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "POWERUS"
			.Columns(I).HeaderText = "P Units" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DESC"
			.Columns(I).HeaderText = "Description" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "REF"
			.Columns(I).HeaderText = "Reference" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "SPEC"
			.Columns(I).HeaderText = "Specification" & COMM_STR
			
		End With 'GRD_PROP
		
	End Sub
	
	''' <summary>
	''' Prepares the grid before a table's columns are built. It clears rows, sets colors through
	''' Set_VB_Color and ROW_HILIT_SYS, and makes a click select the whole row. Columns are not
	''' cleared here; each header builder trims them itself.
	''' </summary>
	Public Sub Make_Header()
		
		With GRD_PROP
			
			.Rows.Clear()
			.DefaultCellStyle.BackColor = Set_VB_Color(&H80000005)
			.DefaultCellStyle.ForeColor = Set_VB_Color(&H80000008)
			.DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
			.DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
			.SelectionMode = DataGridViewSelectionMode.FullRowSelect
			
		End With 'GRD_PROP
		
		' TBL_IDX 0 to 9 maps to the same table types as the IDX of Set_Current. Any other value
		' leaves the previous columns and SPEC in place.
		Select Case TBL_IDX
			Case 0 : Make_Pipe_Header()
			Case 1 : Make_Reg_Header()
			Case 2 : Make_Compressor_Header()
			Case 3 : Make_Valve_Header()
			Case 4 : Make_Well_Header()
			Case 5 : Make_Fitting_Header()
			Case 6 : Make_Rlf_Header()
			Case 7 : Make_Meter_Header()
			Case 8 : Make_EFV_Header()
			Case 9 : Make_Anode_Header()
		End Select
		
	End Sub
	
	''' <summary>
	''' Makes the open file the current table for type IDX. PROP_FILE is passed through Get_Filename
	''' and then Strip_Ext, the result is stored in that type's global, and for most types the
	''' matching Read_ routine then runs.
	''' </summary>
	Public Sub Set_Current(ByRef IDX As Short)
		
		Dim PROP_STR As String
		Dim STR As String
		
		STR = ""
		PROP_STR = Strip_Ext(Get_Filename(PROP_FILE))
		
		Select Case IDX
			Case 0
				PIPE_PROP = PROP_STR
				STR = "Pipe"
				Read_Pipe_Prop()
			Case 1
				REG_PROP = PROP_STR
				STR = "Regulator"
				Read_Reg_Prop()
			' The compressor case and the well case (4) only store the name; neither calls a Read_
			' routine.
			Case 2
				COMP_PROP = PROP_STR
				STR = "Compressor"
			Case 3
				VALVE_PROP = PROP_STR
				STR = "Valve"
				Read_Valve_Prop()
			Case 4
				WELL_PROP = PROP_STR
				STR = "Well"
			Case 5
				FITTING_PROP = PROP_STR
				STR = "Fitting"
				Read_Fitting_Prop()
			Case 6
				RLF_PROP = PROP_STR
				STR = "Relief Valve"
				Read_Rlf_Prop()
			Case 7
				METER_PROP = PROP_STR
				STR = "Meter"
				Read_Meter_Prop()
			Case 8
				EFV_PROP = PROP_STR
				STR = "Excess Flow Valve (EFV)"
				Read_EFV_Prop()
			Case 9
				ANODE_PROP = PROP_STR
				STR = "Anode"
				Read_Anode_Prop()
		End Select
		
		' The message appears for every IDX. Outside 0 to 9 no global changes and STR stays empty.
		MsgBox(PROP_STR & " Set As The Current " & STR & " Property Table.", MsgBoxStyle.OkOnly, "LantaNia Message...")
		
	End Sub
	
	''' <summary>
	''' Same pattern, giving 25 relief-valve columns (indexes 0 to 24). DUS_RLF gives the units for
	''' the diameter and area columns before it, and PUS gives the units for the pressure columns
	''' before it.
	''' </summary>
	Public Sub Make_Rlf_Header()
		
		Dim I As Short
		Dim COMM_STR As String
		
		COMM_STR = ""
		
		I = 0
		
		FRM_PROP.Text = "Relief Valve Data..."
		SPEC = "PDF_RELIEF"
		
		With GRD_PROP
			
			.ColumnCount = I + 1
			.Columns(I).Name = "REC"
			.Columns(I).HeaderText = "Record No" & COMM_STR
			.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.Columns(I).Frozen = True
			.Columns(I).ReadOnly = True
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DISPLAY"
			.Columns(I).HeaderText = "Display" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "ST_CODE"
			.Columns(I).HeaderText = "Size/Type Code" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "MAKE"
			.Columns(I).HeaderText = "Manufacturer" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "MODEL"
			.Columns(I).HeaderText = "Model" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "SIZE"
			.Columns(I).HeaderText = "Body Size" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DIN"
			.Columns(I).HeaderText = "Inlet Diameter" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DOUT"
			.Columns(I).HeaderText = "Outlet Diameter" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "ORF"
			.Columns(I).HeaderText = "Orifice Size" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "AREA"
			.Columns(I).HeaderText = "Orifice Area" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DUS_RLF"
			.Columns(I).HeaderText = "A, D Units" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "RLF_EQ"
			.Columns(I).HeaderText = "Equation" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "CV"
			.Columns(I).HeaderText = "Valve Factor" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "P_1"
			.Columns(I).HeaderText = "Parameter 1" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "P_2"
			.Columns(I).HeaderText = "Parameter 2" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "P_3"
			.Columns(I).HeaderText = "Parameter 3" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DP_MIN"
			.Columns(I).HeaderText = "Min Differential" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "RESET"
			.Columns(I).HeaderText = "Reset Differential" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "PIN"
			.Columns(I).HeaderText = "Max Inlet Pressure" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "PSET_MAX"
			.Columns(I).HeaderText = "Max Set Pressure" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "PSET_MIN"
			.Columns(I).HeaderText = "Min Set Pressure" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "PUS"
			.Columns(I).HeaderText = "P Units" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "DESC"
			.Columns(I).HeaderText = "Description" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "REF"
			.Columns(I).HeaderText = "Reference" & COMM_STR
			
			I = I + 1
			.ColumnCount = I + 1
			.Columns(I).Name = "SPEC"
			.Columns(I).HeaderText = "Specification" & COMM_STR
			
		End With 'GRD_PROP
		
	End Sub
	
End Class
