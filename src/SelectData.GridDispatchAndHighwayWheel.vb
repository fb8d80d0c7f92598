Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class SelectData
	Inherits System.Windows.Forms.Form
	

	''' <summary>
	''' Clears rows and sets full-row selection colours, then lets the builder chosen by
	''' SET_SELECT_STYLE set the columns, units, format and rows.
	''' </summary>
	Sub Make_Grid()
		
		
		
		
		With GRD
			.Rows.Clear()
            .DefaultCellStyle.SelectionBackColor = FNCT_COLOR.ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = FNCT_COLOR.Set_VB_Color(-2147483640)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
		End With
		
		
		' Styles 2 and -2 both build the SMYS table; any other unlisted value adds no rows.
		Select Case SET_SELECT_STYLE
			
			Case 0 'HIGHWAY WHEEL LOAD
				Call Make_Hwy_Wheel_Grid()
			Case 18 'RR WHEEL LOAD AAR1102
				Call Make_RR_Wheel_1102_Grid()
			Case 1 'RR WHEEL LOAD
				Call Make_RR_Wheel_Grid()
			Case 2, - 2 'PIPE MATL SMYS
				Call Make_SMYS_Grid()
			Case 3 'PIPE MATL MOE
				Call Make_MOE_Grid()
			Case 4 'PIPE MATL LINEAR EXPANSION
				Call Make_Expansion_Grid()
			Case 5 'PIPE WEIGHT
				Call Make_Pipe_Wt_Grid()
			Case 6 'SOIL WEIGHT
				Call Make_Soil_Wt_Grid()
			Case 7 'POLYETHYLENE YIELD STRENGTH
				Call Make_PEYS_Grid()
			Case 8 'POLYETHYLENE HDS
				Call Make_PEHDS_Grid()
			Case 9 'POLYETHYLENE CRITICAL COMPRESSIVE YIELD STRESS
				Call Make_PECOMPYS_Grid()
			Case 10 'POLYETHYLENE MOE
				Call Make_PEMOE_Grid()
			Case 11 'POLYETHYLENE HDB
				Call Make_PEHDB_Grid()
			Case 12 'POLYETHYLENE LONG TERM HYDROSTATIC STRENGTH
				Call Make_PELTHS_Grid()
			Case 13 'PIPE S/C (thermal conductivity
				Call Make_Cond_Pipe_Grid()
			Case 14 'SOIL C/C (thermal conductivity
				Call Make_Cond_Soil_Grid()
			Case 15 'WRAP FOAM C/C (thermal conductivity
				Call Make_Cond_Insul_Grid()
			Case 16 'POLYETHYLENE PERMEATION
				Call Make_Permeation_Grid()
			Case 17 'SOIL RESISTIVITY
				Call Make_Soil_R_Grid()
			Case 19 'UNDERGROUND PIPE SOIL POISSON RATIOS
				Call Make_Poisson_Grid()
			Case 20
                Call Make_PPI_Density_Grid()
        End Select
        ' Every builder must create at least two columns, because the value column is always index
        ' 1 and is named here.
        GRD.Columns(1).Name = "SELECT_VAL"
        ' Clearing the selection means no row is picked until the user clicks one.
        GRD.ClearSelection()
		
	End Sub
	
	
	''' <summary>
	''' Reads the current cell's column and row, then repaints the stored SELECT_ROW/SELECT_COL cell
	''' with the default window colour.
	''' </summary>
	Private Sub GRD_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim C As Short
		Dim R As Short
		C = GRD.CurrentCell.ColumnIndex
		R = GRD.CurrentRow.Index
		
		With GRD.CurrentCell
			
			If SELECT_ROW <> 0 And SELECT_COL <> 0 Then
				With GRD
					.Rows(SELECT_ROW).Cells(SELECT_COL).Style.BackColor = FNCT_COLOR.Set_VB_Color(-2147483643)
				End With
				
			End If
			
		End With
		
		
	End Sub
	
	''' <summary>
	''' A double-click takes the same path as pressing Apply, so both apply the selection the same
	''' way.
	''' </summary>
	Private Sub GRD_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Call CMD_APPLY_Click(CMD_APPLY, New System.EventArgs())
		
	End Sub
	Private Sub UNIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST.SelectedIndexChanged
		
		If CLICK_OK <> 0 Then
			Call Grid_Click(GRD.CurrentRow.Index)
		End If
		
		LAST_UNITS = UNIT_LST.Text
		
	End Sub
	
	
	''' <summary>
	''' Highway wheel loads are listed in pounds-force and shown as whole numbers.
	''' </summary>
	Sub Make_Hwy_Wheel_Grid()
		
		X_FRMT = "0"
		X_UNITS = "WTUS"
        X_FACT = FNCT_CALCFACT.Calc_Fact(X_UNITS, "LBF", 0)
        Me.Text = "Highway Wheel Load..."
        ' Loads the weight units into the list, then preselects SET_SELECT_UNIT.
        Call FNCT_LIST.Make_List_Units(UNIT_LST, "WTUS", 1)
        Call FNCT_LIST.Set_List(UNIT_LST, FNCT_GLOBAL.SET_SELECT_UNIT)
		
		With GRD
			.ColumnCount = 4
			.RowCount = 0
			.RowHeadersVisible = False
			.ColumnHeadersVisible = True
			Dim C As Short
			For C = 0 To .Columns.Count - 1
				' Programmatic sort mode stops header clicks from reordering the rows.
				GRD.Columns(C).SortMode = DataGridViewColumnSortMode.Programmatic
			Next 
			.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            C = 0
            .Columns(C).HeaderText = "Vehicle Type/Rating"
            C = 1
            .Columns(C).HeaderText = "Wheel Load, Lbf"
            C = 2
            .Columns(C).HeaderText = "Notes"
            C = 3
            .Columns(C).HeaderText = "Reference"
        End With

        Dim LIST_STR As String
        ' This local shadows the SELECT_VAL field, so building the rows never changes the field.
        Dim SELECT_VAL!
        Dim R As Short
        With GRD
            LIST_STR = "Truck AASHTO H-10"
            SELECT_VAL = 8000
            ' R takes the old RowCount before the increment, so it indexes the new last row.
            R = .RowCount
            .RowCount = .RowCount + 1
            .Rows(R).Cells(0).Value = LIST_STR
            ' Column 1 holds the formatted text, not the number; for example, 8000 with format "0"
            ' is stored as "8000".
            .Rows(R).Cells(1).Value = VB.Format(SELECT_VAL, X_FRMT)
            .Rows(R).Cells(2).Value = "10 Ton"
            .Rows(R).Cells(3).Value = ""

            LIST_STR = "Truck AASHTO H-15"
            SELECT_VAL = 12000
            R = .RowCount
            .RowCount = .RowCount + 1
            .Rows(R).Cells(0).Value = LIST_STR
            .Rows(R).Cells(1).Value = VB.Format(SELECT_VAL, X_FRMT)
            .Rows(R).Cells(2).Value = "15 Ton"
            .Rows(R).Cells(3).Value = ""

            LIST_STR = "Truck AASHTO H-20"
            SELECT_VAL = 16000
            R = .RowCount
            .RowCount = .RowCount + 1
            .Rows(R).Cells(0).Value = LIST_STR
            .Rows(R).Cells(1).Value = VB.Format(SELECT_VAL, X_FRMT)
            .Rows(R).Cells(2).Value = "20 Ton"
            .Rows(R).Cells(3).Value = ""

        End With


    End Sub

End Class
