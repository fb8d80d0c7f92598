Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class ViewProp
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Loads regulator records into GRD_PROP from a random-access file whose record length is the
	''' size of RLUT_DATA_53. A START_ROW of -1 clears the grid and fills it from row 0; any other
	''' value places the records starting at that row.
	''' </summary>
	Sub Read_Reg_Tbl_GC53(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
		
		Dim REC As DATA_PROP_GC50.RLUT_DATA_53
		Dim IDX As Short
		Dim LUN As Short
		Dim MAX_REC As Short
		Dim CUR_ROW As Short
		Dim INS_ROW As Short
		Dim DISP As String
		
		REC = New DATA_PROP_GC50.RLUT_DATA_53
		INS_ROW = 0
		DISP = ""
		
		' Errors up to the file close are skipped, so a missing or unreadable file leaves MAX_REC
		' at 0 and adds no rows, though a START_ROW of -1 still clears the grid.
		On Error Resume Next
		
		LUN = FreeFile
		FileOpen(LUN, FILE_NAME, OpenMode.Random, , , Len(REC))
		' The record count is the file length divided by the record length, so four 200-byte
		' records give 800 / 200 = 4.
		MAX_REC = CShort(LOF(LUN) / Len(REC))
		
		If START_ROW = -1 Then
			GRD_PROP.Rows.Clear()
			CUR_ROW = 0
		Else
			CUR_ROW = START_ROW
			' If START_ROW is not the last row, new rows are inserted there and existing rows move
			' down; if it is the last row, that row is overwritten and the grid grows. With 5
			' rows, START_ROW 2 inserts before old row 2, while START_ROW 4 reuses row 4 and then
			' adds rows 5 onward.
			If CUR_ROW <> (GRD_PROP.RowCount - 1) Then INS_ROW = 1
		End If
		
		' Record 1 is read but never shown; the grid takes records 2 through MAX_REC, so a file
		' holding one record adds no rows.
		FileGet(LUN, REC, 1)
		
		For IDX = 2 To MAX_REC 
			FileGet(LUN, REC, IDX)
			If INS_ROW Then
				GRD_PROP.Rows.Insert(CUR_ROW)
			Else
				GRD_PROP.RowCount = CUR_ROW + 1
			End If
			' The REC column holds the 1-based grid row, not the record's position in the file.
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REC").Value = CUR_ROW + 1
			' Values other than 0 and 1 leave DISP as the previous record set it, or empty on the
			' first record.
			Select Case REC.DISPLAY
				Case 0
					DISP = "No"
				Case 1
					DISP = "Yes"
			End Select
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DISPLAY").Value = DISP
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("ST_CODE").Value = MakeStr(REC.TYPE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("MAKE").Value = MakeStr(REC.MAKE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("MODEL").Value = MakeStr(REC.MODEL)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SIZE").Value = MakeStr(REC.BODY)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("ORF").Value = MakeStr(REC.ORIFICE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REG_EQC").Value = Get_Reg_Str(REC.EQ_C)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REG_EQF").Value = Get_Reg_Str(REC.EQ_F)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("D").Value = REC.D
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("CG_C").Value = REC.CG_C
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("P1_C").Value = REC.P1_C
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("CG_F").Value = REC.CG_F
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("P1_F").Value = REC.P1_F
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DP").Value = REC.DP
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("PIN").Value = REC.PI_MAX
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("POUT_MAX").Value = REC.PO_MAX
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("POUT_MIN").Value = REC.PO_MIN
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DUS").Value = Convert_Legacy_Units(MakeStr(REC.DUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("PUS").Value = Convert_Legacy_Units(MakeStr(REC.PUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REG_TABLEC").Value = MakeStr(REC.TABLE_C)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REG_TABLEF").Value = MakeStr(REC.TABLE_F)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DESC").Value = MakeStr(REC.DESC)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REF").Value = MakeStr(REC.REF)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SPEC").Value = MakeStr(REC.SPEC)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REC").Style.BackColor = HEADER_CELL
			' The record-number cell is shaded and made read-only, so users cannot edit it and
			' Next_Cell_rev1 steps past it.
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REC").ReadOnly = CBool(True)
			CUR_ROW = CUR_ROW + 1
		Next IDX 
		FileClose(LUN)
		On Error GoTo 0
		
		'renumber
		If INS_ROW Then
			' Inserting shifts the later rows and leaves their numbers stale, so every row's cell
			' 0 is rewritten as its index plus one.
			For IDX = 0 To GRD_PROP.RowCount - 1 
				GRD_PROP.Rows.Item(IDX).Cells(0).Value = IDX + 1
			Next IDX
		End If
		
	End Sub
	
	''' <summary>
	''' Loads fitting records sized as FLUT_DATA_52 into GRD_PROP, using the same START_ROW
	''' placement, skipped first record, error handling and renumbering as Read_Reg_Tbl_GC53.
	''' </summary>
	Sub Read_Fit_GC52(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
		
		Dim REC As DATA_PROP_GC50.FLUT_DATA_52
		Dim IDX As Short
		Dim LUN As Short
		Dim MAX_REC As Short
		Dim CUR_ROW As Short
		Dim INS_ROW As Short
		Dim DISP As String
		
		REC = New DATA_PROP_GC50.FLUT_DATA_52
		INS_ROW = 0
		DISP = ""
		
		On Error Resume Next
		
		LUN = FreeFile
		FileOpen(LUN, FILE_NAME, OpenMode.Random, , , Len(REC))
		MAX_REC = CShort(LOF(LUN) \ Len(REC))
		
		If START_ROW = -1 Then
			GRD_PROP.Rows.Clear()
			CUR_ROW = 0
		Else
			CUR_ROW = START_ROW
			If CUR_ROW <> (GRD_PROP.RowCount - 1) Then INS_ROW = 1
		End If
		
		FileGet(LUN, REC, 1)
		
		For IDX = 2 To MAX_REC 
			FileGet(LUN, REC, IDX)
			If INS_ROW Then
				GRD_PROP.Rows.Insert(CUR_ROW)
			Else
				GRD_PROP.RowCount = CUR_ROW + 1
			End If
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REC").Value = CUR_ROW + 1
			Select Case REC.DISPLAY
				Case 0
					DISP = "No"
				Case 1
					DISP = "Yes"
			End Select
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DISPLAY").Value = DISP
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("ST_CODE").Value = MakeStr(REC.TYPE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("FIT_TYPE").Value = MakeStr(REC.FTG_TYPE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("NOM_SIZE").Value = MakeStr(REC.SIZE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("EQ_D").Value = REC.EQ_D
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("EQ_R").Value = REC.EQ_R
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("EQ_E").Value = REC.EQ_E
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("EQ_L").Value = REC.EQ_L
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DUS").Value = Convert_Legacy_Units(MakeStr(REC.DUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("LUS").Value = Convert_Legacy_Units(MakeStr(REC.LUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DESC").Value = MakeStr(REC.DESC)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REF").Value = MakeStr(REC.REF)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SPEC").Value = MakeStr(REC.SPEC)
			' The raw group number written here is always replaced by a label in the Select below.
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SIZE_GRP").Value = REC.SIZE_GROUP
			' Codes 96 to 99 get fixed labels; any other group is stored zero-based and shown
			' one-based, so SIZE_GROUP 0 shows "Group-1" and 4 shows "Group-5".
			Select Case REC.SIZE_GROUP
				Case 99
					GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SIZE_GRP").Value = "Any"
				Case 98
					GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SIZE_GRP").Value = "Connection"
				Case 97
					GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SIZE_GRP").Value = "Termination"
				Case 96
					GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SIZE_GRP").Value = "None"
				Case Else
					GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SIZE_GRP").Value = "Group-" & Format(REC.SIZE_GROUP + 1, "0")
			End Select
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SIZE_TYPE").Value = REC.SIZE_TYPE
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("MIN_ID").Value = REC.PIPE_MIN
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("MAX_ID").Value = REC.PIPE_MAX
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REC").Style.BackColor = HEADER_CELL
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REC").ReadOnly = CBool(True)
			CUR_ROW = CUR_ROW + 1
		Next IDX 
		FileClose(LUN)
		On Error GoTo 0
		
		'renumber
		If INS_ROW Then
			For IDX = 0 To GRD_PROP.RowCount - 1 
				GRD_PROP.Rows.Item(IDX).Cells(0).Value = IDX + 1
			Next IDX
		End If
		
	End Sub
	
	''' <summary>
	''' Loads meter records sized as MLUT_DATA_53 into GRD_PROP, using the same placement, skipped
	''' first record, error handling and renumbering as the other two loaders.
	''' </summary>
	Sub Read_Mtr_GC53(ByRef START_ROW As Short, Optional ByRef FILE_NAME As String = "")
		
		Dim REC As DATA_PROP_GC50.MLUT_DATA_53
		Dim IDX As Short
		Dim LUN As Short
		Dim MAX_REC As Short
		Dim CUR_ROW As Short
		Dim INS_ROW As Short
		Dim DISP As String
		
		REC = New DATA_PROP_GC50.MLUT_DATA_53
		INS_ROW = 0
		DISP = ""
		
		On Error Resume Next
		
		LUN = FreeFile
		FileOpen(LUN, FILE_NAME, OpenMode.Random, , , Len(REC))
		MAX_REC = CShort(LOF(LUN) / Len(REC))
		
		If START_ROW = -1 Then
			GRD_PROP.Rows.Clear()
			CUR_ROW = 0
		Else
			CUR_ROW = START_ROW
			If CUR_ROW <> (GRD_PROP.RowCount - 1) Then INS_ROW = 1
		End If
		
		FileGet(LUN, REC, 1)
		
		For IDX = 2 To MAX_REC 
			FileGet(LUN, REC, IDX)
			If INS_ROW Then
				GRD_PROP.Rows.Insert(CUR_ROW)
			Else
				GRD_PROP.RowCount = CUR_ROW + 1
			End If
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REC").Value = CUR_ROW + 1
			Select Case REC.DISPLAY
				Case 0
					DISP = "No"
				Case 1
					DISP = "Yes"
			End Select
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DISPLAY").Value = DISP
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("ST_CODE").Value = MakeStr(REC.TYPE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("MAKE").Value = MakeStr(REC.MAKE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("MODEL").Value = MakeStr(REC.MODEL)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SIZE").Value = MakeStr(REC.SIZE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("MTR_TYPE").Value = Get_Meter_Str(REC.STYLE)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("Q_MIN").Value = REC.Q_MIN
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("Q_MAX").Value = REC.Q_MAX
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("MTR_FACT").Value = REC.METER_FACTOR
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DP_RATE").Value = REC.H
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DP_LOSS").Value = REC.HF
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DP_MAX").Value = REC.HMAX
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("P_RATE").Value = REC.PF
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("P_MAX").Value = REC.PMAX
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("T").Value = REC.TF
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SG").Value = REC.SG
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("ZF").Value = REC.ZF
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("P_ATM").Value = REC.PATM
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("P_BASE").Value = REC.PB
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("T_BASE").Value = REC.TB
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DUS").Value = Convert_Legacy_Units(MakeStr(REC.SIZEUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("QUS").Value = Convert_Legacy_Units(MakeStr(REC.QUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("FACTUS").Value = Convert_Legacy_Units(MakeStr(REC.METER_FACTOR_US))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DPUS").Value = Convert_Legacy_Units(MakeStr(REC.HUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("PUS").Value = Convert_Legacy_Units(MakeStr(REC.PUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("TUS").Value = Convert_Legacy_Units(MakeStr(REC.TUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("PBUS").Value = Convert_Legacy_Units(MakeStr(REC.PBUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("TBUS").Value = Convert_Legacy_Units(MakeStr(REC.TBUS))
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("DESC").Value = MakeStr(REC.DESC)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REF").Value = MakeStr(REC.REF)
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("SPEC").Value = MakeStr(REC.SPEC)
			' These three columns have no field in the meter record, so they are blanked; this
			' also clears any old value in a reused row.
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("D").Value = ""
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("VEL").Value = ""
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("VELUS").Value = ""
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REC").Style.BackColor = HEADER_CELL
			GRD_PROP.Rows.Item(CUR_ROW).Cells.Item("REC").ReadOnly = CBool(True)
			CUR_ROW = CUR_ROW + 1
		Next IDX 
		FileClose(LUN)
		On Error GoTo 0
		
		'renumber
		If INS_ROW Then
			For IDX = 0 To GRD_PROP.RowCount - 1 
				GRD_PROP.Rows.Item(IDX).Cells(0).Value = IDX + 1
			Next IDX
		End If
		
	End Sub
	
	''' <summary>
	''' A lock_ok of 1 asks to lock and 0 asks to unlock. Hide_Edit(1) always runs first, and a
	''' request that matches the current LOCKED changes nothing else.
	''' </summary>
	Sub Set_Lock(ByVal lock_ok As Short)
		Call Hide_Edit(1)
		
		If lock_ok <> LOCKED Then
			' A read-only file refuses any change of state and forces LOCKED to 1.
			If READ_ONLY Then
                MsgBox("The File Containing The Table Data Is Set As Read Only Access. The Table Cannot Be Unlocked.", MsgBoxStyle.Exclamation, "LantaNia Message...")
				LOCKED = 1
				Exit Sub
			End If
			If lock_ok Then
				IMG_LOCK.Visible = True
				IMG_UNLOCK.Visible = False
				CHANGE_MADE = 1
			Else
                If MsgBox("Really Unlock The Table For Editing.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LantaNia Message...") = MsgBoxResult.Yes Then
                    IMG_UNLOCK.Visible = True
                    IMG_LOCK.Visible = False
                    CHANGE_MADE = 1
                Else
                    ' Declining the prompt turns the request into a lock, so the table stays
                    ' locked and both images keep their visibility.
                    lock_ok = 1
                End If
			End If
			LOCKED = lock_ok
		End If
	End Sub
	
	''' <summary>
	''' The lock image is visible only while the table is locked, so clicking it asks to unlock.
	''' </summary>
	Private Sub IMG_LOCK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMG_LOCK.Click
		Call Set_Lock(0)
	End Sub
	
	Private Sub IMG_UNLOCK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IMG_UNLOCK.Click
		Call Set_Lock(1)
	End Sub
	
	''' <summary>
	''' Moves GRD's current cell to the next editable cell after (ROW, COL). Past the end of a row
	''' it wraps to column 1 of the next row; past the end of the last row it moves focus to the
	''' next control through SelectNextControl.
	''' </summary>
	Sub Next_Cell_rev1(ByVal GRD As DataGridView, ByVal ROW As Short, ByVal COL As Short)
		
		Dim TEMP_CELL As DataGridViewCell
		
		With GRD
			' The end-of-row test uses the grid's current cell, while the rest of the method works
			' from COL.
			If .CurrentCell.ColumnIndex = .ColumnCount - 1 Then
				If ROW < (GRD.RowCount - 1) Then
					TEMP_CELL = GRD.Item(1, ROW + 1)
				Else
					' The arguments move forward through tab stops only, include nested controls,
					' and wrap around the form.
					Call Me.SelectNextControl(GRD, CBool(1), CBool(1), CBool(1), CBool(1))
					Exit Sub
				End If
			Else
				TEMP_CELL = GRD.Item(COL + 1, ROW)
				' Only one read-only cell is skipped: with COL 3 and column 4 read-only, the
				' target is column 5 whether or not column 5 is editable. On the last row, a
				' read-only neighbour sends focus out of the grid instead.
				If TEMP_CELL.ReadOnly Then
					If ROW < (.RowCount - 1) Then
						If TEMP_CELL.ColumnIndex = .ColumnCount - 1 Then
							TEMP_CELL = GRD.Item(1, ROW + 1)
						Else
							TEMP_CELL = GRD.Item(COL + 2, ROW)
						End If
					Else
						Call Me.SelectNextControl(GRD, CBool(1), CBool(1), CBool(1), CBool(1))
						Exit Sub
					End If
				End If
			End If
			
			.CurrentCell = TEMP_CELL
		End With
		
	End Sub
End Class
