Imports System.IO
Imports System.Math

Partial Friend Class CalcHeater
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Flags are set before any control is filled, so change events raised while the unit lists and
    ''' saved values load see FORM_LOADING = 1. Clear_Form then leaves the result boxes alone until
    ''' loading ends at the bottom of this method.
    ''' </summary>
    Private Sub CalcHeater_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = 0

        ' BASE_BLOCK is raised while this window is open and put back to 0 in FormClosed; change
        ' both ends together.
        BASE_BLOCK = 1

        '    Set up
        ZF = 1

        FORM_LOADING = 1
        CALC_DONE = 0
        ' The ampersand makes L the button's access key. Clear_Form restores this same text
        ' whenever an input changes, marking the results as stale.
        CMD_CALC.Text = "*** Ca&lculate ***"
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        Enable_Help_CMD(Name, CMD_HELP)

        ' Each list is filled from a named unit group. The fuel list reuses the flow group "QUS",
        ' so fuel use is offered in the same units as gas flow.
        Make_List_Units(UNIT_LST_QUS, "QUS", True)
        Make_List_Units(UNIT_LST_PUS, "PUS", True)
        Make_List_Units(UNIT_LST_TUS, "TUS", True)
        Make_List_Units(UNIT_LST_HTUS, "ENERGY_RATE", True)
        Make_List_Units(UNIT_LST_EUS, "EUS", True)
        Make_List_Units(UNIT_LST_JTUS, "JTUS", True)
        Make_List_Units(UNIT_LST_FUELUS, "QUS", True)
        ' The number stored with each entry is what Save_Data writes, Get_GC60 restores and the
        ' report tests, so it must stay fixed even if the text or order changes. Entry 0,
        ' calculated enthalpy, is the one that adds the enthalpy and Joule-Thomson references to
        ' the report.
        With LST_METHOD
            .Items.Clear()
            .Items.Add(New LISTITEM("Theoretic (Entered Enthalpy)", 1)) ' H1 & H2
            .Items.Add(New LISTITEM("Theoretic (Calculated Enthalpy)", 0)) ' T1 & T2

            .Items.Add(New LISTITEM("Theoretic (Entered Specific Heat)", 2)) 'SH

        End With


        DEC(31).FORMAT_STR = Set_Dec(6)


        ' Form_Initialize runs while FORM_LOADING is still 1, so values it puts into the boxes do
        ' not clear results through Clear_Form.
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' The three result boxes share one highlight colour that sets them apart from the inputs.
        DAT_HEATREQ.BackColor = Set_VB_Color(&H80FFFF)
        DAT_HOT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_FUEL.BackColor = Set_VB_Color(&H80FFFF)
        FIRST_PAINT = True

        FORM_LOADING = 0
    End Sub

    Private Sub CalcHeater_Paint(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' FIRST_PAINT is cleared only on the first paint, and CHANGED goes back to 0 on that paint
        ' alone.
        If FIRST_PAINT Then
            FIRST_PAINT = 0
            CHANGED = 0
        End If

    End Sub

    Private Sub CalcHeater_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Inputs go to an ini file named after the form unless CANCEL_OK is nonzero; the window
        ' position is saved either way.
        If CANCEL_OK = 0 Then
            Save_Data(FRM_INI_PATH & Name & ".ini")
        End If
        Save_Form(Me, FORMNO, 0, 1)

        BASE_BLOCK = 0
    End Sub

    ''' <summary>
    ''' Writes one item per line in a fixed order: version, the eleven numeric inputs, the method
    ''' number, nine unit labels, CALC_ITEM, the gas properties, then the four report headings and
    ''' the notes. Get_GC60 reads the same order back, so a field added, removed or moved here must
    ''' change there at the same place.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        ' A failed open or write closes the file and shows the program's error message.
        On Error GoTo SAVE_ERR

        Dim iFile As Short
        iFile = FreeFile()

        FileOpen(iFile, FILE, OpenMode.Output)

        PrintLine(iFile, VER_NO)

        WriteLine(iFile, CVal(DAT_E.Text))
        WriteLine(iFile, CVal(DAT_HIN.Text))
        WriteLine(iFile, CVal(DAT_HOUT.Text))
        WriteLine(iFile, CVal(DAT_HTR.Text))
        WriteLine(iFile, CVal(DAT_JT.Text))
        WriteLine(iFile, CVal(DAT_PIN.Text))
        WriteLine(iFile, CVal(DAT_POUT.Text))
        WriteLine(iFile, CVal(DAT_Q.Text))
        WriteLine(iFile, CVal(DAT_TIN.Text))
        WriteLine(iFile, CVal(DAT_TOUT.Text))
        WriteLine(iFile, CVal(DAT_Z.Text))
        ' The method is saved by its stored number, not its display text.
        PrintLine(iFile, Get_List_Itemdata(LST_METHOD))
        PrintLine(iFile, UNIT_LST_EUS.Text)
        PrintLine(iFile, UNIT_LST_FUELUS.Text)
        PrintLine(iFile, UNIT_LST_HUS.Text)
        PrintLine(iFile, UNIT_LST_HTUS.Text)
        PrintLine(iFile, UNIT_LST_JTUS.Text)
        PrintLine(iFile, UNIT_LST_PUS.Text)
        PrintLine(iFile, UNIT_LST_QUS.Text)
        PrintLine(iFile, UNIT_LST_TUS.Text)
        PrintLine(iFile, UNIT_LST_ZUS.Text)

        ' CALC_ITEM records which input is the unknown: 0 flow rate, 6 heater rating, 7
        ' efficiency, matching both the print notes and the reload branch.
        PrintLine(iFile, CALC_ITEM)
        Write_GP(iFile, GP)

        PrintLine(iFile, LOCAL_TITLE)
        PrintLine(iFile, LOCAL_PROJECT)
        PrintLine(iFile, LOCAL_PREPARED)
        PrintLine(iFile, LOCAL_REVIEWED)
        PrintLine(iFile, LOCAL_NOTES)

        FileClose(iFile)
        CHANGED = 0

        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(iFile)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    'Reset boxes
    Public Sub Clear_Form()
        ' CHANGED is set even during loading. Result boxes and CALC_DONE are reset only after
        ' loading, which forces a new calculation before the report shows results.
        CHANGED = 1
        If FORM_LOADING Then Exit Sub

        DAT_HEATREQ.Text = ""
        DAT_FUEL.Text = ""
        DAT_HOT.Text = ""
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub

    Public Sub Print_Handler(sender As Object, e As Drawing.Printing.PrintPageEventArgs)

        ' RESULT goes to Do_Print_Msg at the end. It is 0 for a normal print, -2 when APP_CANCEL
        ' is -1 after the DoEvents pause, and -3 when the user cancels from the error prompt.
        APP_CANCEL = 0
        Dim RESULT As Short = 0

        Dim FIRST_PAGE As Short = 1

        SKIP_DATE = 0

        PRINT_EVENT = e

        On Error GoTo Err_Handler

        Calc_Line_Height(PRINT_EVENT)

        Do_Print_Title("Line Heater Values Calculation", LOCAL_TITLE, FIRST_PAGE)

        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, FIRST_PAGE)

        Do_Print_Filename(FILENAME, FIRST_PAGE)

        Do_Print_Calc_Title(0, FIRST_PAGE, "")

        'Method
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_One_Line("Calculation Method", LST_METHOD.Text, FIRST_PAGE, 0)
        ' Each PRINT_LSPACE step moves the print position down one line, leaving a gap between
        ' report sections.
        PRINT_Y = PRINT_Y + PRINT_LSPACE


        'DATA
        Do_Print_Notes("Operating Data...", 0, FIRST_PAGE, 0)

        'Q
        Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, FIRST_PAGE, 0)

        'PIN
        Do_One_Line("  Device Inlet Pressure", DAT_PIN.Text & " " & UNIT_LST_PUS.Text, FIRST_PAGE, 0)

        'POUT
        Do_One_Line("  Device Outlet Pressure", DAT_POUT.Text & " " & UNIT_LST_PUS.Text, FIRST_PAGE, 0)

        'TIN
        Do_One_Line("  Current Inlet Gas Temperature", DAT_TIN.Text & " " & UNIT_LST_TUS.Text, FIRST_PAGE, 0)

        'TOUT
        Do_One_Line("  Required Outlet Gas Temperature", DAT_TOUT.Text & " " & UNIT_LST_TUS.Text, FIRST_PAGE, 0)


        'Z
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, FIRST_PAGE)

        'HTR
        Do_One_Line("  Heater Rating", DAT_HTR.Text & " " & UNIT_LST_HTUS.Text, FIRST_PAGE, 0)

        'E
        Do_One_Line("  Efficiency", DAT_E.Text & " " & UNIT_LST_EUS.Text, FIRST_PAGE, 0)


        'method specific

        'hin
        If LBL_HIN.Visible Then
            ' Enthalpy and Joule-Thomson lines print only when their labels are visible, so the
            ' report follows what the chosen method shows on screen.
            Do_One_Line("  " & LBL_HIN.Text, DAT_HIN.Text & " " & UNIT_LST_HUS.Text, FIRST_PAGE, 0)
        End If

        'hout
        If LBL_HOUT.Visible Then
            Do_One_Line("  " & LBL_HOUT.Text, DAT_HOUT.Text & " " & UNITS_HUS.Text, FIRST_PAGE, 0)
        End If

        'jt
        If LBL_JT.Visible Then
            Do_One_Line("  " & LBL_JT.Text, DAT_JT.Text & " " & UNIT_LST_JTUS.Text, FIRST_PAGE, 0)
        End If

        'CALC VALUES
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' The three results are printed as their box text alone with no unit label appended.
        Do_Print_Notes("Calculated Values...", 0, FIRST_PAGE, 0)

        'heat req
        Do_One_Line("  Actual Heat Required", DAT_HEATREQ.Text, FIRST_PAGE, 0)

        'fuel gas consumption
        Do_One_Line("  Heater Fuel Gas Consumption", DAT_FUEL.Text, FIRST_PAGE, 0)

        'hot
        Do_One_Line("  Heater Outlet Temperature", DAT_HOT.Text, FIRST_PAGE, 0)

        Dim PB_DATA As BASE_PROP_OK

        PB_DATA.PB = 1
        PB_DATA.TB = 1
        PB_DATA.V = 0
        PB_DATA.SG = 0
        PB_DATA.CPCV = 1
        PB_DATA.HV = 0
        PB_DATA.PRP = 1
        PB_DATA.PATM = 1
        PB_DATA.PATM_METHOD = 1
        PB_DATA.ZF = 1
        PB_DATA.Z_METHOD = 1

        Print_Base_Props(GP, PB_DATA, PATM, ZF, FIRST_PAGE, 1)

        'notes
        Do_Print_Notes_Title(FIRST_PAGE)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' A note naming the solved value appears only after a calculation; CALC_ITEM values other
        ' than 0, 6 and 7 add no note.
        If CALC_DONE Then

            Select Case CALC_ITEM
                Case 0
                    Do_Print_Notes("The Volumetric Flow Rate value was calculated.", 0, FIRST_PAGE, 0)
                Case 6
                    Do_Print_Notes("The Heater Rating value was calculated.", 0, FIRST_PAGE, 0)
                Case 7
                    Do_Print_Notes("The Efficiency value was calculated.", 0, FIRST_PAGE, 0)
            End Select


        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0, FIRST_PAGE, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("References:", 0, FIRST_PAGE, 0)

        Do_Print_Notes("Calculation Method - Derived. No Reference Available.", 0.1, FIRST_PAGE, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, FIRST_PAGE, 0)
        Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, FIRST_PAGE, 0)

        ' Only method 0, calculated enthalpy, cites published sources; the entered-value methods
        ' add no reference line.
        Select Case CShort(Get_List_Itemdata(LST_METHOD))

        Case 0
            Do_Print_Notes("Enthalpy - American Gas Association, Report No 10, Speed Of Sound, 2003.", 0.1, FIRST_PAGE, 0)
            Do_Print_Notes("Joule-Thomson Coefficient - American Gas Association, Report No 10, Speed Of Sound, 2003.", 0.1, FIRST_PAGE, 0)
        Case Else
        End Select
        'Notes
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, FIRST_PAGE, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, FIRST_PAGE, 0)

        Do_Print_Prgm(-FIRST_PAGE)


        Application.DoEvents()

        ' DoEvents lets a pending cancel request set APP_CANCEL before the result code is chosen.
        If APP_CANCEL = -1 Then
            RESULT = -2
        Else
        End If

Resume_Err_Handler:
        ' Both the normal path and a cancelled error reach this label, so every such path marks
        ' the page as the last one and closes the print dialog before the message.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0
        Set_App_Wait(0)

        Do_Print_Msg(RESULT)
        Exit Sub

Err_Handler:
        ' Retry runs Resume, which repeats the failing statement. Cancel sets the cancel codes and
        ' jumps to the shared cleanup, so the loop ends only when the error clears or the user
        ' cancels.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            RESULT = -3
            Resume Resume_Err_Handler
        End If
        Resume

    End Sub


    'File hasn't been opened
    Public Sub Get_GC60(ByRef DATAFILE As String, verno As Short)

        ' Reads the layout Save_Data writes. A verno above 60 passes 1 to Read_GP_GC60, otherwise
        ' 0, which selects how the gas property block is parsed.
        Dim FNO As Short
        Dim DATA As Single
        Dim METHOD As Short
        Dim ERROR_MSG As String = ""

        ' A failed read is skipped and the rest carry on, so a short file still loads what it can.
        On Error Resume Next


        CALC_OK = 0

        FNO = FreeFile() 'next file number

        FileOpen(FNO, DATAFILE, OpenMode.Input)

        ' The first item is the version line Save_Data writes; it is read into ERROR_MSG only to
        ' step past it.
        Input(FNO, ERROR_MSG)
        Input(FNO, DATA)
        ' Values are read as Single and shown with up to ten decimals, so any precision beyond
        ' Single is lost on reload.
        DAT_E.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_HIN.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_HOUT.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_HTR.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_JT.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_PIN.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_POUT.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_Q.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_TIN.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_TOUT.Text = Format(DATA, "0.##########")
        Input(FNO, DATA)
        DAT_Z.Text = Format(DATA, "0.##########")


        ' Set_List_Itemdata picks the method by its stored number, not its list position.
        Input(FNO, METHOD)
        Set_List_Itemdata(LST_METHOD, METHOD)

        ERROR_MSG = LineInput(FNO)

        Set_List(UNIT_LST_EUS, ERROR_MSG)

        ERROR_MSG = LineInput(FNO)

        Set_List(UNIT_LST_FUELUS, ERROR_MSG)

        ERROR_MSG = LineInput(FNO)

        Set_List(UNIT_LST_HUS, ERROR_MSG)

        ERROR_MSG = LineInput(FNO)

        Set_List(UNIT_LST_HTUS, ERROR_MSG)

        ERROR_MSG = LineInput(FNO)

        Set_List(UNIT_LST_JTUS, ERROR_MSG)

        ERROR_MSG = LineInput(FNO)

        Set_List(UNIT_LST_PUS, ERROR_MSG)

        ERROR_MSG = LineInput(FNO)

        Set_List(UNIT_LST_QUS, ERROR_MSG)

        ERROR_MSG = LineInput(FNO)

        Set_List(UNIT_LST_TUS, ERROR_MSG)


        ' The Z unit text is held here and applied only after the file is closed.
        Dim UNIT_LST_ZUS_DATA As String
        UNIT_LST_ZUS_DATA = LineInput(FNO)
        Input(FNO, CALC_ITEM)

        ' The unknown is selected through Calc_Click before the gas properties and headings are
        ' read; the codes match what Save_Data wrote for CALC_ITEM.
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 6
                Calc_Click(CALC_LBL_HTR, DAT_HTR)
            Case 7
                Calc_Click(CALC_LBL_E, DAT_E)
        End Select

        If verno > 60 Then
            Read_GP_GC60(FNO, GP, 1)
        Else
            Read_GP_GC60(FNO, GP, 0)
        End If

        ' Set_Patm runs after GP is read, so the atmospheric pressure method matches the file.
        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(FNO)
        LOCAL_PROJECT = LineInput(FNO)
        LOCAL_PREPARED = LineInput(FNO)
        LOCAL_REVIEWED = LineInput(FNO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FNO)

        FileClose(FNO)
        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, UNIT_LST_ZUS_DATA)

        ' Clear_Form runs last so loaded inputs never sit beside results from an earlier
        ' calculation.
        Clear_Form()



    End Sub

    ''' <summary>
    ''' Solves the unknown named by CALC_VAR ("HEAT_RATE", "Q" or "E") and returns it through that
    ''' ByRef argument; ZB, ZF and T_OUT are also written back. Mass flow is flowing volume times
    ''' density, and heater duty is mass flow times the enthalpy rise, adjusted for efficiency.
    ''' </summary>
    Public Function Calc_Heat_With_H(ByRef CALC_VAR As String, ByRef QB As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef T1 As Single, ByRef T2 As Single, ByRef E As Single, ByRef HEAT_RATE As Double, ByRef H1 As Single, ByRef H2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef ZF As Single, ByRef ZB As Single, ByRef JT As Single, ByRef T_OUT As Single, ByRef PATM As Single, ByRef PRP As String, ByRef z_method As String) As Short

        '    QB		base volumetric flow rate (CF/d)
        '    Q1		flowing volumetric flow rate (CF/d)
        '    P1		upstream flowing pressure (psia)
        '    P2		downstream flowing pressure (psia)
        '    T1		flowing temperature (R)
        '    T2		required outlet temperature (R)
        '    H1		heat content at temperature T1 (Btu/CF)
        '    H2		heat content at temperature T2 (Btu/CF)
        '    E      efficiency
        '    HEAT_RATE	heat rating (Btu/h)
        '    T_OUT          heater outlet temperature (R)


        '    Local variables
        Dim P1_PSIA As Single
        Dim P2_PSIA As Single

        Dim RHO_FLOW As Single

        Calc_Heat_With_H = 0

        'pressures
        P1_PSIA = P1 + PATM
        ' Pressures are entered as gauge and made absolute with PATM. For example, P1 = 985.3 with
        ' PATM = 14.7 gives P1_PSIA = 1000.
        P2_PSIA = P2 + PATM


        'calc zb here cause is function of pb (include patm) (TB = K but is ok)
        ZB = Calc_ZF(z_method, PB, PATM, PB, TB, SG, TB, PRP, RHO_FLOW, 1, 0, 1)
        ' A negative ZB counts as a failed calculation. The function returns -2 after the message
        ' without setting T_OUT or the unknown.
        If ZB < 0 Then
            MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_Heat_With_H = -2
            Exit Function
        End If


        ' For z methods "4" to "7" the computed base value is replaced by 1.0, but only after the
        ' negative check, so those methods can still stop above.
        Select Case z_method
            Case "4", "5", "6", "7"
                ZB = 1.0
        End Select

        ZF = Calc_ZF(z_method, P1, PATM, PB, TB, SG, T1, PRP, RHO_FLOW, 1, 0, 1)
        ' A ZF of exactly 0 means the method is unsupported here and a negative value is an error;
        ' both stop with a message and -2. Calc_ZF fills RHO_FLOW for GERG-88 and the library; for a ZF of
        ' 1 (None, or the library's unity fallback) and the program's own methods (NX19, GPSA,
        ' ROT) it is assigned here from Calc_Density.
        Select Case ZF 'use weymouth
            Case 0
                MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                Calc_Heat_With_H = -2
                Exit Function
            Case Is < 0
                MsgBox("An Error Occurred Calculating The Compressibility Factor Value - Check The Entered Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                Calc_Heat_With_H = -2
                Exit Function
            Case Else
                If ZF = 1 Or (CShort(z_method) >= IDX_ZF_AGA_NX19_STD And CShort(z_method) <= IDX_ZF_ROT) Then
                    RHO_FLOW = Calc_Density(P1_PSIA, P1_PSIA, SG, T1, ZF) 'calc flow density for mass flow and var flow rate
                End If
        End Select


        'outlet temp
        T_OUT = JT * (P1 - P2) + T2


        ' T_OUT, set just before this branch, is the required temperature plus JT times the
        ' pressure drop. Since PATM cancels in P1 - P2, JT = 0.07, P1 = 1000, P2 = 500 and T2 =
        ' 520 give 0.07 * 500 + 520 = 555.
        Select Case CALC_VAR
            Case "HEAT_RATE"
                Dim QF As Double
                Dim MASS_FLOW As Double
                'from GC QF formula
                QF = QB * (PB / P1_PSIA) * (T1 / TB) * (ZF / ZB)

                ' QF converts base flow to flowing conditions first. With QB = 1000, PB = 14.73,
                ' P1_PSIA = 1014.73, T1 = TB and ZF = ZB, QF = 1000 * 14.73 / 1014.73 ≈ 14.52.
                MASS_FLOW = QF * RHO_FLOW

                ' The rating is the heat the gas absorbs divided by efficiency. A mass flow of
                ' 100, H2 - H1 = 20 and E = 0.8 give 100 * 20 / 0.8 = 2500.
                HEAT_RATE = MASS_FLOW * (H2 - H1) / E

            Case "Q" 'known E cannot both E & Q (same as GC HTR the known G)
                Dim QF As Double
                Dim MASS_FLOW As Double
                ' This reverses the heat-rate case: mass flow comes from rating and efficiency,
                ' then flowing volume, then base volume through the inverted ratios. H2 equal to
                ' H1 gives a zero divisor.
                MASS_FLOW = E * HEAT_RATE / (H2 - H1)

                QF = MASS_FLOW / RHO_FLOW

                QB = QF * (P1_PSIA / PB) * (TB / T1) * (ZB / ZF)

            Case "E"
                'turndown is with 5 fixed E & HTR to see at HTR how E varies (high E at low flow rate)
                Dim QF As Double
                Dim MASS_FLOW As Double
                'from GC QF formula
                QF = QB * (PB / P1_PSIA) * (T1 / TB) * (ZF / ZB)

                MASS_FLOW = QF * RHO_FLOW

                ' Efficiency is absorbed heat over the rating. With the numbers above and
                ' HEAT_RATE = 2500, E = 2000 / 2500 = 0.8.
                E = MASS_FLOW * (H2 - H1) / HEAT_RATE

        End Select

    End Function

End Class
