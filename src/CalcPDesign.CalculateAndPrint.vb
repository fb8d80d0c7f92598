Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Partial Friend Class CalcPDesign
    Inherits System.Windows.Forms.Form
    ' ********************************************************************************
    ' *                                                                              *
    ' *    This form sets up the Design Formula calculation for plastic pipe.        *
    ' *                                                                              *
    ' ********************************************************************************

    ''' <summary>
    ''' Reconfigures the inputs for the method chosen in LST_METHOD: labels, list contents, editable
    ''' or fixed drop-downs, and which fields and buttons are shown. When the kind of value in
    ''' DAT_LST_OD stays the same (diameter to diameter, or ratio to ratio), the previous entry is
    ''' carried over.
    ''' </summary>
    Private Sub LST_METHOD_SelectedIndexChanged_REV1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim TEMP_DUS As String
        ' TEMP_DUSI records what the old DAT_LST_OD entry was: 0 for a diameter, 1 for a dimension
        ' ratio.
        Dim TEMP_DUSI, CALC_ITEM As Short


        ' Saved before the branches below rebuild DAT_LST_OD, so the old entry can be restored
        ' afterwards.
        TEMP_DUS = FNCT_APP.MakeStr(DAT_LST_OD.Text)

        ' Store Typical Values

        If Strings.Left(UCase(CALC_LBL_OD.Text), 1) = "O" Then
            ' A label starting with "O" ("Outside Diameter:") means the saved text is a diameter.
            ' Example: going from method 0 to method 1 leaves TEMP_DUSI at 0, so the DR list falls
            ' back to "11" rather than taking a diameter.
            TEMP_DUSI = 0
        Else
            TEMP_DUSI = 1
        End If

        ' Clear Calculate Flag

        CALC_OK = False
        ' Item data keeps each branch tied to a method number even if the list order differs.
        CALC_ITEM = FNCT_LIST.Get_List_Itemdata(LST_METHOD)

        ' Do List Processing

        CMD_SEL_PIPE.Visible = True
        ' Both pipe buttons are shown by default. Only the dimension-ratio branches (1, 7, 2 and
        ' 4) hide them again.
        CMD_INFO.Visible = True

        ' Each branch sets the labels, fills DAT_LST_OD and DAT_LST_DF, sets field visibility, and
        ' stores a SET_SELECT_STYLE value.
        Select Case CALC_ITEM

            ' Diameter-plus-thickness layout. The old entry is restored only if it was a diameter.
            ' Otherwise the rebuilt list keeps whatever it holds.
            Case 0, 6
                CALC_LBL_OD.Text = "Outside Diameter:"

                Call FNCT_LIST.Make_List_Prop(DAT_LST_OD, "PIPE", -1)

                If TEMP_DUSI = 0 Then
                    Call FNCT_LIST.Set_List(DAT_LST_OD, TEMP_DUS)
                End If

                UNIT_LST_DUS.Visible = True
                CALC_LBL_THICK.Visible = True
                DAT_THICK.Visible = True
                UNITS_THICK.Visible = True

                LBL_TSF.Visible = False
                DAT_LST_TSF.Visible = False

                LBL_DF.Text = "Design Factor:"
                DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDownList
                TT.SetToolTip(DAT_LST_DF, "Select An Item From The List")

                ' Method 0 and method 6 share this layout and differ only in the argument given to
                ' Make_List_DF_DOT (1 or 3).
                If CALC_ITEM = 0 Then
                    Call Make_List_DF_DOT(1)
                Else
                    Call Make_List_DF_DOT(3)
                End If

                ' DropDownList style limits the user to listed factors, so the first one is
                ' selected as the default.
                DAT_LST_DF.SelectedIndex = 0

                CALC_LBL_HDS.Text = "Hydrostatic Design Basis:"
                SET_SELECT_STYLE = 11

            ' Dimension-ratio layout. The ratio D/T takes the place of separate diameter and
            ' thickness, so the thickness controls are hidden.
            Case 1, 7
                CALC_LBL_OD.Text = "Dimension Ratio:"

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_OD, "DR", -1)

                If TEMP_DUSI = 1 Then
                    Call FNCT_LIST.Set_List(DAT_LST_OD, TEMP_DUS)
                Else
                    Call FNCT_LIST.Set_List(DAT_LST_OD, "11")
                End If

                UNIT_LST_DUS.Visible = False
                CALC_LBL_THICK.Visible = False
                DAT_THICK.Visible = False
                UNITS_THICK.Visible = False

                LBL_TSF.Visible = False
                DAT_LST_TSF.Visible = False

                LBL_DF.Text = "Design Factor:"
                DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDownList
                TT.SetToolTip(DAT_LST_DF, "Select An Item From The List")

                ' As in the diameter layout, method 1 builds design-factor list 1 and method 7
                ' builds list 3.
                If CALC_ITEM = 1 Then
                    Call Make_List_DF_DOT(1)
                Else
                    Call Make_List_DF_DOT(3)
                End If

                DAT_LST_DF.SelectedIndex = 0

                CALC_LBL_HDS.Text = "Hydrostatic Design Basis:"
                SET_SELECT_STYLE = 11

                ' Hidden because this layout takes no pipe size.
                CMD_SEL_PIPE.Visible = False
                CMD_INFO.Visible = False

            ' PPI layout: a dimension ratio plus a temperature factor and an environmental factor,
            ' each defaulting to "1.0". The stress field is relabelled "Hydrostatic Design
            ' Stress".
            Case 2
                CALC_LBL_OD.Text = "Dimension Ratio:"

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_OD, "DR", -1)

                If TEMP_DUSI = 1 Then
                    Call FNCT_LIST.Set_List(DAT_LST_OD, TEMP_DUS)
                Else
                    Call FNCT_LIST.Set_List(DAT_LST_OD, "11")
                End If

                UNIT_LST_DUS.Visible = False
                CALC_LBL_THICK.Visible = False
                DAT_THICK.Visible = False
                UNITS_THICK.Visible = False

                LBL_TSF.Visible = True
                DAT_LST_TSF.Visible = True

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_TSF, "PPI_FT", -1)
                Call FNCT_LIST.Set_List(DAT_LST_TSF, "1.0")

                LBL_DF.Text = "Environmental Factor:"
                ' DropDown style accepts a typed value as well as a listed one. The tooltip is
                ' changed to match, and is changed back in the DropDownList branches.
                DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDown
                TT.SetToolTip(DAT_LST_DF, "Type A Value Or Select An Item From The List")

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_DF, "PPI_AF", -1)
                Call FNCT_LIST.Set_List(DAT_LST_DF, "1.0")

                CALC_LBL_HDS.Text = "Hydrostatic Design Stress:"
                SET_SELECT_STYLE = 8

                CMD_SEL_PIPE.Visible = False
                CMD_INFO.Visible = False

            ' API layout with diameter and thickness. It also shows the temperature factor and a
            ' service factor, and it keeps the pipe buttons visible.
            Case 3
                CALC_LBL_OD.Text = "Outside Diameter:"

                Call FNCT_LIST.Make_List_Prop(DAT_LST_OD, "PIPE", -1)

                If TEMP_DUSI = 0 Then
                    Call FNCT_LIST.Set_List(DAT_LST_OD, TEMP_DUS)
                End If

                UNIT_LST_DUS.Visible = True
                CALC_LBL_THICK.Visible = True
                DAT_THICK.Visible = True
                UNITS_THICK.Visible = True

                LBL_TSF.Visible = True
                DAT_LST_TSF.Visible = True

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_TSF, "API_TSF", -1)
                Call FNCT_LIST.Set_List(DAT_LST_TSF, "1.0")

                LBL_DF.Text = "Service Factor:"
                DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDown
                TT.SetToolTip(DAT_LST_DF, "Type A Value Or Select An Item From The List")

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_DF, "API_FSF", -1)
                Call FNCT_LIST.Set_List(DAT_LST_DF, "1.0")

                CALC_LBL_HDS.Text = "Hydrostatic Design Stress:"
                SET_SELECT_STYLE = 8

            ' API layout with a dimension ratio instead of diameter and thickness. The factor
            ' lists and defaults are the same as in method 3.
            Case 4
                CALC_LBL_OD.Text = "Dimension Ratio:"

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_OD, "DR", -1)

                If TEMP_DUSI = 1 Then
                    Call FNCT_LIST.Set_List(DAT_LST_OD, TEMP_DUS)
                Else
                    Call FNCT_LIST.Set_List(DAT_LST_OD, "11")
                End If

                UNIT_LST_DUS.Visible = False
                CALC_LBL_THICK.Visible = False
                DAT_THICK.Visible = False
                UNITS_THICK.Visible = False

                LBL_TSF.Visible = True
                DAT_LST_TSF.Visible = True

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_TSF, "API_TSF", -1)
                Call FNCT_LIST.Set_List(DAT_LST_TSF, "1.0")

                LBL_DF.Text = "Service Factor:"
                DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDown
                TT.SetToolTip(DAT_LST_DF, "Type A Value Or Select An Item From The List")

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_DF, "API_FSF", -1)
                Call FNCT_LIST.Set_List(DAT_LST_DF, "1.0")

                CALC_LBL_HDS.Text = "Hydrostatic Design Stress:"
                SET_SELECT_STYLE = 8

                CMD_SEL_PIPE.Visible = False
                CMD_INFO.Visible = False

            ' ASME layout. Unlike methods 0, 3 and 6, the previous diameter is not restored here.
            ' The factor list holds material types, and the stress field asks for long-term
            ' hydrostatic strength.
            Case 5
                CALC_LBL_OD.Text = "Outside Diameter:"

                Call FNCT_LIST.Make_List_Prop(DAT_LST_OD, "PIPE", -1)

                UNIT_LST_DUS.Visible = True
                CALC_LBL_THICK.Visible = True
                DAT_THICK.Visible = True
                UNITS_THICK.Visible = True

                LBL_TSF.Visible = False
                DAT_LST_TSF.Visible = False

                LBL_DF.Text = "Material Type:"
                DAT_LST_DF.DropDownStyle = ComboBoxStyle.DropDownList
                TT.SetToolTip(DAT_LST_DF, "Select An Item From The List")

                Call FNCT_LIST.Make_List_Pipe(DAT_LST_DF, "B318_PTYPE", -1)
                DAT_LST_DF.SelectedIndex = 0

                CALC_LBL_HDS.Text = "LT Hydrostatic Strength:"
                SET_SELECT_STYLE = 12

        End Select

        ' Runs after every branch, once the controls for the new method are in place.
        Call Clear_Form()

    End Sub

    ''' <summary>
    ''' Enter has character code 13. When the key helper returns it, the entry is checked and the
    ''' calculation runs.
    ''' </summary>
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            Call CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Routes the calculation to the routine for the selected method. Routines that serve two
    ''' methods receive the method number so they can pick their variant. A nonzero status marks the
    ''' calculation done for printing.
    ''' </summary>
    Sub Calculate()
        ' *****************************************************************************
        ' *                                                                           *
        ' *    This routine calculates the Design Formula Calculations.               *
        ' *                                                                           *
        ' *    02/03/2004 - 09/19/2007                                                *
        ' *                                                                           *
        ' *****************************************************************************
        Dim STAT As Short
        Dim CALC_ITEM As Short

        CALC_ITEM = FNCT_LIST.Get_List_Itemdata(LST_METHOD)

        ' A negative item data value means no usable method is selected. The routine stops before
        ' any calculation is attempted.
        If CALC_ITEM < 0 Then
            MsgBox("Unacceptable Calculation Method - Select A New Method.", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If

        ' The CSA methods come in pairs: 8 and 10 go to the dimension-ratio routine, 9 and 11 to
        ' the wall-thickness routine.
        Select Case CALC_ITEM
            Case 0, 6
                STAT = Calculate_DOT_T
            Case 1, 7
                STAT = Calculate_DOT_DR(CALC_ITEM)
            Case 2
                STAT = Calculate_PPI
            Case 3
                STAT = Calculate_API_T()
            Case 4
                STAT = Calculate_API_DR()
            Case 5
                STAT = Calculate_B318
            Case 8, 10
                STAT = Calculate_CSA_DR(CALC_ITEM)
            Case 9, 11
                STAT = Calculate_CSA_WT(CALC_ITEM)
        End Select

        ' Any nonzero Short counts as True. A routine that returns 0 leaves CALC_DONE and the
        ' button caption unchanged.
        If STAT Then
            CALC_DONE = 1
            ' The "&" makes "l" the keyboard access key of the button.
            CMD_CALC.Text = "Ca&lculate"
        End If
    End Sub
    ''' <summary>
    ''' PrintPage handler that draws the whole report on one page. The order is title, project data,
    ''' file name, method, inputs in the layout for the method, notes, references, user notes, then
    ''' the footer. HasMorePages is always set to False on the way out, so one page event ends the
    ''' job.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' *****************************************************************************
        ' *                                                                           *
        ' *    This routine prints the Design Formula Calculations.                   *
        ' *                                                                           *
        ' *    02/20/2008 - 02/20/2008                                                *
        ' *                                                                           *
        ' *****************************************************************************
        Dim PRINT_STATUS As Short
        Dim MSG_STR As String
        Dim CALC_METHOD As Short
        Dim PRINT_PG As Short

        MSG_STR = ""
        ' Cleared at the start so that a cancel left over from an earlier job does not mark this
        ' one as cancelled.
        APP_CANCEL = 0

        ' Initialize Printer

        PRINT_STATUS = 0
        PRINT_PG = 1
        SKIP_DATE = 0
        ' The Do_* helpers are not passed e. They draw through PRINT_EVENT, so it has to be set
        ' before any of them run.
        PRINT_EVENT = e

        ' From here, an error in any print helper jumps to PrintErr.
        On Error GoTo PrintErr

        Call Calc_Line_Height(PRINT_EVENT)

        ' Print Calculation Information

        Call Do_Print_Title("Plastic Pipe Design Formula Calculation", LOCAL_TITLE, PRINT_PG)

        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_PG)
        Call Do_Print_Filename(FILENAME, PRINT_PG)

        Call Do_Print_Calc_Title(0, PRINT_PG, "")
        ' Adding PRINT_LSPACE to PRINT_Y leaves a blank line. The same step separates every block
        ' below.
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' The layouts use the same method numbers as Calculate and the method-change handler.
        CALC_METHOD = FNCT_LIST.Get_List_Itemdata(LST_METHOD)
        Call Do_One_Line("Calculation Method", LST_METHOD.Text, PRINT_PG, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Pipe Data...", 0, PRINT_PG, 0)

        ' MSG_STR holds the on-screen label for DAT_LST_OD, with its punctuation removed by
        ' Get_Print_Lbl. It is passed as both caption arguments of Do_Print_Pipe.
        MSG_STR = "  " + Get_Print_Lbl(CALC_LBL_OD.Text)

        Select Case CALC_METHOD

            ' Diameter-plus-thickness methods. UNIT_LST_DUS supplies the units for both the
            ' diameter and the wall thickness.
            Case 0, 3, 5, 6
                Call Do_Print_Pipe(DAT_LST_OD.Text, "  Pipe Size/Type Code", MSG_STR, UNIT_LST_DUS.Text, 0, 0, MSG_STR, PRINT_PG)

                Call Do_One_Line("  Pipe Wall Thickness", DAT_THICK.Text + " " + UNIT_LST_DUS.Text, PRINT_PG, 0)

                ' Within this block, only method 3 shows the temperature factor.
                If LBL_TSF.Visible = True Then
                    Call Do_One_Line("  Temperature Factor", DAT_LST_TSF.Text, PRINT_PG, 0)
                End If

                Call Do_One_Line("  " + Get_Print_Lbl(LBL_DF.Text), DAT_LST_DF.Text, PRINT_PG, 0)

                ' Methods 0, 3 and 6 print the on-screen stress label. Method 5 always prints
                ' the fixed caption below.
                Select Case CALC_METHOD
                    Case 0, 3, 6
                        Call Do_One_Line("  " + Get_Print_Lbl(CALC_LBL_HDS.Text), DAT_HDS.Text + " " + UNIT_LST_PUS.Text, PRINT_PG, 0)

                    Case Else
                        Call Do_One_Line("  Long Term Hydrostatic Strength", DAT_HDS.Text + " " + UNIT_LST_PUS.Text, PRINT_PG, 0)

                End Select

                Call Do_One_Line("  Design Pressure", DAT_DP.Text + " " + UNIT_LST_DPUS.Text, PRINT_PG, 0)

                ' Check For Notes

                Call Do_Print_Notes_Title(PRINT_PG)
                PRINT_Y = PRINT_Y + PRINT_LSPACE

                ' Print Notes

                If CALC_DONE Then
                    ' The note depends on the CALC_ITEM field, not on CALC_METHOD. A value with no
                    ' Case here prints no note, and the comments still follow.
                    Select Case CALC_ITEM
                        Case CalcSel.M_OD
                            Call Do_Print_Notes("The Outside Diameter value was calculated.", 0, PRINT_PG, 0)
                        Case CalcSel.M_T
                            Call Do_Print_Notes("The Wall Thickness value was calculated.", 0, PRINT_PG, 0)
                        Case CalcSel.M_S
                            Call Do_Print_Notes("The Hydrostatic Strength value was calculated.", 0, PRINT_PG, 0)
                        Case CalcSel.M_P
                            Call Do_Print_Notes("The Design Pressure value was calculated.", 0, PRINT_PG, 0)
                    End Select

                    PRINT_Y = PRINT_Y + PRINT_LSPACE
                    Call Do_Print_Notes("Comments:", 0, PRINT_PG, 0)
                    ' An indent of 0.1 sets the comment text in from its heading, as in the
                    ' reference lines.
                    Call Do_Print_Notes("These calculations are only valid for Polyethelene or Polyamide 11 pipe and fittings containing dry natural gas or propane.", 0.1, PRINT_PG, 0)
                Else
                    Call Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_PG, 0)
                End If

            ' Dimension-ratio methods print the ratio in place of a diameter and thickness.
            Case 1, 4, 7
                Call Do_One_Line("  Dimension Ratio - SDR/DR", DAT_LST_OD.Text, PRINT_PG, 0)

                ' Within this block, only method 4 shows the temperature factor.
                If LBL_TSF.Visible = True Then
                    Call Do_One_Line("  Temperature Factor", DAT_LST_TSF.Text, PRINT_PG, 0)
                End If

                Call Do_One_Line("  " + Get_Print_Lbl(LBL_DF.Text), DAT_LST_DF.Text, PRINT_PG, 0)

                Call Do_One_Line("  " + Get_Print_Lbl(CALC_LBL_HDS.Text), DAT_HDS.Text + " " + UNIT_LST_PUS.Text, PRINT_PG, 0)

                Call Do_One_Line("  Design Pressure", DAT_DP.Text + " " + UNIT_LST_DPUS.Text, PRINT_PG, 0)

                ' Check For Notes

                Call Do_Print_Notes_Title(PRINT_PG)

                PRINT_Y = PRINT_Y + PRINT_LSPACE

                ' Print Notes

                If CALC_DONE Then
                    Select Case CALC_ITEM
                        Case CalcSel.M_OD
                            Call Do_Print_Notes("The Dimension Ratio value was calculated.", 0, PRINT_PG, 0)
                        Case CalcSel.M_S
                            Call Do_Print_Notes("The Hydrostatic Strength value was calculated.", 0, PRINT_PG, 0)
                        Case CalcSel.M_P
                            Call Do_Print_Notes("The Design Pressure value was calculated.", 0, PRINT_PG, 0)
                    End Select

                    PRINT_Y = PRINT_Y + PRINT_LSPACE
                    Call Do_Print_Notes("Comments:", 0, PRINT_PG, 0)
                    Call Do_Print_Notes("These calculations are only valid for Polyethelene or Polyamide 11 pipe and fittings containing dry natural gas or propane.", 0.1, PRINT_PG, 0)
                Else
                    Call Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_PG, 0)
                End If

            ' In the PPI layout the temperature and environmental factors are always visible, so
            ' fixed captions are printed. The validity comment below differs from the other
            ' methods.
            Case 2
                Call Do_One_Line("  Dimension Ratio - SDR/DR", DAT_LST_OD.Text, PRINT_PG, 0)

                Call Do_One_Line("  Temperature Factor", DAT_LST_TSF.Text, PRINT_PG, 0)

                Call Do_One_Line("  Environmental Factor", DAT_LST_DF.Text, PRINT_PG, 0)

                Call Do_One_Line("  Hydrostatic Design Stress", DAT_HDS.Text + " " + UNIT_LST_PUS.Text, PRINT_PG, 0)

                Call Do_One_Line("  Design Pressure", DAT_DP.Text + " " + UNIT_LST_DPUS.Text, PRINT_PG, 0)

                ' Check For Notes

                Call Do_Print_Notes_Title(PRINT_PG)

                PRINT_Y = PRINT_Y + PRINT_LSPACE

                ' Print Notes

                If CALC_DONE Then
                    Select Case CALC_ITEM
                        Case CalcSel.M_OD
                            Call Do_Print_Notes("The Dimension Ratio value was calculated.", 0, PRINT_PG, 0)
                        Case CalcSel.M_S
                            Call Do_Print_Notes("The Hydrostatic Strength value was calculated.", 0, PRINT_PG, 0)
                        Case CalcSel.M_P
                            Call Do_Print_Notes("The Design Pressure value was calculated.", 0, PRINT_PG, 0)
                    End Select

                    PRINT_Y = PRINT_Y + PRINT_LSPACE
                    Call Do_Print_Notes("Comments:", 0, PRINT_PG, 0)
                    Call Do_Print_Notes("These calculations are only valid for Polyethelene pipe and fittings containing non-regulated fluids.", 0.1, PRINT_PG, 0)
                Else
                    Call Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_PG, 0)
                End If

        End Select

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("References:", 0, PRINT_PG, 0)

        ' Chosen by method number. Methods 10 and 11 have no case here, so they print "No
        ' Reference Available."
        Select Case CALC_METHOD

            Case 0, 1
                Call Do_Print_Notes("US Department of Transportation, Pipeline Safety Regulations, Part 192, June 2011.", 0.1, PRINT_PG, 0)
                Call Do_Print_Notes("Additional restrictions may apply. See the Reference for details.", 0.1, PRINT_PG, 0)

            Case 2
                Call Do_Print_Notes("Plastics Pipe Institute, Handbook of Polyethylene Pipe, Second Edition, 2008.", 0.1, PRINT_PG, 0)

            Case 3, 4
                Call Do_Print_Notes("American Petroleum Institute, Specification For Polyethylene Line Pipe, Specification 15LE, 2008.", 0.1, PRINT_PG, 0)
                Call Do_Print_Notes("Additional restrictions may apply. See the Reference for details.", 0.1, PRINT_PG, 0)

            Case 5 ' May not be correct.
                Call Do_Print_Notes("American Society of Mechanical Engineers, ASME B31.8-2007.", 0.1, PRINT_PG, 0)
                Call Do_Print_Notes("Additional restrictions may apply. See the Reference for details.", 0.1, PRINT_PG, 0)

            Case 6, 7
                Call Do_Print_Notes("US Department of Transportation, Pipeline Safety Regulations, Part 192, October 2019.", 0.1, PRINT_PG, 0)
                Call Do_Print_Notes("Additional restrictions may apply. See the Reference for details.", 0.1, PRINT_PG, 0)

            Case 8, 9
                Call Do_Print_Notes("Canadian Standards Assocation, Oil And Gas Pipeline Systems, CSA Z662-19, 2019.", 0.1, PRINT_PG, 0)
                Call Do_Print_Notes("Additional restrictions may apply. See the Reference for details.", 0.1, PRINT_PG, 0)

            Case Else
                Call Do_Print_Notes("No Reference Available.", 0.1, PRINT_PG, 0)

        End Select

        ' The user's notes always close the report, whether or not a calculation was done.
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0, PRINT_PG, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_PG, 0)

        ' End Print Job

        Call Do_Print_Prgm(-PRINT_PG)

        ' Lets pending window messages run before APP_CANCEL is checked, so a cancel set in the
        ' meantime is seen.
        Application.DoEvents()

        If APP_CANCEL = -1 Then
            ' The status passed to Do_Print_Msg is 0 on a normal finish, -2 after a cancel, and -3
            ' after giving up on a print error.
            PRINT_STATUS = -2
        End If

' Both the normal path and PrintErr's Cancel path end the page and close SetPrint here, so the job
' is closed either way.
LeaveSub:

        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        ' The error handler is switched off before the final calls, so a failure in them does not
        ' re-enter PrintErr.
        On Error GoTo 0

        Call Set_App_Wait(0)
        Call Do_Print_Msg(PRINT_STATUS)
        Exit Sub

' Retry runs the bare Resume, which repeats the statement that failed. The loop goes on until that
' statement succeeds or the user picks Cancel.
PrintErr:

        If MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            PRINT_STATUS = -3
            Resume LeaveSub
        End If

        Resume

    End Sub
    ''' <summary>
    ''' Solves D = T·(2·HDS·DF/P + 1) for the variable named by CALC_VAR ("D", "T", "S" for stress,
    ''' or "P"), writing the result back through its ByRef argument. The other arguments are only
    ''' read. Any other CALC_VAR leaves every value unchanged. Example: D = 4.5 and T = 0.409 give
    ''' D/T ≈ 11; with HDS = 1250 and DF = 0.5, P = 2·1250/(11 − 1)·0.5 = 125.
    ''' </summary>
    Private Sub Calc_API_T(ByRef CALC_VAR As String, ByRef D As Single, ByRef T As Single, ByRef HDS As Single, ByRef P As Single, ByRef DF As Single)
        ' *****************************************************************************
        ' *                                                                           *
        ' *    This routine makes the Calculations Per API Criteria. ONLY THE END     *
        ' *    FITTING GETS FUSED TO A PLAIN CONSTANT DIAMETER TUBE; THEREFORE EQ     *
        ' *    THE THICKNESS CALCULATION. THIS CALC MEHTOD MAY BE INCORRECT.          *
        ' *                                                                           *
        ' *    Calculation Variables - D, T, HDS, DF, P                               *
        ' *                                                                           *
        ' *    01/15/2004 - 01/15/2004                                                *
        ' *                                                                           *
        ' *****************************************************************************

        Select Case CALC_VAR

            ' Needs T, HDS, DF and P. With Single arithmetic, P = 0 yields infinity rather than an
            ' exception.
            Case "D"
                D = T * ((2 * HDS * DF / P) + 1)

            Case "T"
                ' Inverse of the "D" case. In the example above, 4.5/(2·1250·0.5/125 + 1) = 4.5/11
                ' ≈ 0.409.
                T = D / ((2 * HDS * DF / P) + 1)

            Case "S"
                ' D/T − 1 is the dimension ratio less one. Example: D/T = 11, P = 125 and DF = 0.5
                ' give 125·10/1 = 1250.
                HDS = P * ((D / T) - 1) / (2 * DF)

            Case "P"
                ' Algebraic inverse of the "S" case. T = 0, or D equal to T, yields an infinite or
                ' undefined Single result instead of raising an error.
                P = (2 * HDS / ((D / T) - 1)) * DF

        End Select
    End Sub
End Class
