Option Strict Off
Option Explicit On

''' <summary>
''' Solves the multi-well back-pressure relation for whichever single quantity the user marks.
''' Inputs are converted to internal units, validated, solved, and only the solved field is written
''' back in display units. State is saved to a per-form .ini on close and to calculation files,
''' which can be read in three layouts.
''' </summary>
Friend Class CalcWellFlow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Code of the quantity being solved, copied from the clicked label's Tag: 0 flow, 1 shut-in, 2
    ''' flowing, 4 factor, 5 coefficient, 6 exponent. No label carries 3. A Short field starts at 0,
    ''' so flow rate is the unknown until another label is clicked or a file sets it.
    ''' </summary>
    Dim CALC_ITEM As Short
    Dim FILE_NAME As String
    Dim FIRST_PAINT As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    Dim OK_LIST As Short
    ''' <summary>
    ''' Set to 1 by the Calculate button; while it is nonzero, pressing Enter in any input reruns
    ''' the calculation through CK_Calc. Load, open, Clear_All and the file readers reset it to 0.
    ''' </summary>
    Dim CALC_OK As Short
    ''' <summary>
    ''' Atmospheric offset added to the gauge pressures by the last Calculate, in internal pressure
    ''' units, and later shown on the printout. It is 0 when the selected pressure unit is absolute.
    ''' </summary>
    Dim PATM As Single
    Dim ZF As Single
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    ''' <summary>
    ''' Becomes 1 only after Calculate has written its result. Clear_Form sets it back to 0, and the
    ''' printout uses it to choose between the "was calculated" note and "Calculation Not
    ''' Completed".
    ''' </summary>
    Dim CALC_DONE As Short
    ''' <summary>
    ''' Nonzero when the form closes through Cancel; FormClosed then skips the .ini save.
    ''' </summary>
    Dim CANCEL_OK As Short
    Dim FRM_INI_PATH As String
    Dim FORM_LOADING As Short

    ''' <summary>
    ''' Set by Clear_Form after edits; cleared on the first Paint, an open and a save. The Close
    ''' button prompts to save only while it is nonzero and a file name exists.
    ''' </summary>
    Dim CHANGED As Short
    Dim SAVE_ERR As Short
    ''' <summary>
    ''' Base conditions shared by the base-conditions dialog, the file readers and writers,
    ''' Calculate and the printout. Its PATM_METHOD decides whether the Z row is disabled, holds an
    ''' elevation or holds an atmospheric pressure.
    ''' </summary>
    Dim GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' Written as the first line of every saved file; File_Router compares a file's first line with
    ''' it to choose the reader.
    ''' </summary>
    Const VER_NO As String = "GC61_WFL"
    Const FORMNO As Short = 52

    Const FORM_TITLE As String = "Well Flow (Top Hole Curve)"
    Const FILE_EXT As String = "wll"

    ''' <summary>
    ''' Reads every input and multiplies it by the factor for its selected unit, then checks ranges,
    ''' solves in Calc_Well and writes back the solved field divided by the same factor. Each range
    ''' check is skipped for the quantity being solved, because that field holds an old or blank
    ''' value. Example: a flow of 360 in a unit with factor 2 becomes 720 internally, and a solved
    ''' 720 is shown as 360.
    ''' </summary>
    Private Sub Calculate()

        Dim CALCVAR As String
        Dim UNIT_CONV_EUS As Single
        Dim UNIT_CONV_PUS As Single
        Dim UNIT_CONV_QUS As Single
        Dim UNIT_CONV_ZUS As Single
        Dim QUS As String
        Dim RES As Short
        Dim DATA_PS As Single
        Dim PUS As String = ""
        Dim DATA_COEFF As Single
        Dim DATA_Q As Double
        Dim DATA_PF As Single
        Dim DATA_PADJ As Single
        Dim DATA_FACT As Single
        Dim DATA_N As Single
        Dim Num_Wells As Short
        Dim ZUS As String
        Dim DATA_Z As Single

        Dim WELL_PRP As String = ""
        Dim TEMP_TB As Single
        Dim TEMP_PB As Single

        Dim CALC_CPCV As Single
        Dim CALC_ZF As Single
        Dim CALC_MU As Single
        Dim CALC_HV As Single
        Dim CALC_SG As Single
        Dim CALC_PATM_METHOD As Short
        Dim CALC_Z_METHOD As Short

        ' Any runtime error jumps to the handler, which shows one generic message and leaves the
        ' fields as they were. One such error is a well count above 32767 overflowing CShort.
        On Error GoTo ERROR_HANDLER

        QUS = UNIT_LST_QUS.Text
        UNIT_CONV_QUS = Calc_Fact("QUS", QUS)
        DATA_Q = CVal(DAT_Q.Text) * UNIT_CONV_QUS

        PUS = UNIT_LST_PUS.Text
        UNIT_CONV_PUS = Calc_Fact("PUS", UNIT_LST_PUS.Text)
        DATA_PS = CVal(DAT_PS.Text) * UNIT_CONV_PUS
        DATA_PF = CVal(DAT_PF.Text) * UNIT_CONV_PUS
        DATA_Z = CVal(DAT_Z.Text)
        ZUS = UNIT_LST_ZUS.Text
        ' Despite its name, this holds the elevation converted with the length factor, not a
        ' factor; it is the value Calc_Patm receives.
        UNIT_CONV_ZUS = DATA_Z * Calc_Fact("LUS", ZUS)

        ' Fills base pressure, base temperature, gas properties and the atmospheric and Z methods
        ' from GP. A negative return stops before any input is used and sends focus to the Base
        ' Conditions button.
        If Get_GP_Calc_Values(GP, TEMP_PB, TEMP_TB, CALC_SG, CALC_MU, CALC_CPCV, CALC_HV, WELL_PRP, CALC_PATM_METHOD, CALC_Z_METHOD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' Absolute pressure units take no atmospheric offset. Under method 11, the mode in which
        ' Set_Patm relabels the row "Atm Pressure:", the Z field is read directly as a pressure.
        ' Any other method derives the offset from the elevation.
        If Pus_Is_Abs(PUS) Then
            PATM = 0
        ElseIf CALC_PATM_METHOD = 11 Then
            PATM = DATA_Z * Calc_Fact("PUS", ZUS)
        Else
            PATM = Calc_Patm(UNIT_CONV_ZUS, UNIT_CONV_ZUS, GP.PATM_METHOD)
        End If

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        UNIT_CONV_EUS = Calc_Fact("EUS", UNIT_LST_EUS.Text)
        DATA_FACT = CVal(DAT_FACT.Text) * UNIT_CONV_EUS
        DATA_COEFF = CVal(DAT_COEFF.Text)
        DATA_N = CVal(DAT_EXP.Text)

        ' The count is parsed, then narrowed to Short, so a fractional entry is rounded; for
        ' example, 2.6 becomes 3.
        Num_Wells = CShort(CVal(DAT_NUM.Text))

        ' Maps the stored Tag code to the symbol Calc_Well switches on. Code 3, or any other value
        ' not listed, stops with a message before anything is solved.
        Select Case CALC_ITEM
            Case 0
                CALCVAR = "Q"
            Case 1
                CALCVAR = "P1"
            Case 2
                CALCVAR = "P2"
            Case 4
                CALCVAR = "E"
            Case 5
                CALCVAR = "C"
            Case 6
                CALCVAR = "N"
            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
        End Select

        ' Flow may be zero but not negative, unless flow is the unknown.
        If DATA_Q < 0 And CALCVAR <> "Q" Then
            MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()
            Exit Sub
        End If

        If DATA_FACT <= 0 And CALCVAR <> "E" Then
            MsgBox("Unacceptable Performance Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_FACT.Focus()
            Exit Sub
        End If

        If DATA_COEFF <= 0 And CALCVAR <> "C" Then
            MsgBox("Unacceptable Performance Coefficient Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_COEFF.Focus()
            Exit Sub
        End If

        If DATA_N <= 0 And CALCVAR <> "N" Then
            MsgBox("Unacceptable Equation Exponent Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_EXP.Focus()
            Exit Sub
        End If

        ' Pressures are checked as absolute values (gauge plus PATM), so a gauge entry below zero
        ' still passes while it stays above vacuum. For example, -5 with PATM 14.7 gives 9.7.
        If DATA_PS + PATM < 0 And CALCVAR <> "P1" Then
            MsgBox("Unacceptable Downhole Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PS.Focus()
            Exit Sub
        End If

        If DATA_PF + PATM < 0 And CALCVAR <> "P2" Then
            MsgBox("Unacceptable Wellhead Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PF.Focus()
            Exit Sub
        End If

        If Num_Wells <= 0 Then
            MsgBox("Unacceptable Well Count Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_NUM.Focus()
            Exit Sub
        End If

        ' When a pressure is the unknown its field is out of date, so the shut-in versus flowing
        ' comparison is skipped. Equal pressures pass this check and give a zero pressure-square
        ' difference.
        If CALCVAR = "P1" OrElse CALCVAR = "P2" Then GoTo L_0010
        If DATA_PF > DATA_PS Then
            MsgBox("Unacceptable Pressure Value - Shut-in Pressure Must Be Greater Than Flowing Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PS.Focus()
            Exit Sub
        End If

L_0010:
        ' Arguments are passed ByRef, so Calc_Well overwrites only the variable named by CALCVAR,
        ' and the Select below reads that variable back.
        RES = Calc_Well(CALCVAR, DATA_Q, DATA_PS, DATA_PF, DATA_PADJ, DATA_FACT, DATA_COEFF, DATA_N, Num_Wells, CALC_ZF, TEMP_PB, TEMP_TB, CALC_CPCV, PATM, CALC_Z_METHOD, WELL_PRP)

        ' Each result is divided by the factor used on input to return to display units.
        ' Coefficient and exponent are dimensionless and use the DEC(40) and DEC(43) formats set
        ' at load.
        Select Case CALCVAR
            Case "Q"
                DAT_Q.Text = Format(DATA_Q / UNIT_CONV_QUS, DEC(6).FORMAT_STR)
            Case "P1"
                DAT_PS.Text = Format(DATA_PS / UNIT_CONV_PUS, DEC(10).FORMAT_STR)
            Case "P2"
                DAT_PF.Text = Format(DATA_PF / UNIT_CONV_PUS, DEC(10).FORMAT_STR)
            Case "E"
                DAT_FACT.Text = Format(DATA_FACT / UNIT_CONV_EUS, DEC(2).FORMAT_STR)
            Case "C"
                DAT_COEFF.Text = Format(DATA_COEFF, DEC(40).FORMAT_STR)
            Case "N"
                DAT_EXP.Text = Format(DATA_N, DEC(43).FORMAT_STR)
        End Select

        ' Marks the result as current and removes the asterisks that Clear_Form puts on the button
        ' caption.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

EXIT_CALC:
        On Error GoTo 0
        Exit Sub

' Clears the application wait state, reports the error, then resumes at EXIT_CALC so error
' trapping is switched off before the sub returns.
ERROR_HANDLER:
        Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume EXIT_CALC

    End Sub

    Private Sub CalcWellFlow_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        If CANCEL_OK <> 0 Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
    End Sub

    ''' <summary>
    ''' FORM_LOADING stays 1 while the unit lists are filled and Form_Initialize runs. Any
    ''' Clear_Form call in that window only sets CHANGED and leaves the calculate caption alone.
    ''' </summary>
    Private Sub CalcWellFlow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CALC_OK = 0

        ' Shared flag held at 1 while this form is open and cleared in FormClosed.
        BASE_BLOCK = 1
        ' Starts at 1 and is only passed to the printout; Calculate never changes it.
        ZF = 1
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        Enable_Help_CMD(Me.Name, CMD_HELP)

        Make_List_Units(UNIT_LST_QUS, "QUS", -1)

        ' The pressure list is built from two unit groups, "PUS" and "PUS_ABS"; Calculate later
        ' asks Pus_Is_Abs which kind is selected.
        Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)

        Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)

        Make_List_Units(UNIT_LST_EUS, "EUS", -1)

        ' Output formats for coefficient and exponent results, read back by Calculate and shared
        ' through the DEC table.
        DEC(40).FORMAT_STR = Set_Dec(3)
        DEC(43).FORMAT_STR = Set_Dec(2)


        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        FIRST_PAINT = 1
        FORM_LOADING = 0


    End Sub

    ''' <summary>
    ''' Clears CHANGED on the first paint only, so the close prompt sees edits made after that
    ''' paint.
    ''' </summary>
    Private Sub CalcWellFlow_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        If FIRST_PAINT <> 0 Then
            FIRST_PAINT = 0
            CHANGED = 0
        End If


    End Sub

    ''' <summary>
    ''' Unless Cancel was used, the current inputs go to an .ini named after the form in
    ''' FRM_INI_PATH. The window placement is saved in either case.
    ''' </summary>
    Private Sub CalcWellFlow_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        If CANCEL_OK = 0 Then
            Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If

        Save_Form(Me, FORMNO, 0, 1)

        BASE_BLOCK = 0

    End Sub

    ''' <summary>
    ''' Writes the layout that Get_GC60 reads. The order is: version tag; eight numbers (flow,
    ''' shut-in, flowing, Z, factor, coefficient, exponent, well count); unit texts for Q, P, E and
    ''' Z; the calc item; GP; then title, project, prepared, reviewed and notes. Any change in order
    ''' must be matched in Get_GC60. A failed open or write is reported and the file is closed.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)

        Dim FILENO As Short

        SAVE_ERR = 0
        On Error GoTo SAVE_ERROR

        FILENO = FreeFile()
        FileOpen(FILENO, FILE, OpenMode.Output)

        PrintLine(FILENO, VER_NO)

        ' Numbers go through WriteLine so Input can read them back as delimited fields. Unit and
        ' note text uses PrintLine so LineInput can read whole lines.
        WriteLine(FILENO, CVal(DAT_Q.Text)) '0
        WriteLine(FILENO, CVal(DAT_PS.Text)) '1
        WriteLine(FILENO, CVal(DAT_PF.Text)) '2
        WriteLine(FILENO, CVal(DAT_Z.Text)) '3
        WriteLine(FILENO, CVal(DAT_FACT.Text)) '4
        WriteLine(FILENO, CVal(DAT_COEFF.Text)) '5
        WriteLine(FILENO, CVal(DAT_EXP.Text)) '6
        WriteLine(FILENO, CVal(DAT_NUM.Text)) '7

        PrintLine(FILENO, UNIT_LST_QUS.Text) '8
        PrintLine(FILENO, UNIT_LST_PUS.Text) '9
        PrintLine(FILENO, UNIT_LST_EUS.Text) '10
        PrintLine(FILENO, UNIT_LST_ZUS.Text) '11

        PrintLine(FILENO, CALC_ITEM)

        Write_GP(FILENO, GP)

        PrintLine(FILENO, LOCAL_TITLE)
        PrintLine(FILENO, LOCAL_PROJECT)
        PrintLine(FILENO, LOCAL_PREPARED)
        PrintLine(FILENO, LOCAL_REVIEWED)
        PrintLine(FILENO, LOCAL_NOTES)

        FileClose(FILENO)
        CHANGED = 0

        On Error GoTo 0
        Exit Sub

SAVE_ERROR:
        SAVE_ERR = 1
        FileClose(FILENO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub
    ''' <summary>
    ''' Called after edits, loads and clicks. It marks data as changed and, outside loading, marks
    ''' results out of date with the starred caption. It empties no fields.
    ''' </summary>
    Sub Clear_Form()
        CHANGED = 1
        If FORM_LOADING <> 0 Then Exit Sub
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub

    ''' <summary>
    ''' PrintPage handler that lays out one page. It prints the titles, the inputs with their units,
    ''' the base conditions, a note naming the computed value, references and the user notes.
    ''' HasMorePages is always set False.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim j As Short = 0
        Dim BP As FNCT_PROP.BASE_PROP_OK
        Dim PE_METHOD As Short = 1

        APP_CANCEL = 0
        SKIP_DATE = 0

        ' The Do_Print helpers share PRINT_EVENT and advance PRINT_Y as each line is drawn.
        PRINT_EVENT = e

        On Error GoTo PRINT_ERROR

        Calc_Line_Height(PRINT_EVENT)

        Do_Print_Title("Well Flow (Top Hole Curve) Calculation", LOCAL_TITLE, PE_METHOD)

        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PE_METHOD)
        Do_Print_Filename(FILE_NAME, PE_METHOD)

        Do_Print_Calc_Title(0, PE_METHOD, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Operating Data...", 0, PE_METHOD, 0)

        Do_One_Line("  Volumetric Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, PE_METHOD, 0)
        Do_One_Line("  Shut-In Pressure", DAT_PS.Text & " " & UNIT_LST_PUS.Text, PE_METHOD, 0)
        Do_One_Line("  Flowing Pressure", DAT_PF.Text & " " & UNIT_LST_PUS.Text, PE_METHOD, 0)
        Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PE_METHOD)
        Do_One_Line("  Performance Factor", DAT_FACT.Text & " " & UNIT_LST_EUS.Text, PE_METHOD, 0)
        Do_One_Line("  Performance Coefficient", DAT_COEFF.Text, PE_METHOD, 0)
        Do_One_Line("  Equation Exponent", DAT_EXP.Text, PE_METHOD, 0)
        Do_One_Line("  Number Of Wells", DAT_NUM.Text, PE_METHOD, 0)

        ' Print_Base_Props receives flags of 1 for base pressure, base temperature, atmospheric
        ' pressure and its method, and 0 for everything else. The PATM and ZF it prints come from
        ' the last Calculate.
        BP.PB = 1 : BP.TB = 1 : BP.V = 0 : BP.SG = 0 : BP.CPCV = 0 : BP.HV = 0
        BP.PRP = 0 : BP.PATM = 1 : BP.PATM_METHOD = 1 : BP.ZF = 0 : BP.Z_METHOD = 0
        Call Print_Base_Props(GP, BP, PATM, ZF, PE_METHOD, 1)

        Do_Print_Notes_Title(PE_METHOD)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        If CALC_DONE <> 0 Then
            Select Case CALC_ITEM
                Case 0
                    Do_Print_Notes("The Flow Rate value was calculated.", 0, PE_METHOD, 0)
                Case 1
                    Do_Print_Notes("The Shut-In Pressure value was calculated.", 0, PE_METHOD, 0)
                Case 2
                    Do_Print_Notes("The Flowing Pressure value was calculated.", 0, PE_METHOD, 0)
                Case 4
                    Do_Print_Notes("The Performance Factor value was calculated.", 0, PE_METHOD, 0)
                Case 5
                    Do_Print_Notes("The Performance Coefficient value was calculated.", 0, PE_METHOD, 0)
                Case 6
                    Do_Print_Notes("The Equation Exponent value was calculated.", 0, PE_METHOD, 0)
            End Select
        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0, PE_METHOD, 0)
        End If

        'Print References
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("References:", 0, PE_METHOD, 0)
        Do_Print_Notes("Well Calculation - Industrial Press, Gas Engineers Handbook, 1965.", 0.1, PE_METHOD, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PE_METHOD, 0)

        'NOTES
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, PE_METHOD, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, PE_METHOD, 0)

        Do_Print_Prgm(-PE_METHOD)


        Application.DoEvents()


        ' j is the status handed to Do_Print_Msg: 0 normal, -2 when APP_CANCEL was set during
        ' DoEvents, -3 when the user cancels after a print error.
        If APP_CANCEL = -1 Then
            j = -2
        End If

FINISH_ERROR:

        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0

        Set_App_Wait(0)

        Do_Print_Msg(j)

        Exit Sub

PRINT_ERROR:
        ' Retry runs the failing statement again through Resume. Cancel jumps to the cleanup,
        ' which ends the page and closes SetPrint.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            j = -3
            Resume FINISH_ERROR
        End If

        Resume

    End Sub

    ''' <summary>
    ''' Reads the oldest layout. After the tag it reads two counts, NF and NL, and discards NL+1
    ''' entries and then NF-99 more; for example, NL 2 and NF 102 skip 3 and 3, and an NF below 100
    ''' skips none. Unit texts pass through Convert_Legacy_Units. Read errors are skipped.
    ''' </summary>
    Sub Get_GC50(ByRef DATAFILE As String)

        Dim TEMP As Single
        Dim QUS As String
        Dim FILENO As Short
        Dim TXT As String
        Dim I As Short
        Dim NF As Short
        Dim NL As Short

        TXT = ""

        On Error Resume Next

        CALC_OK = 0

        FILENO = FreeFile()
        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        Input(FILENO, TXT)

        Input(FILENO, NF)
        Input(FILENO, NL)

        For I = 0 To NL
            Input(FILENO, TXT)
        Next I

        For I = 100 To NF
            Input(FILENO, TXT)
        Next I

        Input(FILENO, TEMP)
        DAT_Q.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_PS.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_PF.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_Z.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_FACT.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_COEFF.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_EXP.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_NUM.Text = Format(TEMP, "0.##########")

        TXT = LineInput(FILENO)
        TXT = Convert_Legacy_Units(TXT)

        Call Set_List(UNIT_LST_QUS, TXT)

        TXT = LineInput(FILENO)
        TXT = Convert_Legacy_Units(TXT)

        Call Set_List(UNIT_LST_PUS, TXT)

        TXT = LineInput(FILENO)
        ' In this layout the third unit line is the Z unit and the fourth the E unit, the reverse
        ' of Get_GC60. The Z unit is held until the end because Set_Patm rebuilds the Z list for
        ' the loaded method, so selecting it earlier could use the wrong list.
        QUS = Convert_Legacy_Units(TXT)

        TXT = LineInput(FILENO)
        TXT = Convert_Legacy_Units(TXT)

        Call Set_List(UNIT_LST_EUS, TXT)

        Input(FILENO, CALC_ITEM)

        ' Restores the unknown through Calc_Click so underline, tooltips and field state match. A
        ' code not listed updates CALC_ITEM but not the display.
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 1
                Call Calc_Click(CALC_LBL_PS, DAT_PS)
            Case 2
                Call Calc_Click(CALC_LBL_PF, DAT_PF)
            Case 4
                Call Calc_Click(CALC_LBL_FACT, DAT_FACT)
            Case 5
                Call Calc_Click(CALC_LBL_COEFF, DAT_COEFF)
            Case 6
                Call Calc_Click(CALC_LBL_EXP, DAT_EXP)

        End Select

        'get old lantania globals
        Read_GP_GC60(FILENO, GP, 0)
        Set_Patm(GP.PATM_METHOD)

        'get print title etc.

        LOCAL_TITLE = LineInput(FILENO)
        LOCAL_PROJECT = LineInput(FILENO)
        LOCAL_PREPARED = LineInput(FILENO)
        LOCAL_REVIEWED = LineInput(FILENO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)

        ' Marks the loaded values as changed and any result as out of date.
        Clear_Form()

        FileClose(FILENO)

        On Error GoTo 0

        Call Set_List(UNIT_LST_ZUS, QUS)
    End Sub


    ''' <summary>
    ''' Solves Q = C·n·E·(Pd²−Pu²)^N, with both pressures made absolute by adding PATM, rearranged
    ''' for the requested symbol. Only that ByRef argument is overwritten, and the return value is
    ''' always 0. Worked example: C 2, n 3, E 1, N 0.5, P1 100, P2 80, PATM 0 gives 10000−6400 =
    ''' 3600, 3600^0.5 = 60 and Q = 2·3·60·1 = 360.
    ''' </summary>
    Public Function Calc_Well(ByRef CALC_VAR As String, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef E As Single, ByRef C As Single, ByRef N As Single, ByRef CNT As Short, ByRef ZF As Single, ByRef PB As Single, ByRef TB As Single, ByRef CPCV As Single, ByRef PATM As Single, ByRef Calc_Z As Short, ByRef PRP As String) As Short
        Dim DOWN_PRESS As Single
        Dim UPWIND_PRESS As Single
        Dim RES As Short
        RES = 0

        DOWN_PRESS = P1 + PATM
        UPWIND_PRESS = P2 + PATM

        Select Case CALC_VAR
            Case "Q"
                Q = C * CNT * (DOWN_PRESS ^ 2 - UPWIND_PRESS ^ 2) ^ N * E
            Case "E"
                E = Q / (C * CNT * (DOWN_PRESS ^ 2 - UPWIND_PRESS ^ 2) ^ N)
            Case "C"
                C = Q / (CNT * (DOWN_PRESS ^ 2 - UPWIND_PRESS ^ 2) ^ N * E)
            Case "N"
                ' The exponent comes from logarithms of both sides; with the numbers above,
                ' log10(360/6) / log10(3600) = log10(60)/log10(3600) = 0.5.
                N = Log10(Q / (C * CNT * E)) / Log10(DOWN_PRESS ^ 2 - UPWIND_PRESS ^ 2)
            Case "P1"
                ' Shut-in pressure inverse: (360/6)^(1/0.5) = 3600, plus 80² gives 10000, whose
                ' root is 100. PATM is then taken off to return a gauge value.
                DOWN_PRESS = ((Q / (C * CNT * E)) ^ (1 / N) + UPWIND_PRESS ^ 2) ^ 0.5
                P1 = DOWN_PRESS - PATM
            Case "P2"
                ' Flowing pressure inverse: 100² − 3600 = 6400, whose root is 80, then less PATM.
                UPWIND_PRESS = (DOWN_PRESS ^ 2 - (Q / (C * CNT * E)) ^ (1 / N)) ^ 0.5
                P2 = UPWIND_PRESS - PATM
        End Select

        Calc_Well = RES

    End Function

    ''' <summary>
    ''' Blanks the inputs and note fields, forgets the file name and resets the title. Unit
    ''' selections, base conditions and the chosen unknown are kept.
    ''' </summary>
    Sub Clear_All()
        CALC_OK = 0
        DAT_COEFF.Text = ""
        DAT_EXP.Text = ""
        DAT_FACT.Text = ""
        DAT_NUM.Text = ""
        DAT_PF.Text = ""
        DAT_PS.Text = ""
        DAT_Q.Text = ""
        DAT_Z.Text = ""
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Call Clear_Form()

        FILE_NAME = ""
        Me.Text = FORM_TITLE & "..."
    End Sub
    ''' <summary>
    ''' Sets up the Z row for the atmospheric method. Method 0 disables it, 11 makes it an entry in
    ''' absolute-pressure units, and any other value makes it an elevation in length units.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim UNITS As String
        Dim NEW_LIST As Short

        UNITS = UNIT_LST_ZUS.Text
        NEW_LIST = 0

        ' A label starting with "A" means the row is already in pressure mode, so the current
        ' pressure unit is kept. Otherwise this is a fresh switch, and Set_Pus_Abs picks the
        ' absolute counterpart of the main pressure unit.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then
            NEW_LIST = 1
        End If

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

                If NEW_LIST <> 0 Then
                    Set_List(UNIT_LST_ZUS, UNITS)
                Else
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Wellhead Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' Reselects the unit text that was showing before the list was rebuilt.
                Set_List(UNIT_LST_ZUS, UNITS)
        End Select

    End Sub

    ''' <summary>
    ''' Handles Enter in an input. It reruns the calculation once Calculate has been pressed since
    ''' the last reset; otherwise it only marks results out of date.
    ''' </summary>
    Sub CK_Calc()

        If CALC_OK <> 0 Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub

    ''' <summary>
    ''' Reads the layout written by Save_Data; verno is 61 for the current tag and 60 for the
    ''' previous one, and only the flag passed to Read_GP_GC60 differs. Read errors are skipped, so
    ''' a short file leaves later fields as they were.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        Dim TEMP As Single
        Dim QUS As String
        Dim FILENO As Short
        Dim TXT As String

        TXT = ""

        On Error Resume Next

        CALC_OK = 0

        FILENO = FreeFile()
        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        Input(FILENO, TXT)

        Input(FILENO, TEMP)
        DAT_Q.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_PS.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_PF.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_Z.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_FACT.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_COEFF.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_EXP.Text = Format(TEMP, "0.##########")

        Input(FILENO, TEMP)
        DAT_NUM.Text = Format(TEMP, "0.##########")

        TXT = LineInput(FILENO)

        Call Set_List(UNIT_LST_QUS, TXT)

        TXT = LineInput(FILENO)

        Call Set_List(UNIT_LST_PUS, TXT)

        TXT = LineInput(FILENO)
        Call Set_List(UNIT_LST_EUS, TXT)

        ' The Z unit is the last unit line here; it is applied after Set_Patm has rebuilt the Z
        ' list for the loaded method.
        QUS = LineInput(FILENO)

        Input(FILENO, CALC_ITEM)

        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 1
                Call Calc_Click(CALC_LBL_PS, DAT_PS)
            Case 2
                Call Calc_Click(CALC_LBL_PF, DAT_PF)
            Case 4
                Call Calc_Click(CALC_LBL_FACT, DAT_FACT)
            Case 5
                Call Calc_Click(CALC_LBL_COEFF, DAT_COEFF)
            Case 6
                Call Calc_Click(CALC_LBL_EXP, DAT_EXP)

        End Select

        'get old lantania globals
        'in GC61, GC60 we changed default for patm.

        If verno > 60 Then
            Read_GP_GC60(FILENO, GP, 1)
        Else
            Read_GP_GC60(FILENO, GP, 0)
        End If

        Set_Patm(GP.PATM_METHOD)

        'get print title etc.

        LOCAL_TITLE = LineInput(FILENO)
        LOCAL_PROJECT = LineInput(FILENO)
        LOCAL_PREPARED = LineInput(FILENO)
        LOCAL_REVIEWED = LineInput(FILENO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)

        Clear_Form()

        FileClose(FILENO)

        On Error GoTo 0

        Call Set_List(UNIT_LST_ZUS, QUS)
    End Sub


    ''' <summary>
    ''' Clears the underline, tooltip and calc state on all six candidate labels and fields, then
    ''' marks the clicked pair and stores its Tag as CALC_ITEM. The designer Tags must match the
    ''' codes used in Calculate, the print notes and the file readers.
    ''' </summary>
    Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As Object)

        Set_Font_Underline(CALC_LBL_COEFF, 0)
        Set_Font_Underline(CALC_LBL_EXP, 0)
        Set_Font_Underline(CALC_LBL_FACT, 0)
        Set_Font_Underline(CALC_LBL_PF, 0)
        Set_Font_Underline(CALC_LBL_PS, 0)
        Set_Font_Underline(CALC_LBL_Q, 0)

        Call Set_Calc_Tip_(CALC_LBL_COEFF, 0, TT)

        Call Set_Calc_Tip_(CALC_LBL_EXP, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_FACT, 0, TT)

        Call Set_Calc_Tip_(CALC_LBL_PF, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_PS, 0, TT)

        Call Set_Calc_Tip_(CALC_LBL_Q, 0, TT)

        Call Set_Calc(DAT_COEFF, 0, 0, TT)
        Call Set_Calc(DAT_EXP, 0, 0, TT)
        Call Set_Calc(DAT_FACT, 0, 0, TT)
        Call Set_Calc(DAT_PF, 0, 0, TT)
        Call Set_Calc(DAT_PS, 0, 0, TT)
        Call Set_Calc(DAT_Q, 0, 0, TT)

        CALC_ITEM = CShort(LBL.Tag)

        Set_Font_Underline(LBL, 1)
        Call Set_Calc_Tip_(LBL, 1, TT)

        Call Set_Calc(DAT, 1, 0, TT)

        ' Moves focus off the field that just became the output, so typing does not land in it.
        If DAT.Focused Then
            Me.SelectNextControl(DAT, True, True, True, True)
        End If

        Clear_Form()
    End Sub


    ''' <summary>
    ''' Opens the base-conditions editor on GP. When it is not cancelled, GP is reloaded and the Z
    ''' row rebuilt, since the atmospheric method may have changed.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

        Call Set_Base_Props(0, GP)

        If APP_CANCEL = 0 Then
            Call Get_Base_Props(0, GP)
            Call Set_Patm(GP.PATM_METHOD)
            Clear_Form()
        End If


    End Sub

    ''' <summary>
    ''' Clear_Form runs first, so a calculation that fails keeps the starred caption. CALC_OK is set
    ''' before Calculate, so Enter reruns it afterwards even after a failure.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click

        Call Clear_Form()
        CALC_OK = 1
        Call Calculate()


    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

        Clear_All()

    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        ' Asks only for a named calculation with changes since the first paint or the last open
        ' or save. Yes writes the file, and Cancel keeps the form open. After this, FormClosed
        ' still writes the .ini.
        If FILE_NAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "LantaNia Message...")
                Case MsgBoxResult.Yes
                    Call Save_Data(FILE_NAME)
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        CANCEL_OK = 0
        Close()


    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        ' After a successful open, Enter no longer reruns the calculation until Calculate is
        ' pressed, and the caption shows the file name in lower case.
        If Get_File(Me, 1, FILE_NAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(FILE_NAME) & "..."
        End If

    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        ' The print setup dialog sets APP_CANCEL; a nonzero value stops before anything is
        ' printed.
        SetPrint.ShowDialog()

        If APP_CANCEL <> 0 Then
            Exit Sub
        End If

        Call Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        Dim RESPONSE As String

        ' Any response other than "CANCEL" saves to FILE_NAME as it stands after File_IO, and the
        ' caption is updated when the save succeeds.
        RESPONSE = File_IO(2, FILE_EXT, FILE_NAME, FORM_TITLE, 1)

        If RESPONSE <> "CANCEL" Then
            Call Save_Data(FILE_NAME)
            If SAVE_ERR = 0 Then Me.Text = FORM_TITLE & " - " & LCase(FILE_NAME) & "..."
        End If

    End Sub

    Private Sub DAT_COEFF_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_COEFF.Enter
        Form_Got_Focus(sender)
    End Sub

    ''' <summary>
    ''' Form_Key_Press_Clear returns 13 for Enter, which triggers CK_Calc; every input box and unit
    ''' list below uses the same pattern.
    ''' </summary>
    Private Sub DAT_COEFF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_COEFF.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_EXP_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_EXP.Enter
        Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_EXP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_EXP.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_FACT_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_FACT.Enter
        Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_FACT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_FACT.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_NUM_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_NUM.Enter
        Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_NUM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_NUM.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_PF_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_PF.Enter
        Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_PF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PF.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_PS_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_PS.Enter
        Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_PS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PS.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_Q_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_Q.Enter
        Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_Q_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Q.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_Z_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_Z.Enter
        Form_Got_Focus(sender)
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_EUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress

        If Form_Key_Press_Clear(Me, e, True) = 13 Then
            Call CK_Calc()
        End If

    End Sub

    ''' <summary>
    ''' Shut-in and flowing pressure share one unit list, so the flowing row shows the chosen unit
    ''' as plain text.
    ''' </summary>
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        UNITS_P.Text = UNIT_LST_PUS.Text
        Clear_Form()
    End Sub

    Private Sub CALC_LBL_COEFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_COEFF.Click
        Call Calc_Click(sender, DAT_COEFF)
    End Sub

    Private Sub CALC_LBL_EXP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_EXP.Click
        Call Calc_Click(sender, DAT_EXP)
    End Sub

    Private Sub CALC_LBL_FACT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_FACT.Click
        Call Calc_Click(sender, DAT_FACT)
    End Sub

    Private Sub CALC_LBL_PF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_PF.Click
        Call Calc_Click(sender, DAT_PF)
    End Sub

    Private Sub CALC_LBL_PS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_PS.Click
        Call Calc_Click(sender, DAT_PS)
    End Sub

    Private Sub CALC_LBL_Q_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CALC_LBL_Q.Click
        Call Calc_Click(sender, DAT_Q)
    End Sub

    ''' <summary>
    ''' If the flow field is read-only, focus starts on shut-in pressure instead.
    ''' </summary>
    Private Sub CalcWellFlow_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If DAT_Q.ReadOnly = True Then
            DAT_PS.Focus()
        Else
            DAT_Q.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Chooses a reader by the file's version tag: the current and GC60 tags use Get_GC60 with 61
    ''' or 60, and GC50 uses Get_GC50. It returns 1 when a file was read, 0 for "CANCEL", and -1 for
    ''' an unknown tag, which is not read.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = 0

        Select Case ver_str
            Case VER_NO
                Get_GC60(filename, 61)
            Case "GC60_WFL"
                Get_GC60(filename, 60)
            Case "GC50_WFL"
                Get_GC50(filename)
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function
        End Select

        File_Router = 1
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub
    ''' <summary>
    ''' The new instance attaches itself to the MDI parent in its constructor; Open_Duplicate_Form
    ''' then receives both forms.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim NEW_FORM As New CalcWellFlow()
        Open_Duplicate_Form(Me, NEW_FORM)
    End Sub

End Class
