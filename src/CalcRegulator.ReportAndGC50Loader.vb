Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcRegulator
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs whenever the form loses activation. It does nothing when CANCEL_OK is set or PREF(2) is
    ''' zero; otherwise it registers this form as shared form FORMNO and copies the raw control
    ''' texts into SHARED_STA_DATA.
    ''' </summary>
    Private Sub CalcRegulator_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Deactivate

        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)

        ' Only inlet-side inputs and unit names are copied. Outlet pressure, droop and calculated
        ' results are not passed on.
        With SHARED_STA_DATA
            .STA_TYPE = 4
            .DEV_CODE_UP = DAT_LST_ST.Text
            .Q_MAX = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .P1_MIN = DAT_PIN.Text
            .PUS = UNIT_LST_PUS1.Text
            .SET_P_UP = DAT_PSET.Text
            .SET_PUS_UP = UNIT_LST_PUS2.Text
            .T1 = DAT_TIN.Text
            .TUS = UNIT_LST_TUS.Text
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .VELUS = UNIT_LST_VELUS.Text
        End With

    End Sub


    ''' <summary>
    ''' Sets CHANGED before the loading check, so changes made while loading are still recorded.
    ''' Only the calculated output boxes are blanked; the inputs are kept.
    ''' </summary>
    Public Sub Clear_Form()

        CHANGED = 1
        If FORM_LOADING Then Exit Sub

        DAT_TOUT.Text = ""
        DAT_DP.Text = ""
        DAT_RATIO.Text = ""
        DAT_MODE.Text = ""
        DAT_VEL.Text = ""
        DAT_NOISE.Text = ""
        CALC_DONE = 0

        CMD_CALC.Text = "*** Ca&lculate ***"

        calc_msg = ""

        ' Any failure from the late-bound close call is swallowed by the empty Catch.
        Try
            form_calc_table.close()
        Catch exp As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Prints the whole report on one page and always sets HasMorePages to False. Errors jump to
    ''' PrintError. There, Retry resumes at the failing statement, and Cancel jumps to L0 with
    ''' error_flag -3 so the normal cleanup still runs.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        APP_CANCEL = 0
        Dim error_flag As Short, prty As Short, page_no As Short, result As Short

        error_flag = 0
        page_no = 1
        SKIP_DATE = 0

        PRINT_EVENT = e
        On Error GoTo PrintError

        Call Calc_Line_Height(PRINT_EVENT)

        '  print title(s)
        Call Do_Print_Title("Regulator Values Calculation", LOCAL_TITLE, page_no)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, page_no)
        Call Do_Print_Filename(FILENAME, page_no)

        Call Do_Print_Calc_Title(0, page_no, "")

        '  print recorder values
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Valve Data...", 0, page_no, 0)

        Call Do_One_Line("  Regulator Size/Type Code", DAT_LST_ST.Text, page_no, 0)
        Call Do_One_Line("  Rated Valve Factor", DAT_CGRATE.Text, page_no, 0)
        Call Do_One_Line("  Required Valve Factor", DAT_CGCALC.Text, page_no, 0)

        ' Only the two radio states are reported; if OPT_NORMAL is unchecked, the failed wide-open
        ' text is printed.
        If OPT_NORMAL.Checked = True Then
            Dim s As String
            s = "Normal Controlling"
            Call Do_One_Line("  Valve Factor Type", s, page_no, 0)
        Else
            Dim s As String
            s = "Failed Wide-Open"
            Call Do_One_Line("  Valve Factor Type", s, page_no, 0)

        End If

        '  print operating values
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Operating Data...", 0, page_no, 0)

        Call Do_One_Line("  Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, page_no, 0)
        Call Do_One_Line("  Inlet Pressure", DAT_PIN.Text & " " & UNIT_LST_PUS1.Text, page_no, 0)
        Call Do_One_Line("  Set Pressure", DAT_PSET.Text & " " & UNIT_LST_PUS2.Text, page_no, 0)
        Call Do_One_Line("  Outlet Pressure", DAT_POUT.Text & " " & UNIT_LST_PUS2.Text, page_no, 0)
        Call Do_One_Line("  Set Point Droop", DAT_LST_DROOP.Text & " " & UNIT_LST_DROOP.Text, page_no, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("  Inlet Temperature", DAT_TIN.Text & " " & UNIT_LST_TUS.Text, page_no, 0)
        ' Prints either elevation or atmospheric pressure, depending on GP.PATM_METHOD and the
        ' current label text.
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, page_no)

        '  print calculated values
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Calculated Values...", 0, page_no, 0)

        Call Do_One_Line("  Differential Pressure", DAT_DP.Text, page_no, 0)
        Call Do_One_Line("  Outlet Temperature", DAT_TOUT.Text, page_no, 0)
        Call Do_One_Line("  Ratio Of Required To Rated Valve Factors", DAT_RATIO.Text, page_no, 0)
        Call Do_One_Line("  Outlet Velocity", DAT_VEL.Text & " " & UNIT_LST_VELUS.Text, page_no, 0)
        Call Do_One_Line("  Flow Mode", DAT_MODE.Text, page_no, 0)
        ' The noise line is printed only when its box is visible on the form.
        If DAT_NOISE.Visible = True Then Call Do_One_Line("  Noise Level", DAT_NOISE.Text, page_no, 0)

        '  print pressure base values
        Dim base_ok As FNCT_PROP.BASE_PROP_OK
        ' Flags choosing which base properties Print_Base_Props prints. V and HV are 0 and every
        ' other flag is 1.
        base_ok.PB = 1
        base_ok.TB = 1
        base_ok.V = 0
        base_ok.SG = 1
        base_ok.CPCV = 1
        base_ok.HV = 0
        base_ok.PRP = 1
        base_ok.PATM = 1
        base_ok.PATM_METHOD = 1
        base_ok.ZF = 1
        base_ok.Z_METHOD = 1
        Call Print_Base_Props(GP, base_ok, PATM, ZF, page_no, 1)

        '  print notes form
        Call Do_Print_Notes_Title(page_no)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        If CALC_DONE Then

            ' A CALC_ITEM of 0 prints the combined set and outlet pressure note. For example,
            ' CALC_ITEM 2 with CALC_ITEM_2 4 prints the flow rate note and then the outlet
            ' pressure note. Values outside the listed cases print nothing.
            If CALC_ITEM Then

                Select Case CALC_ITEM
                    Case 1
                        Call Do_Print_Notes("The Required Valve Factor value was calculated.", 0, page_no, 0)
                    Case 2
                        Call Do_Print_Notes("The Flow Rate value was calculated.", 0, page_no, 0)
                    Case 3
                        Call Do_Print_Notes("The Inlet Pressure value was calculated.", 0, page_no, 0)
                End Select

                Select Case CALC_ITEM_2
                    Case 4
                        Call Do_Print_Notes("The Outlet Pressure value was calculated.", 0, page_no, 0)
                    Case 7
                        Call Do_Print_Notes("The Set Pressure value was calculated.", 0, page_no, 0)
                End Select


            Else
                Call Do_Print_Notes("The Set Pressure and Outlet Pressure values were calculated.", 0, page_no, 0)
            End If

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Call Do_Print_Notes("Comments:", 0, page_no, 0)
            Call Do_Print_Notes("These calculations are only valid for a wide open valve postion.", 0.1, page_no, 0)

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("These calculations assume that the assigned equation or capacity table appropriately models the flow behavior of the selected valve make and model and conditions.", 0.1, page_no, 0)

            If calc_msg <> "" Then

                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes(calc_msg, 0.1, page_no, 0)

            End If

        Else

            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, page_no, 0)

            If calc_msg <> "" Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("*** " & calc_msg & " ***", 0, page_no, 0)

            End If

        End If

        ' Item data of the selected regulator, used as the index into REG. The regulator data
        ' reference is printed only when the index is not negative.
        result = Get_List_Itemdata(DAT_LST_ST)
        prty = CShort(result)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, page_no, 0)
        Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, page_no, 0)
        Call Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, page_no, 0)
        If prty > -1 Then Call Do_Print_Notes("Flow Equation/Table - " & Get_Reg_Eq_Ref(REG(prty).EQ_C), 0.1, page_no, 0)
        If prty > -1 Then Call Do_Print_Notes("Regulator Data - " & MakeStr(REG(prty).REF), 0.1, page_no, 0)

        '  print notes
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0, page_no, 0)

        ' The regulator description is printed for any non-negative index, and only if MakeStr yields a
        ' non-empty string.
        If prty > -1 Then
            Dim S As String
            S = MakeStr(REG(prty).DESC)
            If S <> "" Then Call Do_Print_Notes("Regulator Description - " & S, 0.1, page_no, 0)
        End If

        Call Do_Print_Notes(LOCAL_NOTES, 0.1, page_no, 0)

        Call Do_Print_Prgm(-page_no)

        ' Lets queued events run so a cancel request can set APP_CANCEL before the result is
        ' reported. A cancel makes error_flag -2.
        System.Windows.Forms.Application.DoEvents()
        If APP_CANCEL = True Then error_flag = -2

' Common exit for success and a cancelled error. It ends paging, closes SetPrint, clears the wait
' state and reports error_flag through Do_Print_Msg.
L0:

        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Call Set_App_Wait(0)
        Call Do_Print_Msg(error_flag)

        Exit Sub

PrintError:

        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = True
            error_flag = -3
            Resume L0
        End If
        Resume

    End Sub

    ''' <summary>
    ''' Reads a sequential legacy file in a fixed order under On Error Resume Next. Any failed read
    ''' is skipped and loading continues, so controls can end up partly filled.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)

        Dim file_no As Short
        Dim ic As Short, rep As Short
        Dim i As Short
        Dim hold As String
        Dim unit_ln As String, temp_unit As String

        On Error Resume Next

        CALC_OK = False

        file_no = FreeFile()
        FileOpen(file_no, DATAFILE, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Input(file_no, hold)

        unit_ln = LineInput(file_no)

        Dim h As Single
        Dim x, y As Short

        Input(file_no, x)
        ' Header counts for skipping unused records. The first loop skips y+1 values and the
        ' second skips x-99. For example, x=105 and y=3 skip 4 and then 6 values, and an x below
        ' 100 skips none.
        Input(file_no, y)

        For i = 0 To y Step 1
            Input(file_no, hold)
        Next i

        For ic = 100 To x Step 1
            Input(file_no, hold)
        Next ic

        Input(file_no, h)
        ' Up to ten decimals with no trailing zeros, so 12.50 shows as "12.5".
        DAT_CGCALC.Text = Format(h, "0.##########")
        Input(file_no, h)
        DAT_Q.Text = Format(h, "0.##########")
        Input(file_no, h)
        DAT_PIN.Text = Format(h, "0.##########")
        Input(file_no, h)
        DAT_POUT.Text = Format(h, "0.##########")
        Input(file_no, h)
        DAT_TIN.Text = Format(h, "0.##########")
        Input(file_no, h)
        DAT_Z.Text = Format(h, "0.##########")

        hold = LineInput(file_no)
        hold = Convert_Legacy_Units(hold)
        Call Set_List(UNIT_LST_QUS, Trim(hold))

        hold = LineInput(file_no)
        hold = Convert_Legacy_Units(hold)
        Call Set_List(UNIT_LST_PUS1, Trim(hold))

        hold = LineInput(file_no)
        hold = Convert_Legacy_Units(hold)
        Call Set_List(UNIT_LST_PUS2, Trim(hold))

        hold = LineInput(file_no)
        hold = Convert_Legacy_Units(hold)
        Call Set_List(UNIT_LST_TUS, Trim(hold))

        ' Held back rather than applied now: it is set only after Set_Patm has rebuilt the
        ' UNIT_LST_ZUS items.
        temp_unit = LineInput(file_no)
        temp_unit = Convert_Legacy_Units(temp_unit)

        hold = LineInput(file_no)
        hold = Convert_Legacy_Units(hold)
        Call Set_List(UNIT_LST_VELUS, Trim(hold))

        Dim description As String
        description = LineInput(file_no)

        Input(file_no, CALC_ITEM)
        ' A nonzero value selects the failed wide-open option; zero selects normal controlling.
        Input(file_no, rep)

        If rep Then
            OPT_FAIL.Checked = True
        Else
            OPT_NORMAL.Checked = True
        End If

        ' Reads the gas properties from the current file position, so it must follow the fields
        ' above. Set_Patm then reshapes the elevation controls for the method that was read.
        Call Read_GP_GC60(file_no, GP, 0)
        Call Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(file_no)
        LOCAL_PROJECT = LineInput(file_no)
        LOCAL_PREPARED = LineInput(file_no)
        LOCAL_REVIEWED = LineInput(file_no)

        ' Notes are the last block read before the file is closed.
        LOCAL_NOTES = CalcNotes.Notes_IO(file_no)
        FileClose(file_no)
        On Error GoTo 0

        Call Set_List(UNIT_LST_ZUS, temp_unit)
        Call Set_List(DAT_LST_ST, Trim(description))

        ' This file format holds no set pressure or droop. Set pressure copies the outlet
        ' pressure, and droop becomes 0 percent.
        DAT_PSET.Text = DAT_POUT.Text
        DAT_LST_DROOP.Text = "0"
        Set_List(UNIT_LST_DROOP, "Percent")

        ' Passes the label and box of the value the file says was solved for to Calc_Click. Set
        ' pressure is passed afterwards in every case.
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_P, DAT_POUT)
            Case 1
                Call Calc_Click(CALC_LBL_CG, DAT_CGCALC)
            Case 2
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 3
                Call Calc_Click(CALC_LBL_PIN, DAT_PIN)
        End Select

        Call Calc_Click(CALC_LBL_PSET, DAT_PSET)

        ' Runs last, so any results left by the Calc_Click calls are cleared and CHANGED is set.
        Call Clear_Form()

    End Sub

    ''' <summary>
    ''' Blanks all inputs, sets droop to its first entry and runs the regulator-list change handler
    ''' directly, as if the selection had changed. It then clears the results and resets the file
    ''' name and caption.
    ''' </summary>
    Public Sub Clear_All()

        CALC_OK = False

        DAT_CGCALC.Text = ""
        DAT_Q.Text = ""
        DAT_PIN.Text = ""
        DAT_POUT.Text = ""
        DAT_TIN.Text = ""
        DAT_Z.Text = ""
        DAT_PSET.Text = ""

        DAT_LST_DROOP.SelectedIndex = 0

        Call DAT_LST_ST_SelectedIndexChanged(DAT_LST_ST, New System.EventArgs())

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Call Clear_Form()

        FILENAME = ""
        Text = "Regulator Values..."

    End Sub


    ''' <summary>
    ''' Method 0 disables the elevation controls but keeps their label. Method 11 switches to direct
    ''' atmospheric pressure entry with absolute pressure units, and any other method switches to
    ''' elevation units.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim unit_lin As String
        unit_lin = UNIT_LST_ZUS.Text

        Dim act_abs As Short: act_abs = 0

        ' A label starting with "A" means the controls are already in atmospheric pressure mode,
        ' so the current unit is already absolute and is kept. Otherwise, the absolute unit is
        ' derived from the inlet pressure unit.
        If VB.Left(LBL_Z.Text, 1) = "A" Then act_abs = 1

        Select Case PA_METHOD
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True

                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If act_abs Then
                    Set_List(UNIT_LST_ZUS, unit_lin)
                Else
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS1.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Set_List(UNIT_LST_ZUS, unit_lin)

        End Select

    End Sub

    ''' <summary>
    ''' Returns 1 on success. It returns 0 on a conversion error or a negative atmospheric pressure;
    ''' P1 and P2 may already hold partly converted values in that case.
    ''' </summary>
    Public Function Get_Calc_Vars(ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef PATM As Single) As Short

        Dim z As Single
        Get_Calc_Vars = 0

        On Error GoTo ConvertError

        P1 = CVal(DAT_PIN.Text) * Calc_Fact("PUS", UNIT_LST_PUS1.Text, 0)
        P2 = CVal(DAT_POUT.Text) * Calc_Fact("PUS", UNIT_LST_PUS2.Text, 0)

        ' Temperature is converted to Rankine from the selected unit.
        TF = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_TIN.Text))
        z = CVal(DAT_Z.Text)

        Dim zfact As String
        zfact = UNIT_LST_ZUS.Text

        Dim zc As Single
        ' Converts the entry as a length. Method 11 ignores this and converts the same entry as a
        ' pressure.
        zc = z * Calc_Fact("LUS", zfact, 0)

        Select Case GP.PATM_METHOD
            Case 11
                PATM = z * Calc_Fact("PUS", zfact, 0)
            Case Else
                PATM = Calc_Patm(zc, zc, GP.PATM_METHOD)
        End Select

        ' Zero is accepted; only a negative value is rejected, with a message and focus on the
        ' entry box.
        If PATM < 0.0# Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
        Else
            ' Gauge pressures become absolute pressures. For example, an inlet of 50 with a factor
            ' of 1 and PATM of 14.7 gives 64.7.
            P1 = P1 + PATM
            P2 = P2 + PATM
            Get_Calc_Vars = 1
        End If


L1:
        On Error GoTo 0
        Exit Function

ConvertError:
        Resume L1

    End Function

    ''' <summary>
    ''' Reruns the calculation through the button handler when CALC_OK is set; otherwise it only
    ''' clears the results.
    ''' </summary>
    Public Sub CK_Calc()

        If CALC_OK Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub


End Class
