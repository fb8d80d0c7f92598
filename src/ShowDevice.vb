Option Strict Off
Option Explicit On

''' <summary>
''' All shown data comes from the shared DEV_SHOW selection, which Load reads once through
''' Make_Grid. After that, Print, Copy and the double-click work only from the text already in GRD's
''' cells, not from the PROP records, so a change to a record shows up only when Make_Grid runs
''' again.
''' </summary>
Friend Class ShowDevice
	Inherits System.Windows.Forms.Form

'*******************************************************************
' SHOW DEVICE DATA ROUTINES
'*******************************************************************
	
	Private HILIT_IDX As Short
	''' <summary>
	''' Set to 0 in Load and to 1 on every Paint, so it stays 0 from loading until the window has
	''' drawn at least once. Nothing in this class ever sets it back to 0 after that.
	''' </summary>
	Private CLICK_OK As Short
	Private LAST_UNITS As String
	
	Private X_FRMT As String
	Private X_FACT As Single
	Private X_UNITS As String
	Private X_TEMP As String
	Private X_TEMP_2 As String
	Private X_TUS As String
	
	Private SELECT_VAL As Single
	
	Public TT As New ToolTip
	
	Const MIN_ROW_H As Short = 315
	
	''' <summary>
	''' Three spaces put in front of every first-column string in the printout, the header line
	''' included, so the description column sits indented from the print margin.
	''' </summary>
	Const PAD As String = "   "
	''' <summary>
	''' Key that identifies this window to Place_Form in Load and to Save_Form in FormClosed. Both
	''' calls must use the same value so the saved placement is read back for this form.
	''' </summary>
	Const FORMNO As Short = 82
	
	Private Sub ShowDevice_Modal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Places the window before the grid is built, using FORMNO as the key for any saved
        ' position and the fractional arguments for placement.
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
		Enable_Help_CMD(Me.Name, CMD_HELP)
		Set_ToolTips()
		
		' Clears the shared cancel flag when the window opens, so a value left over from an
		' earlier window cannot be read as a choice made here.
		APP_CANCEL = 0
		
		CLICK_OK = 0
		
		' Builds the table during Load, so DEV_SHOW.STYLE and DEV_SHOW.IDX must already be set
		' when the form is created. The caption is also set by the grid builder that runs.
		Make_Grid()
	End Sub
	
	Private Sub ShowDevice_Modal_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		' Paint fires many times, but only the first change from 0 to 1 makes a difference,
		' because nothing here resets the flag.
		CLICK_OK = 1
	End Sub
	
	Private Sub ShowDevice_Modal_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' Saves the window's placement under the same FORMNO that Place_Form used when the window
		' loaded.
		Save_Form(Me, FORMNO, 0, 1)
	End Sub
	
	''' <summary>
	''' Clears both rows and columns first, so a second call replaces the table instead of adding to
	''' it. The builder chosen by STYLE then appends its rows, and the final step sizes the value
	''' column to fill the grid.
	''' </summary>
	Public Sub Make_Grid()
		With GRD
			
			' Rows are cleared before columns. Setting ColumnCount = 2 then makes two new text
			' columns, so header text, sort mode and widths from an earlier build are thrown away,
			' including the component headers used for gas mixtures.
			.Rows.Clear()
			.Columns.Clear()
			
			.ColumnCount = 2
			
			.Columns(0).HeaderText = "Item..."
			' AllCells autosizing sets each column to its widest cell or header. This is why every
			' builder adds trailing spaces to each cell: they leave a visible gap between the
			' columns.
			.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
			
			.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
			.Columns(1).HeaderText = "Value..."
			.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
			
			' Full-row selection is set again because the columns were recreated above. Copy,
			' print and double-click all work a whole row at a time.
			.SelectionMode = DataGridViewSelectionMode.FullRowSelect
			
			' The selected row's colors go on the default cell style, so the selection uses the
			' program-wide ROW_HILIT_SYS background instead of the system highlight.
			.DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
			.DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
			
		End With
		
		' Picks the builder by component kind. Each builder reads its own PROP array at
		' DEV_SHOW.IDX, sets the caption ending in "..." and appends rows from index 0.
		Select Case DEV_SHOW.STYLE
			
			Case TIDX_PIPE
				Make_Pipe_Grid()
				
			Case TIDX_FITTING
				Make_Fitting_Grid()
				
			Case TIDX_METER
				Make_Meter_Grid()
				
			Case TIDX_REG
				Make_Reg_Grid()
				
			Case TIDX_EFV
				Make_EFV_Grid()
				
			Case TIDX_RLF
				Make_Rlf_Grid()
				
			Case TIDX_VALVE
				Make_Valve_Grid()
				
			Case TIDX_ANODE
				Make_Anode_Grid()
				
			Case TIDX_GP
				Make_Gas_Prop_Grid()
				
			' Filter and scrubber kinds, and any STYLE not listed, add no rows. The grid keeps its
			' two headers with no data, and the caption keeps the designer text.
			Case TIDX_FILTER
				
			Case TIDX_SCRUBBER
				
		End Select
		
		With GRD
			' Worked out after the rows exist, so column 0 has already autosized to its longest
			' description. The value column gets the rest of the grid's width less one vertical
			' scroll bar: a 461-pixel grid with a 150-pixel first column and a 17-pixel scroll bar
			' gives a minimum of 294. This replaces the MinimumWidth each builder set earlier.
			GRD.Columns(1).MinimumWidth = GRD.Width - GRD.Columns(0).Width - SystemInformation.VerticalScrollBarWidth
			' Autosizing once more after the minimum is set makes column 1 the larger of its
			' content width and that minimum.
			GRD.AutoResizeColumns()
		End With
		
	End Sub
	
	
	''' <summary>
	''' Copies the table as tab-separated text, one line per row, without the header row. Cell text
	''' goes out exactly as shown, trailing padding spaces included.
	''' </summary>
	Public Sub Copy_Clipboard()
		Dim R As Integer
		Dim C As Short
		Dim DAT_STR As String
		DAT_STR = ""
		
		With GRD
			For R = 0 To .RowCount - 1
				' The loop stops one column short so a tab can go between cells. When it ends, C
				' equals ColumnCount - 1, and the next line uses that for the last cell. With two
				' columns the loop runs once and leaves C = 1, giving "Size     ", a tab, "2     "
				' and then LINEFEED.
				For C = 0 To .ColumnCount - 2
					DAT_STR = DAT_STR & .Rows(R).Cells(C).Value & Chr(9)
				Next C
				DAT_STR = DAT_STR & .Rows(R).Cells(C).Value & LINEFEED
			Next R
		End With 
		
		' Clears the clipboard first so nothing from an earlier copy stays alongside the new text.
		My.Computer.Clipboard.Clear()
		My.Computer.Clipboard.SetText(DAT_STR)
		MsgBox("Contents Copied To Clipboard.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "LantaNia Message...")
	End Sub
	
	
	Public Sub Make_Pipe_Grid()
		Dim I As Short
		Dim SDESC As String
		Dim SITEM As String
		' DUS holds the diameter units taken once from the record. SUS is five spaces added to
		' every cell so the autosized columns leave a gap after the text.
		Dim DUS, SUS As String
		
		' Reads the record at DEV_SHOW.IDX in PROP.PIPE. An index outside that array fails here,
		' before any row or caption is changed.
		With FNCT_PROP.PIPE(DEV_SHOW.IDX)
			DUS = MakeStr(.DUS)
			SUS = "     "
			
			I = 0
			
			' The caption ends in "..." because Print_Handler removes exactly the last three
			' characters when it builds the printed title.
			Me.Text = "Pipe Data - " & MakeStr(.TYPE) & "..."
			
			With GRD
				
				' This width is only temporary: Make_Grid replaces MinimumWidth after this builder
				' returns.
				.Columns(1).MinimumWidth = 247
				
				SDESC = "Size/Type Code"
				SITEM = MakeStr(FNCT_PROP.PIPE(DEV_SHOW.IDX).TYPE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Material"
				SITEM = MakeStr(FNCT_PROP.PIPE(DEV_SHOW.IDX).MTRL)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Size"
				SITEM = MakeStr(FNCT_PROP.PIPE(DEV_SHOW.IDX).SIZE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Use When Sizing"
				' Any non-zero OPTI shows as Yes; only zero shows as No.
				If FNCT_PROP.PIPE(DEV_SHOW.IDX).OPTI <> 0 Then
					SITEM = "Yes"
				Else
					SITEM = "No"
				End If
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Outside Diameter"
				' DEC(1) is the format entry this file uses for every diameter-like value, so
				' outside diameter, wall thickness and inside diameter all show the same
				' precision.
				SITEM = Format(FNCT_PROP.PIPE(DEV_SHOW.IDX).OD, DEC(1).FORMAT_STR) & " " & DUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Wall Thickness"
				SITEM = Format(FNCT_PROP.PIPE(DEV_SHOW.IDX).T, DEC(1).FORMAT_STR) & " " & DUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Inside Diameter"
				SITEM = Format(FNCT_PROP.PIPE(DEV_SHOW.IDX).ID, DEC(1).FORMAT_STR) & " " & DUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Roughness"
				SITEM = Format(FNCT_PROP.PIPE(DEV_SHOW.IDX).R, DEC(11).FORMAT_STR) & " " & DUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Efficiency"
				SITEM = Format(FNCT_PROP.PIPE(DEV_SHOW.IDX).E, DEC(2).FORMAT_STR) & " %"
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Specified Minimum Yield Strength"
				' Here .SUS is the record's own strength-units member. The bare
				' SUS on the next lines is the local five-space pad.
				SITEM = Format(FNCT_PROP.PIPE(DEV_SHOW.IDX).SMYS, DEC(33).FORMAT_STR) & " " & MakeStr(FNCT_PROP.PIPE(DEV_SHOW.IDX).SUS)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Description"
				SITEM = MakeStr(FNCT_PROP.PIPE(DEV_SHOW.IDX).DESC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Reference"
				SITEM = MakeStr(FNCT_PROP.PIPE(DEV_SHOW.IDX).REF)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Specification"
				SITEM = MakeStr(FNCT_PROP.PIPE(DEV_SHOW.IDX).SPEC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				
			End With 
		End With 
	End Sub
	
	''' <summary>
	''' Builds ten rows in a fixed order with the same append pattern as the pipe grid. T1 is the
	''' padding, and both diameter and length values carry units.
	''' </summary>
	Public Sub Make_Fitting_Grid()
		Dim I As Short
		Dim SDESC As String
		Dim SITEM As String
		Dim DUS, LUS As String
		Dim T1 As String
		
		With FNCT_PROP.FTG(DEV_SHOW.IDX)
			DUS = MakeStr(.DUS)
			LUS = MakeStr(.LUS)
			T1 = "     "
			
			I = 0
			
			Me.Text = "Fitting Data - " & MakeStr(.TYPE) & "..."
			
			With GRD
				
				.Columns(1).MinimumWidth = 312
				
				SDESC = "Size/Type Code"
				SITEM = MakeStr(FNCT_PROP.FTG(DEV_SHOW.IDX).TYPE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				I = I + 1
				
				SDESC = "Fitting Type"
				SITEM = MakeStr(FNCT_PROP.FTG(DEV_SHOW.IDX).FTG_TYPE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				I = I + 1
				
				SDESC = "Nominal Size"
				SITEM = MakeStr(FNCT_PROP.FTG(DEV_SHOW.IDX).SIZE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				I = I + 1
				
				SDESC = "Equivalent Diameter"
				' The units here come straight from the record's .DUS member, not from the local
				' DUS copied above. The roughness row does the same.
				SITEM = Format(FNCT_PROP.FTG(DEV_SHOW.IDX).EQ_D, DEC(1).FORMAT_STR) & " " & FNCT_PROP.FTG(DEV_SHOW.IDX).DUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				I = I + 1
				
				SDESC = "Roughness"
				SITEM = Format(FNCT_PROP.FTG(DEV_SHOW.IDX).EQ_R, DEC(11).FORMAT_STR) & " " & FNCT_PROP.FTG(DEV_SHOW.IDX).DUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				I = I + 1
				
				SDESC = "Efficiency"
				' The percent sign is joined with no space in front, unlike the pipe grid's " %".
				SITEM = Format(FNCT_PROP.FTG(DEV_SHOW.IDX).EQ_E, DEC(2).FORMAT_STR) & "%"
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				I = I + 1
				
				SDESC = "Equivalent Length"
				' DEC(9) is the format entry this file uses for lengths; the EFV equivalent length
				' and the anode length use it too.
				SITEM = Format(FNCT_PROP.FTG(DEV_SHOW.IDX).EQ_L, DEC(9).FORMAT_STR) & " " & FNCT_PROP.FTG(DEV_SHOW.IDX).LUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				I = I + 1
				
				SDESC = "Description"
				SITEM = MakeStr(FNCT_PROP.FTG(DEV_SHOW.IDX).DESC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				I = I + 1
				
				SDESC = "Reference"
				SITEM = MakeStr(FNCT_PROP.FTG(DEV_SHOW.IDX).REF)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				I = I + 1
				
				SDESC = "Specification"
				SITEM = MakeStr(FNCT_PROP.FTG(DEV_SHOW.IDX).SPEC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & T1
				.Rows(I).Cells(1).Value = SITEM & T1
				
			End With 
		End With 
	End Sub
	
	''' <summary>
	''' Help is found by the form's Name, the same key given to Enable_Help_CMD in Load.
	''' </summary>
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub
	
	Private Sub CMD_PRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PRINT.Click
		
		' SetPrint opens as a modal dialog. If APP_CANCEL is non-zero when it returns, the click
		' ends without printing.
		SetPrint.ShowDialog()
		If APP_CANCEL Then Exit Sub
		
		' The form itself is handed to Print_Calc. The page content comes from Print_Handler
		' below, whose signature matches a PrintPage event handler.
		Print_Calc(Me)
	End Sub
	
	Private Sub CMD_APPLY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_APPLY.Click
		' Sets APP_CANCEL to True, while CMD_CLOSE sets it to 0, so the shared flag records which
		' button closed the window. The designer creates this button disabled, and nothing in this
		' class enables it.
		APP_CANCEL = True
		Me.Close()
	End Sub
	
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		APP_CANCEL = 0
		Me.Close()
	End Sub
	
	Private Sub Set_ToolTips()
		' Tooltips are attached only when preference 3 is set; otherwise TT stays empty and no
		' hints appear.
		If PREF(PREF_IDX_SHOW_TT) Then
			With TT
				.SetToolTip(GRD, "Scroll To Browse Data Values")
				.SetToolTip(CMD_APPLY, "Click To Apply The Selected Value")
				.SetToolTip(CMD_CLOSE, "Click To Exit")
				.SetToolTip(CMD_HELP, "Click To View Help Information For This Screen")
				.SetToolTip(CMD_PRINT, "Click To Print The Screen Contents")
			End With
		End If
	End Sub
	
	''' <summary>
	''' Builds one printed page from the grid's current cell text: a title, a section heading, the
	''' column headers, then a line for each row. Layout goes through the shared print helpers,
	''' which move PRINT_Y down the page.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
		Dim ERR_VAL As Short
		Dim J As Short
		Dim PNUM As Short
		
		APP_CANCEL = 0
		ERR_VAL = 0
		PNUM = 1
		
		' The page event is kept in the shared PRINT_EVENT before any helper runs.
		' Calc_Line_Height gets it directly, and the HasMorePages setting at the end goes through
		' it.
		PRINT_EVENT = e
		
		' From this line on, any runtime error jumps to PRINT_ERROR, where the user chooses Retry
		' or Cancel.
		On Error GoTo PRINT_ERROR
		
		Calc_Line_Height(PRINT_EVENT)
		
		Dim STR_1 As String = "Property Table Values - "
		Dim STR_T, TXT As String
		Dim STR_D, STR_V As String
		Dim CW1, CW2 As Single
		
		' Removes the "..." each grid builder puts on the caption. For example, "Valve Data -
		' V2..." prints as "Property Table Values - Valve Data - V2".
		STR_T = STR_1 & Left_Str(Me.Text, Len(Me.Text) - 3)
		TXT = ""
		Do_Print_Title(STR_T, TXT, PNUM)
		
		TXT = "Table Values..."
		Do_Print_Section_Title(TXT, PNUM, 1)
		' Moves down one extra line between the section heading and the table.
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		'get column width
		With GRD
			
			CW1 = .Columns(0).Width
			CW2 = .Columns(1).Width
			
			' The column headers print first as their own line, indented by PAD in the same way as
			' the data rows below.
			STR_D = PAD & .Columns(0).HeaderText
			STR_V = .Columns(1).HeaderText
			
			TXT = ""
			STR_T = ""
			Do_Two_Line(STR_D, TXT, STR_V, STR_T, PNUM)
			
			' Rows print in the grid's current order, using the text exactly as it appears in the
			' cells, padding included.
			For J = 0 To .RowCount - 1
				STR_D = PAD & .Rows(J).Cells(0).Value
				STR_V = .Rows(J).Cells(1).Value
				
				STR_T = ""
				TXT = ""
				Do_Two_Line(STR_D, STR_T, STR_V, TXT, PNUM)
			Next J
			
		End With
		
		Do_Print_Prgm(-PNUM)
		
		' DoEvents lets waiting window messages run, including any that change APP_CANCEL, before
		' the flag is checked.
		System.Windows.Forms.Application.DoEvents()
		
		If APP_CANCEL = True Then
			ERR_VAL = -2
		End If
		
NO_SAVE: 
		' Both the normal path and the cancelled-error path arrive here, so HasMorePages is always
		' False and the job ends after this page.
		PRINT_EVENT.HasMorePages = False
		
		SetPrint.Close()
		
		On Error GoTo 0
		
		' Clears the wait state, then Do_Print_Msg reports ERR_VAL: 0 when nothing went wrong, -2
		' when cancel was flagged during printing, and -3 when the user cancelled an error prompt.
		Call Set_App_Wait(False)
		
		Call Do_Print_Msg(ERR_VAL)
		
		Exit Sub
		
PRINT_ERROR: 
		' Cancel sets ERR_VAL to -3 and jumps to NO_SAVE, so the closing steps still run. Retry
		' falls through to Resume, which runs the failed statement again.
		If (MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel) Then
			APP_CANCEL = True
			ERR_VAL = -3
			Resume NO_SAVE
		End If
		Resume
		
	End Sub
	
	''' <summary>
	''' Unlike the other builders, the meter grid's rows depend on STYLE. A fixed core of rows is
	''' added for every meter, and some rows are added or left out according to style. Code that
	''' needs a particular row should find it by its description, not by its index.
	''' </summary>
	Public Sub Make_Meter_Grid()
		Dim I As Short
		Dim SDESC As String
		Dim SITEM As String
		Dim SUS As String
		
		With FNCT_PROP.METER(DEV_SHOW.IDX)
			
			SUS = "     "
			
			I = 0
			
			Me.Text = "Meter Data - " & MakeStr(.TYPE) & "..."
			
			With GRD
				
				.Columns(1).MinimumWidth = 268
				
				SDESC = "Size/Type Code"
				SITEM = MakeStr(FNCT_PROP.METER(DEV_SHOW.IDX).TYPE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Manufacturer"
				SITEM = MakeStr(FNCT_PROP.METER(DEV_SHOW.IDX).MAKE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Model"
				SITEM = MakeStr(FNCT_PROP.METER(DEV_SHOW.IDX).MODEL)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Meter Type/Style"
				SITEM = MakeStr(FNCT_PROP.METER(DEV_SHOW.IDX).STYLE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Size"
				SITEM = MakeStr(FNCT_PROP.METER(DEV_SHOW.IDX).SIZE) & " " & MakeStr(FNCT_PROP.METER(DEV_SHOW.IDX).SIZEUS)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				' Only MTR_IDX_SONIC meters get an Inside Diameter row. .ID is put into the string
				' without formatting, through the implicit conversion that Option Strict Off
				' allows.
				Select Case FNCT_PROP.METER(DEV_SHOW.IDX).STYLE
					
					Case MTR_IDX_SONIC
						SDESC = "Inside Diameter"
						SITEM = FNCT_PROP.METER(DEV_SHOW.IDX).ID
						
						.RowCount = I + 1
						.Rows(I).Cells(0).Value = SDESC & SUS
						.Rows(I).Cells(1).Value = SITEM & SUS
						I = I + 1
						
					Case Else
						
				End Select
				
				SDESC = "Minimum Rated Capacity"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).Q_MIN, DEC(6).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).QUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Maximum Rated Capacity"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).Q_MAX, DEC(6).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).QUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Maximum Rated Velocity"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).VEL_MAX, DEC(14).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).VEL_US
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Meter Factor"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).METER_FACTOR, DEC(7).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).METER_FACTOR_US
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Rangeability"
				' The ratio is shown only when both capacities are non-zero, which also avoids
				' dividing by zero. For example, Q_MAX 1000 and Q_MIN 50 give 20, formatted by
				' DEC(6), followed by " : 1". If either capacity is zero the row reads "Not
				' Calculated".
				Dim RANGEABLE As Boolean = (FNCT_PROP.METER(DEV_SHOW.IDX).Q_MAX <> 0 And FNCT_PROP.METER(DEV_SHOW.IDX).Q_MIN <> 0)
				If RANGEABLE Then SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).Q_MAX / FNCT_PROP.METER(DEV_SHOW.IDX).Q_MIN, DEC(6).FORMAT_STR) & " : 1" Else SITEM = "Not Calculated"
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				' VB Case blocks never run into the next case. SM, RT, LD and TURB each match an
				' empty case, so the Rated Differential row appears only for other styles.
				Select Case FNCT_PROP.METER(DEV_SHOW.IDX).STYLE
					
					Case MTR_IDX_SONIC
						
					Case MTR_IDX_ROT
					Case MTR_IDX_DIA
					Case MTR_IDX_TURB
						
				Case Else
						SDESC = "Rated Differential"
						SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).H, DEC(10).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).HUS
						
						.RowCount = I + 1
						.Rows(I).Cells(0).Value = SDESC & SUS
						.Rows(I).Cells(1).Value = SITEM & SUS
						I = I + 1
						
				End Select
				
				' Frictional Loss here and Maximum Differential below appear for every style
				' except SM. An SM meter therefore has one extra diameter row and three fewer
				' differential rows, so row indexes from here on depend on STYLE.
				Select Case FNCT_PROP.METER(DEV_SHOW.IDX).STYLE
					
					Case MTR_IDX_SONIC
						
				Case Else
						SDESC = "Frictional Loss"
						SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).HF, DEC(10).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).HUS
						
						.RowCount = I + 1
						.Rows(I).Cells(0).Value = SDESC & SUS
						.Rows(I).Cells(1).Value = SITEM & SUS
						I = I + 1
						
				End Select
				
				Select Case FNCT_PROP.METER(DEV_SHOW.IDX).STYLE
					
					Case MTR_IDX_SONIC
						
				Case Else
						SDESC = "Maximum Differential"
						SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).HMAX, DEC(10).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).HUS
						
						.RowCount = I + 1
						.Rows(I).Cells(0).Value = SDESC & SUS
						.Rows(I).Cells(1).Value = SITEM & SUS
						I = I + 1
						
				End Select
				
				SDESC = "Rated Inlet Pressure"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).PF, DEC(10).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Maximum Pressure"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).PMAX, DEC(10).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Rated Inlet Temperature"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).TF, DEC(13).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).TUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Rated Specific Gravity"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).SG, DEC(12).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Rated Compressibility Factor"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).ZF, DEC(18).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Rated Atmospheric Pressure"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).PATM, DEC(10).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).PBUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Rated Base Pressure"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).PB, DEC(10).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).PBUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Rated Base Temperature"
				SITEM = Format(FNCT_PROP.METER(DEV_SHOW.IDX).TB, DEC(13).FORMAT_STR) & " " & FNCT_PROP.METER(DEV_SHOW.IDX).TBUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Description"
				SITEM = MakeStr(FNCT_PROP.METER(DEV_SHOW.IDX).DESC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Reference"
				SITEM = MakeStr(FNCT_PROP.METER(DEV_SHOW.IDX).REF)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Specification"
				SITEM = MakeStr(FNCT_PROP.METER(DEV_SHOW.IDX).SPEC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
			End With
		End With 
	End Sub
	
	''' <summary>
	''' Shows a regulator's identity and size, then two matching groups of equation, sizing table,
	''' factor and two parameters, one for the "Control" case and one for the "Failed" case, then
	''' the pressure limits. There is one optional row in the middle.
	''' </summary>
	Public Sub Make_Reg_Grid()
		Dim I As Short
		Dim SDESC As String
		Dim SITEM As String
		Dim DUS, PUS, SUS As String
		
		With FNCT_PROP.REG(DEV_SHOW.IDX)
			DUS = MakeStr(.DUS)
			PUS = MakeStr(.PUS)
			SUS = "     "
			
			I = 0
			
			Me.Text = "Regulator Data - " & MakeStr(.TYPE) & "..."
			
			With GRD
				
				.Columns(1).MinimumWidth = 279
				
				SDESC = "Size/Type Code"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).TYPE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Manufacturer"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).MAKE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Model"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).MODEL)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Body Size"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).BODY)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Orifice Size"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).ORIFICE) & " " & DUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Outlet Diameter"
				SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).D, DEC(1).FORMAT_STR) & " " & DUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				' This row appears only when DEV_SHOW.MAX_1 has text. That text is shown as given,
				' so its units and number format come from wherever DEV_SHOW.MAX_1 was filled in.
				If DEV_SHOW.MAX_1 <> "" Then
					
					SDESC = "Maximum Normal Capacity"
					SITEM = DEV_SHOW.MAX_1
					
					.RowCount = I + 1
					.Rows(I).Cells(0).Value = SDESC & SUS
					.Rows(I).Cells(1).Value = SITEM & SUS
					I = I + 1
					
				End If
				
				SDESC = "Equation (Control)"
				' Get_Reg_Str turns the stored equation code into text for display. The Failed
				' group below uses it the same way.
				SITEM = Get_Reg_Str(FNCT_PROP.REG(DEV_SHOW.IDX).EQ_C)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				' The description must keep starting with "Sizing Table". GRD_DoubleClick compares
				' the first 12 characters and then opens Table_Reg using this cell's value as the
				' file name; the Failed row below relies on the same match.
				SDESC = "Sizing Table (Control)"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).TABLE_C)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Valve Factor (Control)"
				' A negative control factor shows as N/A instead of a number.
				If FNCT_PROP.REG(DEV_SHOW.IDX).CG_C < 0 Then
					SITEM = "N/A"
				Else
					SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).CG_C, DEC(40).FORMAT_STR)
				End If
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Parameter 1 (Control)"
				SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).P1_C, DEC(40).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Parameter 2 (Control)"
				SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).P2_C, DEC(40).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Equation (Failed)"
				SITEM = Get_Reg_Str(FNCT_PROP.REG(DEV_SHOW.IDX).EQ_F)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Sizing Table (Failed)"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).TABLE_F)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Wide-Open Factor (Failed)"
				If FNCT_PROP.REG(DEV_SHOW.IDX).CG_C < 0 Then
					SITEM = "N/A"
				Else
					SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).CG_F, DEC(40).FORMAT_STR)
				End If
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Parameter 1 (Failed)"
				SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).P1_F, DEC(40).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Parameter 2 (Failed)"
				SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).P2_F, DEC(40).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Min Differential"
				SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).DP, DEC(10).FORMAT_STR) & " " & PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Max Inlet Pressure"
				SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).PI_MAX, DEC(10).FORMAT_STR) & " " & PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Max Outlet Pressure"
				SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).PO_MAX, DEC(10).FORMAT_STR) & " " & PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Min Outlet Pressure"
				SITEM = Format(FNCT_PROP.REG(DEV_SHOW.IDX).PO_MIN, DEC(10).FORMAT_STR) & " " & PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Description"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).DESC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Reference"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).REF)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Specification"
				SITEM = MakeStr(FNCT_PROP.REG(DEV_SHOW.IDX).SPEC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
			End With 
		End With 
	End Sub
	
	''' <summary>
	''' Builds a fixed set of twelve rows with no conditional rows. Units come from the record's
	''' DUS, LUS, QUS and PUS members.
	''' </summary>
	Public Sub Make_EFV_Grid()
		Dim I As Short
		Dim SDESC As String
		Dim SITEM As String
		Dim SUS As String
		
		With FNCT_PROP.EFV(DEV_SHOW.IDX)
			
			SUS = "     "
			
			I = 0
			
			Me.Text = "EFV Data - " & MakeStr(.TYPE) & "..."
			
			With GRD
				
				.Columns(1).MinimumWidth = 312
				
				SDESC = "Size/Type Code"
				SITEM = MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).TYPE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Manufacturer"
				SITEM = MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).MAKE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Model"
				SITEM = MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).MODEL)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Body Size"
				SITEM = MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).SIZE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Equivalent Diameter"
				SITEM = Format(FNCT_PROP.EFV(DEV_SHOW.IDX).EQ_D, DEC(1).FORMAT_STR) & " " & MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).DUS)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Equivalent Length"
				SITEM = Format(FNCT_PROP.EFV(DEV_SHOW.IDX).EQ_L, DEC(9).FORMAT_STR) & " " & MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).LUS)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Rated Capacity"
				SITEM = Format(FNCT_PROP.EFV(DEV_SHOW.IDX).Q, DEC(6).FORMAT_STR) & " " & FNCT_PROP.EFV(DEV_SHOW.IDX).QUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Pressure Rating"
				SITEM = Format(FNCT_PROP.EFV(DEV_SHOW.IDX).PMAX, DEC(10).FORMAT_STR) & " " & FNCT_PROP.EFV(DEV_SHOW.IDX).PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Data Table"
				SITEM = MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).DATA_TABLE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Description"
				SITEM = MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).DESC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Reference"
				SITEM = MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).REF)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Specification"
				SITEM = MakeStr(FNCT_PROP.EFV(DEV_SHOW.IDX).SPEC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
			End With 
		End With 
	End Sub
	
	''' <summary>
	''' Relief-valve rows follow the same pattern as the regulator grid, including the optional
	''' capacity row taken from DEV_SHOW.MAX_1, but with one equation group instead of two.
	''' </summary>
	Public Sub Make_Rlf_Grid()
		Dim I As Short
		Dim SDESC As String
		Dim SITEM As String
		Dim SUS As String
		
		With FNCT_PROP.RLF(DEV_SHOW.IDX)
			
			SUS = "     "
			
			I = 0
			
			Me.Text = "Relief Valve Data - " & MakeStr(.TYPE) & "..."
			
			With GRD
				
				.Columns(1).MinimumWidth = 323
				
				SDESC = "Size/Type Code"
				SITEM = MakeStr(FNCT_PROP.RLF(DEV_SHOW.IDX).TYPE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Manufacturer"
				SITEM = MakeStr(FNCT_PROP.RLF(DEV_SHOW.IDX).MAKE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Model"
				SITEM = MakeStr(FNCT_PROP.RLF(DEV_SHOW.IDX).MODEL)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Body Size"
				SITEM = MakeStr(FNCT_PROP.RLF(DEV_SHOW.IDX).BODY)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Diameter, Inlet"
				' The inlet and outlet diameters are formatted by DEC(1) but shown without units.
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).D_IN, DEC(1).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Diameter, Outlet"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).D_OUT, DEC(1).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Orifice Size"
				SITEM = MakeStr(FNCT_PROP.RLF(DEV_SHOW.IDX).ORIFICE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Orifice Area"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).A, DEC(44).FORMAT_STR) & " " & FNCT_PROP.RLF(DEV_SHOW.IDX).AUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				If DEV_SHOW.MAX_1 <> "" Then
					
					SDESC = "Maximum Capacity"
					SITEM = DEV_SHOW.MAX_1
					
					.RowCount = I + 1
					.Rows(I).Cells(0).Value = SDESC & SUS
					.Rows(I).Cells(1).Value = SITEM & SUS
					I = I + 1
					
				End If
				
				SDESC = "Equation"
				' Get_Rlf_Str gets the stored equation code plus a fixed second argument, and the
				' text it returns is shown unchanged.
				SITEM = Get_Rlf_Str(FNCT_PROP.RLF(DEV_SHOW.IDX).EQ, "GC.6.0")
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Valve Factor"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).CV, DEC(40).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Parameter 1"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).P1, DEC(40).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Parameter 2"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).P2, DEC(40).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Min Differential"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).DP_MIN, DEC(10).FORMAT_STR) & " " & FNCT_PROP.RLF(DEV_SHOW.IDX).PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Reset Differential"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).DP_RESET, DEC(10).FORMAT_STR) & " " & FNCT_PROP.RLF(DEV_SHOW.IDX).PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Max Inlet Pressure"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).PI_MAX, DEC(10).FORMAT_STR) & " " & FNCT_PROP.RLF(DEV_SHOW.IDX).PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Max Set Pressure"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).PO_MAX, DEC(10).FORMAT_STR) & " " & FNCT_PROP.RLF(DEV_SHOW.IDX).PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Min Set Pressure"
				SITEM = Format(FNCT_PROP.RLF(DEV_SHOW.IDX).PO_MIN, DEC(10).FORMAT_STR) & " " & FNCT_PROP.RLF(DEV_SHOW.IDX).PUS
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Description"
				SITEM = MakeStr(FNCT_PROP.RLF(DEV_SHOW.IDX).DESC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Reference"
				SITEM = MakeStr(FNCT_PROP.RLF(DEV_SHOW.IDX).REF)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Specification"
				SITEM = MakeStr(FNCT_PROP.RLF(DEV_SHOW.IDX).SPEC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
			End With 
		End With 
	End Sub
	
	''' <summary>
	''' Builds nine fixed rows. The body size is a formatted diameter with units, not a text code as
	''' in the regulator and relief grids.
	''' </summary>
	Public Sub Make_Valve_Grid()
		Dim I As Short
		Dim SDESC As String
		Dim SITEM As String
		Dim SUS As String
		
		With FNCT_PROP.VLV(DEV_SHOW.IDX)
			
			SUS = "     "
			
			I = 0
			
			Me.Text = "Valve Data - " & MakeStr(.TYPE) & "..."
			
			With GRD
				
				.Columns(1).MinimumWidth = 289
				
				SDESC = "Size/Type Code"
				SITEM = MakeStr(FNCT_PROP.VLV(DEV_SHOW.IDX).TYPE)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Body Size"
				SITEM = Format(FNCT_PROP.VLV(DEV_SHOW.IDX).D, DEC(1).FORMAT_STR) & " " & MakeStr(FNCT_PROP.VLV(DEV_SHOW.IDX).DUS)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Sizing Equation"
				SITEM = Get_Valve_Str(FNCT_PROP.VLV(DEV_SHOW.IDX).EQ)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Valve Sizing Factor"
				SITEM = Format(FNCT_PROP.VLV(DEV_SHOW.IDX).CV, DEC(40).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Sizing Parameter 1"
				SITEM = Format(FNCT_PROP.VLV(DEV_SHOW.IDX).P1, DEC(40).FORMAT_STR)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Max Operating Pressure"
				SITEM = Format(FNCT_PROP.VLV(DEV_SHOW.IDX).P_MAX, DEC(10).FORMAT_STR) & " " & MakeStr(FNCT_PROP.VLV(DEV_SHOW.IDX).PUS)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Description"
				SITEM = MakeStr(FNCT_PROP.VLV(DEV_SHOW.IDX).DESC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Reference"
				SITEM = MakeStr(FNCT_PROP.VLV(DEV_SHOW.IDX).REF)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
				SDESC = "Specification"
				SITEM = MakeStr(FNCT_PROP.VLV(DEV_SHOW.IDX).SPEC)
				
				.RowCount = I + 1
				.Rows(I).Cells(0).Value = SDESC & SUS
				.Rows(I).Cells(1).Value = SITEM & SUS
				I = I + 1
				
			End With 
		End With 
	End Sub
	
    ''' <summary>
    ''' Builds thirteen fixed rows for an anode with the same append pattern. Weight, diameter,
    ''' length, current and dissipation rate each take their units from the record.
    ''' </summary>
    Public Sub Make_Anode_Grid()
        Dim I As Short
        Dim SDESC As String
        Dim SITEM As String
        Dim DUS, LUS As String
        Dim T1 As String

        With FNCT_PROP.ANODE(DEV_SHOW.IDX)
            DUS = MakeStr(.DUS)
            LUS = MakeStr(.LUS)
            T1 = "     "

            I = 0

            Me.Text = "Anode Data - " & MakeStr(.TYPE) & "..."

            With GRD

                .Columns(1).MinimumWidth = 315

                SDESC = "Size/Type Code"
                SITEM = MakeStr(FNCT_PROP.ANODE(DEV_SHOW.IDX).TYPE)

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Manufacturer"
                SITEM = MakeStr(FNCT_PROP.ANODE(DEV_SHOW.IDX).MAKE)

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Material"
                SITEM = MakeStr(FNCT_PROP.ANODE(DEV_SHOW.IDX).MTRL)

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Weight"
                SITEM = Format(FNCT_PROP.ANODE(DEV_SHOW.IDX).WT, DEC(17).FORMAT_STR) & " " & FNCT_PROP.ANODE(DEV_SHOW.IDX).WTUS

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Diameter"
                SITEM = Format(FNCT_PROP.ANODE(DEV_SHOW.IDX).D, DEC(1).FORMAT_STR) & " " & FNCT_PROP.ANODE(DEV_SHOW.IDX).DUS

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Length"
                SITEM = Format(FNCT_PROP.ANODE(DEV_SHOW.IDX).L, DEC(9).FORMAT_STR) & " " & FNCT_PROP.ANODE(DEV_SHOW.IDX).LUS

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Current Capacity"
                SITEM = Format(FNCT_PROP.ANODE(DEV_SHOW.IDX).I, DEC(46).FORMAT_STR) & " " & FNCT_PROP.ANODE(DEV_SHOW.IDX).IUS

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Efficiency"
                SITEM = Format(FNCT_PROP.ANODE(DEV_SHOW.IDX).EFF, DEC(2).FORMAT_STR) & "%"

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Dissipation Rate"
                ' Uses a literal format instead of a DEC entry: up to ten decimal places with
                ' trailing zeros dropped, so 0.00012 shows as "0.00012".
                SITEM = Format(FNCT_PROP.ANODE(DEV_SHOW.IDX).D_RATE, "0.##########") & " " & FNCT_PROP.ANODE(DEV_SHOW.IDX).RTUS

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Potential"
                ' The potential is always labelled in volts; no units member is read.
                SITEM = Format(FNCT_PROP.ANODE(DEV_SHOW.IDX).VDP, DEC(49).FORMAT_STR) & " V"

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Description"
                SITEM = MakeStr(FNCT_PROP.ANODE(DEV_SHOW.IDX).DESC)

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Reference"
                SITEM = MakeStr(FNCT_PROP.ANODE(DEV_SHOW.IDX).REF)

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1
                I = I + 1

                SDESC = "Specification"
                SITEM = MakeStr(FNCT_PROP.ANODE(DEV_SHOW.IDX).SPEC)

                .RowCount = I + 1
                .Rows(I).Cells(0).Value = SDESC & T1
                .Rows(I).Cells(1).Value = SITEM & T1

            End With
        End With
    End Sub

    ''' <summary>
    ''' Moves focus to the grid once the window is visible, so arrow keys and scrolling work without
    ''' a click first.
    ''' </summary>
    Private Sub ShowDevice_Modal_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        GRD.Focus()
    End Sub

    ''' <summary>
    ''' Acts on the row that holds the current cell and decides what to do from that row's
    ''' description text, not its index, so optional rows and style-dependent rows do not change the
    ''' result.
    ''' </summary>
    Private Sub GRD_DoubleClick(sender As Object, e As EventArgs) Handles GRD.DoubleClick
        Dim SP As String = ""
        Dim R As Short
        Dim RowTITLE As String = ""
        With GRD
            If .CurrentCell Is Nothing Then Exit Sub
            R = .CurrentCell.RowIndex
            RowTITLE = UCase(MakeStr(.Rows(R).Cells(0).Value))
            SP = MakeStr(.Rows(R).Cells(1).Value)
        End With

        ' From here on, errors raised by the actions below, such as Show_Spec or Table_Reg.Show,
        ' are skipped and the routine carries on.
        On Error Resume Next

        Select Case DEV_SHOW.STYLE

            ' Relief valves have an empty case. Like every kind other than regulators, they reach
            ' the Specification check after the Select.
            Case TIDX_RLF

            Case TIDX_REG

                ' Matches both the "Sizing Table (Control)" and "Sizing Table (Failed)" rows. The
                ' cell value becomes the shared TABLE_REG_FILE; the sizing table opens and this
                ' window closes only when that value is not empty.
                If Strings.Left(RowTITLE, 12) = "SIZING TABLE" Then
                    TABLE_REG_FILE = SP
                    If TABLE_REG_FILE <> "" Then
                        Table_Reg.Show()
                        Me.Close()
                    End If
                ElseIf RowTITLE = "SPECIFICATION" Then
                    Call Show_Spec(DEV_SHOW.STYLE, SP)
                End If

                ' Regulators leave here, so the Specification check below the Select never runs a
                ' second time for them.
                Exit Sub

        End Select

        ' For every kind except regulators, only the Specification row reacts. Show_Spec receives
        ' the component kind and the cell text.
        If RowTITLE = "SPECIFICATION" Then Call Show_Spec(DEV_SHOW.STYLE, SP)

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Loads a gas mixture from a file and lists one row per component with its share, in a fixed
    ''' component order. If the load fails, the grid keeps its renamed headers and shows no rows.
    ''' </summary>
    Public Sub Make_Gas_Prop_Grid()
        Dim J As Short
        Dim SD As String
        Dim SI As String
        Dim T1 As String
        Dim PUS, UG, TS As String
        TS = ""
        PUS = ""
        UG = ""

        ' X holds 24 values, indexes 0 to 23. The rows below use them strictly in order, Methane
        ' at 0 through Other at 23, so this row order must match the order in which Get_GP fills
        ' X.
        Dim X(23) As Single
        Dim SG, CO2, HV, FT3_CF As Single
        Dim DPT As Short

        T1 = "     "
        J = 0

        ' In this builder DEV_SHOW.PUS holds the mixture's file name: it is joined to FILE_PATH
        ' for loading and also shown in the caption.
        PUS = DEV_SHOW.PUS
        Me.Text = "Gas Properties Data - " & PUS & "..."

        With GRD
            ' The headers set by Make_Grid are renamed here because this table lists components
            ' and percentages instead of items and values.
            .Columns(0).HeaderText = "Component..."
            .Columns(1).HeaderText = "Value (%)..."
            .Columns(1).MinimumWidth = 247

            ' Only X is used from the values Get_GP returns. A False result skips every row below.
            If Get_GP(0, FILE_PATH & PUS, X, SG, TS, CO2, UG, HV, DPT, FT3_CF, 0) Then
                SD = "Methane (CH4)"
                ' A zero share leaves the cell blank instead of showing 0. A non-zero share is
                ' shown through MakeStr with no fixed format.
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Ethylene (C2H4)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Ethane (C2H6)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Propane (C3H8)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "I-Butane (iC4H10)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "N-Butane (nC4H10)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "I-Pentane (iC5H12)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "N-Pentane (nC5H12)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Hexane (C6H14)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Heptane (C7H16)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Octane (C8H18)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Nonane (C9H20)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Decane (C10H22)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Air (N2+O2)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Water (H2O)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Argon (Ar)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Carbon Monoxide (CO)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Carbon Dioxide (CO2)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Hydrogen Sulfide (H2S)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Helium (He)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Hydrogen (H2)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Nitrogen (N2)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Oxygen (O2)"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

                SD = "Other"
                If X(J) Then SI = MakeStr(X(J)) Else SI = ""

                .RowCount = J + 1
                .Rows(J).Cells(0).Value = SD & T1
                .Rows(J).Cells(1).Value = SI & T1
                J = J + 1

            End If
        End With
    End Sub

    Private Sub GRD_DoubleClick_rev1(sender As Object, e As EventArgs)
        Dim RowTITLE As String
        If GRD.CurrentCell Is Nothing Then Exit Sub
        Dim R As Short = GRD.CurrentCell.RowIndex

        Select Case DEV_SHOW.STYLE
            Case TIDX_REG
            Case Else
                Exit Sub
        End Select

        With GRD
            On Error Resume Next
            RowTITLE = MakeStr(.Rows(R).Cells(0).Value)

            If Strings.Left(UCase(RowTITLE), 12) = "SIZING TABLE" Then
                RowTITLE = MakeStr(.Rows(R).Cells(1).Value)
                TABLE_REG_FILE = RowTITLE
                If TABLE_REG_FILE <> "" Then
                    Table_Reg.Show()
                    Me.Close()
                End If
            Else
                RowTITLE = MakeStr(.Rows(R).Cells(0).Value)
                If UCase(RowTITLE) = "SPECIFICATION" Then
                    RowTITLE = MakeStr(.Rows(R).Cells(1).Value)
                    Call Show_Spec(DEV_SHOW.STYLE, RowTITLE)
                End If

            End If

            On Error GoTo 0

        End With
    End Sub
End Class
