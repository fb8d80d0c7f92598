Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Math
Imports System.Drawing.Printing

Partial Friend Class CalcRegRlf2Cut
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Prints the two-stage regulator station standard report in a single print-page event by
	''' walking the form's controls from top to bottom and handing each label and value to shared
	''' print helpers. Those helpers share a vertical cursor, PRINT_Y, which this routine also
	''' advances by PRINT_LSPACE to leave blank lines between groups. The operating mode read from
	''' LST_MODE decides each regulator's printed status, which downstream flow the comments name,
	''' and which regulator flow equation is cited. The list indexes of the regulators and relief
	''' valves are reused to look up their reference and description text in REG and RLF. Any
	''' runtime error goes to a Retry/Cancel prompt, and every path ends at a cleanup block that
	''' stops further pages and reports the outcome through PRINT_SUCCESS.
	''' </summary>
	Private Sub Print_Calc_Standard(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
		' APP_CANCEL is shared state that the error handler sets to -1 and the end of the routine
		' reads, so it is cleared first to keep a value from an earlier run from turning this
		' print into a cancel.
		APP_CANCEL = 0
		' Outcome code passed to Do_Print_Msg at the end: 0 on normal completion, -2 when
		' APP_CANCEL is -1 after printing, -3 when the user chooses Cancel at the error prompt.
		Dim PRINT_SUCCESS As Short = 0
		' Flag structure for Print_Base_Props; every field is assigned just before that call,
		' since the local structure is passed whole.
		Dim BSP As BASE_PROP_OK
		' Fixed at 1 and never changed, so the schematic is always printed.
		Dim PRINT_SCHEMATIC As Short = 1
		' Mode number taken from the LST_MODE item data rather than its text; the Select Case
		' blocks below branch on the values 0 to 7.
		Dim Local_MODE As Short
		Dim Temp_MSG1 As String
		Dim PR_UNITS As String
		Dim I, J, K, L As Short
		' The page number, passed to every print helper, which counts it up on each new page; only
		' the final Do_Print_Prgm call receives it negated.
		Dim PAGE_NO As Short = 1
		
		' Shared flag cleared before the title and project helpers run.
		SKIP_DATE = 0
		
		' Kept in a shared field so the helpers, and the cleanup block that sets HasMorePages, all
		' work on the same page event.
		PRINT_EVENT = e
		
		' From here on any runtime error jumps to ERR_HANDLER, where Retry re-runs the failing
		' statement and Cancel goes to ERR_TRAP.
		On Error GoTo ERR_HANDLER
		
		' Runs before anything is drawn, so the layout the helpers below rely on is measured from
		' this page event.
		Calc_Line_Height(PRINT_EVENT)
		
		Do_Print_Title("Regulator & Relief Valve System - 2 Stage - Standard Report", LOCAL_TITLE, PAGE_NO)
		Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)
		
        Do_Print_Filename(FILENAME, PAGE_NO)

        If PRINT_SCHEMATIC Then Me.Print_Schematic(0, PAGE_NO)
		
		Do_Print_Section_Title("General Data...", PAGE_NO, 0)
		' PRINT_Y is the shared vertical cursor; adding PRINT_LSPACE without printing leaves one
		' blank line.
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("Station Identification", DAT_STA_ID.Text, PAGE_NO, 0)
		Do_One_Line("Station Description", DAT_STA_DESC.Text, PAGE_NO, 0)
		Do_One_Line("District Identification", DAT_DIST_ID.Text, PAGE_NO, 0)
		Do_One_Line("Legal Description", DAT_LEGAL.Text, PAGE_NO, 0)
		Do_One_Line("Location", DAT_LOC.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("Review Date", DAT_REV_DATE.Text, PAGE_NO, 0)
		Do_One_Line("Reviewed By", DAT_REV_BY.Text, PAGE_NO, 0)
		Do_One_Line("Previous Review Date", DAT_PREV_REV.Text, PAGE_NO, 0)
		Do_One_Line("Next Review Date", DAT_NEXT_REV.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
        ' Read once and reused for both regulator status lines, the flow-rate comment and the
        ' regulator equation references.
        Local_MODE = Get_List_Itemdata(LST_MODE)
        Do_Print_Notes("Operating Mode: " & LST_MODE.Text, 0, PAGE_NO, 0)

        Do_Print_Section_Title("First Stage >> Supply Piping 1 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		' The fallback message is passed in, so each piping section can report its own empty
		' component list.
		Do_Print_Comp_List(COMP_SUP1, "Components...", "No Components Are Defined For The 1st Supply Piping.", 0, "", 1, PAGE_NO)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("  Pipe Efficiency", DAT_EFF_SUP1.Text & " " & UNIT_LST_EUS_SUP1.Text, PAGE_NO, 0)
        Do_One_Line("  Pipe Flow Equation", DAT_LST_EQN_SUP1.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		' Only the supply elevation is printed; the comments section states that it is used for
		' all piping and regulators.
		Do_Print_Patm(GP.PATM_METHOD, LBL_ELEV_SUP1.Text, DAT_ELEV_SUP1.Text, UNIT_LST_ZUS_SUP1.Text, PAGE_NO)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Flow Conditions...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Minimum Inlet Pressure", DAT_MINP_SUP1.Text & " " & UNITS_PUS_SUP1.Text, PAGE_NO, 0)
        Do_One_Line("  Maximum Inlet Pressure", DAT_MAXP_SUP1.Text & " " & UNIT_LST_PUS_SUP1.Text, PAGE_NO, 0)
		
        Do_One_Line("  Average Flowing Temperature", DAT_TEMP_SUP1.Text & " " & UNIT_LST_TUS_SUP1.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		' Calculated values are printed exactly as the text boxes hold them, with no unit label
		' appended.
		Do_One_Line("  Inlet Pressure", DAT_INP_SUP1.Text, PAGE_NO, 0)
		Do_One_Line("  Outlet Pressure", DAT_OUTP_SUP1.Text, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_SUP1.Text, PAGE_NO, 0)
		
        Do_One_Line("  Maximum Velocity", DAT_MAXVEL_SUP1.Text & " " & UNIT_LST_VELUS.Text, PAGE_NO, 0)
		
        Do_Print_Section_Title("First Stage >> Regulator 1 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Regulator Data...", 0, PAGE_NO, 0)
		
        Do_One_Line("  Regulator Size/Type Code", DAT_LST_REG1.Text, PAGE_NO, 0)
		Do_One_Line("  Controlling Valve Factor", DAT_CFACT_REG1.Text, PAGE_NO, 0)
		Do_One_Line("  Wide-Open Valve Factor", DAT_WFACT_REG1.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("  Set Pressure", DAT_SETP_REG1.Text & " " & UNIT_LST_PUS_REG1.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_REG1.Text, PAGE_NO, 0)
		Do_One_Line("  Outlet Pressure", DAT_OUTP_REG1.Text, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_REG1.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
        ' Regulator 1 is reported as failed wide-open in modes 0, 1, 3, 6 and 7. For example, mode
        ' 3 prints regulator 1 as Failed Wide-Open while the regulator 2 block prints Normal
        ' Controlling; mode 4 gives the reverse.
        Select Case Local_MODE
            Case 0, 1, 3, 6, 7 : Temp_MSG1 = "Failed Wide-Open"
            Case Else : Temp_MSG1 = "Normal Controlling"
        End Select

        Do_One_Line("Operating Status", Temp_MSG1, PAGE_NO, 0)

        Do_Print_Section_Title("First Stage >> Intermediate Piping 1 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Comp_List(COMP_INT1, "Components...", "No Components Are Defined For The 1st Intermediate Piping.", 0, "", 1, PAGE_NO)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
        Do_One_Line("  Pipe Efficiency", DAT_EFF_INT1.Text & " " & UNITS_EUS_INT1.Text, PAGE_NO, 0)
		Do_One_Line("  Pipe Flow Equation", DAT_LST_EQN_INT1.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_INT1.Text, PAGE_NO, 0)
		Do_One_Line("  Outlet Pressure", DAT_OUTP_INT1.Text, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_INT1.Text, PAGE_NO, 0)
		Do_One_Line("  Maximum Velocity", DAT_MAXVEL_INT1.Text, PAGE_NO, 0)
		
        Do_Print_Section_Title("First Stage >> Relief Valve 1 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Relief Valve Data...", 0, PAGE_NO, 0)
		
        Do_One_Line("  Relief Valve Size/Type Code", DAT_LST_RLF1.Text, PAGE_NO, 0)
		
		' The unit is appended only while its unit list is enabled, so a sizing factor without
		' units prints as a bare number.
		If UNIT_LST_AUS_RLF1.Enabled Then
			Do_One_Line("  Sizing Factor", DAT_FACTOR_RLF1.Text & " " & UNIT_LST_AUS_RLF1.Text, PAGE_NO, 0)
		Else
            Do_One_Line("  Sizing Factor", DAT_FACTOR_RLF1.Text, PAGE_NO, 0)
        End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
        Do_One_Line("  Set Pressure", DAT_SETP_RLF1.Text & " " & UNIT_LST_PUS_RLF1.Text, PAGE_NO, 0)
        Do_One_Line("  Minimum Build-Up Pressure", DAT_BUILD_RLF1.Text & " " & UNITS_BUILD_RLF1.Text, PAGE_NO, 0)
        ' CVal turns the list text into a number, and Format with "0" prints it with no decimals,
        ' so a value of 1.6 would print as 2.
        Do_One_Line("  Number Of Valves", Format(CVal(DAT_LST_NO_RLF1.Text), "0"), PAGE_NO, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_RLF1.Text, PAGE_NO, 0)
		Do_One_Line("  Outlet Pressure", DAT_OUTP_RLF1.Text, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_RLF1.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		' The relief valve status text is whatever the form currently shows in DAT_OP_RLF1.
		Do_Print_Notes("Operating Status: " & DAT_OP_RLF1.Text, 0, PAGE_NO, 0)
		
		Do_Print_Section_Title("First Stage >> Stack Piping 1 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Comp_List(COMP_STK1, "Components...", "No Components Are Defined For The 1st Stack Piping.", 0, "", 1, PAGE_NO)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("  Pipe Efficiency", DAT_EFF_STK1.Text & " " & UNITS_EUS_STK1.Text, PAGE_NO, 0)
		Do_One_Line("  Pipe Flow Equation", DAT_LST_EQN_STK1.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_STK1.Text, PAGE_NO, 0)
		
		If CK_ATMP_STK1.CheckState Then
			Temp_MSG1 = " (Set To Atmospheric Pressure)"
		Else
			Temp_MSG1 = ""
		End If
		
		Do_One_Line("  Outlet Pressure", DAT_OUTP_STK1.Text & Temp_MSG1, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_STK1.Text, PAGE_NO, 0)
		Do_One_Line("  Maximum Velocity", DAT_MAXVEL_STK1.Text, PAGE_NO, 0)
		
		' Supply 2 prints no efficiency or flow-equation lines; the references section cites the
		' Intermediate 1 equation for Supply 2.
		Do_Print_Section_Title("Second Stage >> Supply Piping 2 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Comp_List(COMP_SUP2, "Components...", "No Components Are Defined For The 2nd Supply Piping.", 0, "", 1, PAGE_NO)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_SUP2.Text, PAGE_NO, 0)
		Do_One_Line("  Outlet Pressure", DAT_OUTP_SUP2.Text, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_SUP2.Text, PAGE_NO, 0)
		Do_One_Line("  Maximum Velocity", DAT_MAXVEL_SUP2.Text, PAGE_NO, 0)
		
		Do_Print_Section_Title("Second Stage >> Regulator 2 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Regulator Data...", 0, PAGE_NO, 0)
		
        Do_One_Line("  Regulator Size/Type Code", DAT_LST_REG2.Text, PAGE_NO, 0)
		Do_One_Line("  Controlling Valve Factor", DAT_CFACT_REG2.Text, PAGE_NO, 0)
		Do_One_Line("  Wide-Open Valve Factor", DAT_WFACT_REG2.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("  Set Pressure", DAT_SETP_REG2.Text & " " & UNIT_LST_PUS_REG2.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_REG2.Text, PAGE_NO, 0)
		Do_One_Line("  Outlet Pressure", DAT_OUTP_REG2.Text, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_REG2.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
        ' Regulator 2 uses its own mode set (0, 1, 4, 6, 7), which differs from regulator 1's set
        ' only in 3 and 4, so modes 2 and 5 leave both regulators controlling.
        Select Case Local_MODE
			Case 0, 1, 4, 6, 7 : Temp_MSG1 = "Failed Wide-Open"
			Case Else : Temp_MSG1 = "Normal Controlling"
		End Select
		
        Do_One_Line("Operating Status", Temp_MSG1, PAGE_NO, 0)
		
        Do_Print_Section_Title("Second Stage >> Intermediate Piping 2 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Comp_List(COMP_INT2, "Components...", "No Components Are Defined For The 2nd Intermediate Piping.", 0, "", 1, PAGE_NO)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
        Do_One_Line("  Pipe Efficiency", DAT_EFF_INT2.Text & " " & UNITS_EFF_INT2.Text, PAGE_NO, 0)
		Do_One_Line("  Pipe Flow Equation", DAT_LST_EQN_INT2.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_INT2.Text, PAGE_NO, 0)
		Do_One_Line("  Outlet Pressure", DAT_OUTP_INT2.Text, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_INT2.Text, PAGE_NO, 0)
		Do_One_Line("  Maximum Velocity", DAT_MAXVEL_INT2.Text, PAGE_NO, 0)
		
        Do_Print_Section_Title("Second Stage >> Relief Valve 2 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Relief Valve Data...", 0, PAGE_NO, 0)
		
        Do_One_Line("  Relief Valve Size/Type Code", DAT_LST_RLF2.Text, PAGE_NO, 0)
		
		If UNIT_LST_AUS_RLF2.Enabled Then
			Do_One_Line("  Sizing Factor", DAT_FACT_RLF2.Text & " " & UNIT_LST_AUS_RLF2.Text, PAGE_NO, 0)
		Else
            Do_One_Line("  Sizing Factor", DAT_FACT_RLF2.Text, PAGE_NO, 0)
        End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("  Set Pressure", DAT_SETP_RLF2.Text & " " & UNIT_LST_PUS_RLF2.Text, PAGE_NO, 0)
        Do_One_Line("  Minimum Build-Up Pressure", DAT_BUILD_RLF2.Text & " " & UNITS_BUILD_RLF2.Text, PAGE_NO, 0)
        Do_One_Line("  Number Of Valves", Format(CVal(DAT_LST_NO_RLF2.Text), "0"), PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_RLF2.Text, PAGE_NO, 0)
		Do_One_Line("  Outlet Pressure", DAT_OUTP_RLF2.Text, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_RLF2.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Operating Status: " & DAT_OP_RLF2.Text, 0, PAGE_NO, 0)
		
        ' Stack 2 also prints no efficiency or equation lines; the comments and references say the
        ' Stack 1 values apply to it.
        Do_Print_Section_Title("Second Stage >> Stack Piping 2 Data/Results...", PAGE_NO, 1)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Comp_List(COMP_STK2, "Components...", "No Components Are Defined For The 2nd Stack Piping.", 0, "", 1, PAGE_NO)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_STK2.Text, PAGE_NO, 0)
		
		If CK_ATMP_STK2.CheckState Then
			Temp_MSG1 = " (Set To Atmospheric Pressure)"
		Else
			Temp_MSG1 = ""
		End If
		
		Do_One_Line("  Outlet Pressure", DAT_OUTP_STK2.Text & Temp_MSG1, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_STK2.Text, PAGE_NO, 0)
		Do_One_Line("  Maximum Velocity", DAT_MAXVEL_STK2.Text, PAGE_NO, 0)
		
        ' The outlet piping prints no efficiency or equation lines; the Intermediate 2 values are
        ' stated to apply to it.
        Do_Print_Section_Title("Outlet Piping Data...", PAGE_NO, 1)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Comp_List(COMP_OUTLET, "Components...", "No Components Are Defined For The Outlet Piping.", 0, "", 1, PAGE_NO)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

		Do_Print_Notes("Downstream Flow Rates...", 0, PAGE_NO, 0)
		
        ' Both downstream flows are printed, but the comments section names only one of them as
        ' used, depending on the mode.
        Do_One_Line("  Minimum Flow Rate", DAT_MINQ_DOWN.Text & " " & UNIT_LST_QUS.Text, PAGE_NO, 0)
        Do_One_Line("  Maximum Flow Rate", DAT_MAXQ_DOWN.Text & " " & UNITS_QUS_OUT.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Inlet Pressure", DAT_INP_DOWN.Text, PAGE_NO, 0)
		Do_One_Line("  Outlet Pressure", DAT_OUTP_DOWN.Text, PAGE_NO, 0)
		Do_One_Line("  Flow Rate", DAT_Q_DOWN.Text, PAGE_NO, 0)
		Do_One_Line("  Maximum Velocity", DAT_MAXVEL_DOWN.Text, PAGE_NO, 0)
		
        Do_Print_Section_Title("Compliance Data...", PAGE_NO, 1)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Regulatory Code: " & LST_CODE.Text, 0, PAGE_NO, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Capacity Comparison...", 0, PAGE_NO, 0)
		
		' Capacity lines appear only for enabled labels. Regulator 1 prints beside relief valve 1
		' when that label is enabled and alone otherwise. Regulator 2 prints only when both of its
		' labels are enabled.
		If LBL_REG1.Enabled Then
			If LBL_RLFV1.Enabled Then
                Do_Two_Line("  " & Get_Print_Lbl(LBL_REG1.Text), DAT_REG1.Text, Get_Print_Lbl(LBL_RLFV1.Text), DAT_RLFV1.Text, PAGE_NO)
            Else
                Do_One_Line("  " & Get_Print_Lbl(LBL_REG1.Text) & " ", DAT_REG1.Text, PAGE_NO, 0)
            End If
		End If
		
		If LBL_REG2.Enabled Then
			If LBL_RLFV2.Enabled Then
                Do_Two_Line("  " & Get_Print_Lbl(LBL_REG2.Text), DAT_REG2.Text, Get_Print_Lbl(LBL_RLFV2.Text), DAT_RLFV2.Text, PAGE_NO)
            End If
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Pressure Comparison...", 0, PAGE_NO, 0)
		
		Do_One_Line("  Upstream (First Cut Supply) Piping:", "", PAGE_NO, 0)
        ' PR_UNITS is rebuilt for each of the five piping blocks from its own unit control, with a
        ' leading space so it can be appended to the value; the percent lines take no unit.
        PR_UNITS = " " & UNITS_1.Text
		
		Do_One_Line("    MAOP", DAT_UP_SUP1.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Maximum Allowable Value", DAT_UP1_MAXA.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Maximum Calculated Value", DAT_UP1_MAXC.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Percent (%) Of MAOP", DAT_UP1_MAOP.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("  Intermediate (First Cut) Piping:", "", PAGE_NO, 0)
        PR_UNITS = " " & UNITS_2.Text
		
		Do_One_Line("    MAOP", DAT_INT1.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Maximum Allowable Value", DAT_INT1_MAXA.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Maximum Calculated Value", DAT_INT1_MAXC.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Percent (%) Of MAOP", DAT_INT1_MAOP.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("  Upstream (Second Cut Supply) Piping:", "", PAGE_NO, 0)
        PR_UNITS = " " & UNITS_3.Text
		
		Do_One_Line("    MAOP", DAT_UP_SUP2.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Maximum Allowable Value", DAT_UP2_MAXA.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Maximum Calculated Value", DAT_UP2_MAXC.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Percent (%) Of MAOP", DAT_UP2_MAOP.Text, PAGE_NO, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("  Intermediate (Second Cut) Piping:", "", PAGE_NO, 0)
        PR_UNITS = " " & UNITS_4.Text
		
		Do_One_Line("    MAOP", DAT_INT2.Text & PR_UNITS, PAGE_NO, 0)
        Do_One_Line("    Maximum Allowable Value", DAT_INT2_MAXA.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Maximum Calculated Value", DAT_INT2_MAXC.Text & PR_UNITS, PAGE_NO, 0)
		Do_One_Line("    Percent (%) Of MAOP", DAT_INT2_MAOP.Text, PAGE_NO, 0)
		
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_One_Line("  Outlet Piping:", "", PAGE_NO, 0)
        PR_UNITS = " " & UNITS_5.Text

        Do_One_Line("    MAOP", DAT_OUTLET.Text & PR_UNITS, PAGE_NO, 0)
        Do_One_Line("    Maximum Allowable Value", DAT_OUT_MAXA.Text & PR_UNITS, PAGE_NO, 0)
        Do_One_Line("    Maximum Calculated Value", DAT_OUT_MAXC.Text & PR_UNITS, PAGE_NO, 0)
        Do_One_Line("    Percent (%) Of MAOP", DAT_OUT_MAOP.Text, PAGE_NO, 0)

        ' Each BSP field is a flag for Print_Base_Props. HV, ZF and Z_METHOD are set to 0 and all
        ' the others to 1.
        BSP.PB = 1
		BSP.TB = 1
		BSP.V = 1
		BSP.SG = 1
		BSP.CPCV = 1
		BSP.HV = 0
		BSP.PRP = 1
		BSP.PATM = 1
		BSP.PATM_METHOD = 1
        BSP.ZF = 0
		BSP.Z_METHOD = 0

        ' The global gas properties GP are printed together with the shared PATM and ZF values,
        ' under the flags set above.
        Print_Base_Props(GP, BSP, PATM, ZF, PAGE_NO, 1)

        Do_Print_Notes_Title(PAGE_NO)
		
		' The calculation assumptions are printed only once CALC_DONE is set, so a report printed
		' before calculating omits them.
		If CALC_DONE Then
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			
			Do_Print_Notes("Comments:", 0, PAGE_NO, 0)
			Do_Print_Notes("The Supply Elevation is used for all piping and regulators.", 0.1, PAGE_NO, 0)
            Do_Print_Notes("The Supply Flowing temperature is used for all piping.", 0.1, PAGE_NO, 0)
            Do_Print_Notes("The First Stage Stack Efficiency and Flow Equation are used for the Second Stage Stack piping.", 0.1, PAGE_NO, 0)
            Do_Print_Notes("The Second Stage Intermediate Efficiency and Flow Equation are used for the Outlet piping.", 0.1, PAGE_NO, 0)
			Do_Print_Notes("The Relief Valve Set Pressure is assumed to be sensed at the relief valve inlet.", 0.1, PAGE_NO, 0)
			
			' Uses the same mode set as regulator 1's status: modes where regulator 1 is failed
			' wide-open name the minimum downstream flow, and all others name the maximum.
			Select Case Local_MODE
				Case 0, 1, 3, 6, 7
					Temp_MSG1 = "The Minimum Downstream Flow Rate was used in the calculations."
				Case Else
					Temp_MSG1 = "The Maximum Downstream Flow Rate was used in the calculations."
			End Select
			
			Do_Print_Notes(Temp_MSG1, 0.1, PAGE_NO, 0)
			
			Do_Print_Notes("The Downstream Flow Rate is applied at the downstream end of the Downstream piping.", 0.1, PAGE_NO, 0)
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("References:", 0, PAGE_NO, 0)
		
		Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PAGE_NO, 0)
		Do_Print_Notes("Supply 1 Pipe Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(DAT_LST_EQN_SUP1)), 0.1, PAGE_NO, 0)
		Do_Print_Notes("Intermediate 1 & Supply 2 Pipe Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(DAT_LST_EQN_INT1)), 0.1, PAGE_NO, 0)
		Do_Print_Notes("Stack 1 & 2 Pipe Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(DAT_LST_EQN_STK1)), 0.1, PAGE_NO, 0)
        Do_Print_Notes("Intermediate 2 & Outlet Pipe Flow Equation - " & Get_Pipe_Eq_Ref(Get_List_Itemdata(DAT_LST_EQN_INT2)), 0.1, PAGE_NO, 0)

        I = Get_List_Itemdata(DAT_LST_REG1)

        ' Modes 2, 4 and 5 are exactly those in which regulator 1 was printed as Normal
        ' Controlling, so they cite the controlling equation EQ_C. Modes 0, 1, 3, 6 and 7 cite
        ' the wide-open equation EQ_F.
        Select Case Local_MODE
			Case 2, 4, 5 : Temp_MSG1 = Get_Reg_Eq_Ref(REG(I).EQ_C)
			Case 0, 1, 3, 6, 7 : Temp_MSG1 = Get_Reg_Eq_Ref(REG(I).EQ_F)
		End Select
		
		Do_Print_Notes("Regulator 1 Flow - " & Temp_MSG1, 0.1, PAGE_NO, 0)
		
		' L is the relief valve 1 list item data; it selects the equation reference now and the
		' RLF entry later.
		L = Get_List_Itemdata(DAT_LST_RLF1)
		
		Do_Print_Notes("Relief Valve 1 Flow - " & Get_Rlf_Eq_Ref(L), 0.1, PAGE_NO, 0)
		
		J = Get_List_Itemdata(DAT_LST_REG2)
		
		' Modes 2, 3 and 5 are those in which regulator 2 was printed as Normal Controlling, so
		' they cite EQ_C; modes 0, 1, 4, 6 and 7 cite EQ_F.
		Select Case Local_MODE
			Case 2, 3, 5 : Temp_MSG1 = Get_Reg_Eq_Ref(REG(J).EQ_C)
			Case 0, 1, 4, 6, 7 : Temp_MSG1 = Get_Reg_Eq_Ref(REG(J).EQ_F)
		End Select
		
		Do_Print_Notes("Regulator 2 Flow - " & Temp_MSG1, 0.1, PAGE_NO, 0)
		
		K = Get_List_Itemdata(DAT_LST_RLF2)
		
		Do_Print_Notes("Relief Valve 2 Flow - " & Get_Rlf_Eq_Ref(K), 0.1, PAGE_NO, 0)
		
		' A zero index skips the lookup. A nonzero one reads REF through MakeStr, and the line is
		' printed only when the resulting text is not blank.
		If I Then
			Temp_MSG1 = MakeStr(REG(I).REF)
			
			If Temp_MSG1 <> "" Then
                Do_Print_Notes("First Stage Regulator Data - " & Temp_MSG1, 0.1, PAGE_NO, 0)
			End If
		End If
		
		If L Then
			Temp_MSG1 = MakeStr(RLF(L).REF)
			
			If Temp_MSG1 <> "" Then
                Do_Print_Notes("First Stage Relief Valve Data - " & Temp_MSG1, 0.1, PAGE_NO, 0)
			End If
		End If
		
		If J Then
			Temp_MSG1 = MakeStr(REG(J).REF)
			
			If Temp_MSG1 <> "" Then
                Do_Print_Notes("Second Stage Regulator Data - " & Temp_MSG1, 0.1, PAGE_NO, 0)
			End If
		End If
		
		If K Then
			Temp_MSG1 = MakeStr(RLF(K).REF)
			
			If Temp_MSG1 <> "" Then
                Do_Print_Notes("Second Stage Relief Valve Data - " & Temp_MSG1, 0.1, PAGE_NO, 0)
			End If
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
        Do_Print_Notes("Calculation Notes:", 0, PAGE_NO, 0)
		
        ' Descriptions follow the same zero-index and blank-text checks as the references, but
        ' each adds a blank line before it prints.
        If I Then
            Temp_MSG1 = MakeStr(REG(I).DESC)

            If Temp_MSG1 <> "" Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("First Stage Regulator Description - " & Temp_MSG1, 0.1, PAGE_NO, 0)
            End If
        End If

        If L Then
            Temp_MSG1 = MakeStr(RLF(L).DESC)

            If Temp_MSG1 <> "" Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("First Stage Relief Valve Description - " & Temp_MSG1, 0.1, PAGE_NO, 0)
            End If
        End If

        If J Then
            Temp_MSG1 = MakeStr(REG(J).DESC)

            If Temp_MSG1 <> "" Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Second Stage Regulator Description - " & Temp_MSG1, 0.1, PAGE_NO, 0)
            End If
        End If

        If K Then
            Temp_MSG1 = MakeStr(RLF(K).DESC)

            If Temp_MSG1 <> "" Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Second Stage Relief Valve Description - " & Temp_MSG1, 0.1, PAGE_NO, 0)
            End If
        End If

		' The user's own notes always come last, after the generated comments, references and
		' descriptions.
		Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)
		
		' Called with the landscape flag negated, which is -1 here.
		Call Do_Print_Prgm(-PAGE_NO)
		
		' Lets queued window messages run before APP_CANCEL is read, so any change they make to it
		' is seen by the check below.
		System.Windows.Forms.Application.DoEvents()
		
		' A cancel seen after printing reports -2; otherwise PRINT_SUCCESS stays 0.
		If APP_CANCEL = -1 Then
			PRINT_SUCCESS = -2
		Else
		End If
		
' Reached by falling through after a normal print or by Resume from the handler's Cancel path;
' both paths run the same cleanup.
ERR_TRAP: 
		
		' Setting HasMorePages to False ends the print job after this single page event, whatever
		' the outcome.
		PRINT_EVENT.HasMorePages = False
		SetPrint.Close()
		
		' Turns off the error handler, so a failure during cleanup is not routed back to the retry
		' prompt.
		On Error GoTo 0
		
		Call Set_App_Wait(0)
		' Reports 0, -2 or -3 according to how printing ended.
		Call Do_Print_Msg(PRINT_SUCCESS)
		Exit Sub

ERR_HANDLER:
        ' Cancel marks the job as cancelled with code -3 and jumps to the cleanup block; Retry
        ' falls through to the plain Resume.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            PRINT_SUCCESS = -3
            Resume ERR_TRAP
        End If
        ' Re-runs the statement that raised the error, so the prompt repeats until that statement
        ' succeeds or the user chooses Cancel.
        Resume

    End Sub

End Class
