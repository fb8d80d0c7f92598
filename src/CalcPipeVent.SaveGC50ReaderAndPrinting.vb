Partial Friend Class CalcPipeVent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the inputs, units, lists and notes in a fixed order, which is the file layout, so any
    ''' reader must take them back in exactly this order. A failed open or write closes the file and
    ''' shows a message.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        'Purpose:       Save data. (.gcz format).
        'Arguments:     FILE - file location and name.

        On Error GoTo SAVE_ERROR

        Dim IPIPE As Short
        Dim MYFILE As Short

        MYFILE = FreeFile()
        FileOpen(MYFILE, FILE, OpenMode.Output)

        PrintLine(MYFILE, VER_NO)                                       'version number
        PrintLine(MYFILE, PRGM_VER)                                       '(string)

        'inputs
        WriteLine(MYFILE, CVal(DAT_N.Text))                             'NOZZNO into (lng)

        WriteLine(MYFILE, CVal(DAT_Z.Text))                             'ELEV into (dbl)
        WriteLine(MYFILE, CVal(DAT_T.Text))                             'TINF into (dbl)

        WriteLine(MYFILE, CVal(DAT_POUT.Text))                          'POUTPUT into (dbl)

        WriteLine(MYFILE, CVal(DAT_PIN.Text))                           'PNIN into (dbl)
        WriteLine(MYFILE, CVal(DAT_PF.Text))                            'PFOUT into (dbl)

        WriteLine(MYFILE, CVal(DAT_E.Text))                             'EFF into (dbl)
        WriteLine(MYFILE, CVal(DAT_TIME.Text))                          'TCALC into (dbl)

        'units

        PrintLine(MYFILE, UNIT_LST_TUS.Text)                            'TUF ref String
        PrintLine(MYFILE, UNIT_LST_PUS.Text)                            'PUF ref String
        PrintLine(MYFILE, UNIT_LST_EUS.Text)                            'EUF ref String
        PrintLine(MYFILE, UNIT_LST_TIMEUS.Text)                         'TUF ref String
        PrintLine(MYFILE, UNIT_LST_VOLUS.Text)                          'TUF ref String
        PrintLine(MYFILE, UNIT_LST_ZUS.Text)                            'PUF ref String

        ' Saves the equation's item data, not its display text, so the saved value does not depend
        ' on the list wording.
        PrintLine(MYFILE, Get_List_Itemdata(DAT_LST_EQ)) 'KEQ into (int)

        PrintLine(MYFILE, CK_POUT.CheckState)

        PrintLine(MYFILE, CK_PF.CheckState)

        ' Stores the last index, not the count, so an empty list writes -1 and a reader loops from
        ' 0 to this value; with three segments, 2 is written and then three lines follow.
        PrintLine(MYFILE, COMP_PIPE.Items.Count - 1)
        For IPIPE = 0 To COMP_PIPE.Items.Count - 1
            PrintLine(MYFILE, COMP_PIPE.Items(IPIPE).ToString)
        Next IPIPE

        PrintLine(MYFILE, COMP_VENT.Items.Count - 1)                    'INUM into (int)
        For IPIPE = 0 To COMP_VENT.Items.Count - 1                  'string from ESDU list box
            PrintLine(MYFILE, COMP_VENT.Items(IPIPE).ToString)
        Next IPIPE

        ' Saved so a reload can restore which value was the calculated one.
        PrintLine(MYFILE, CALC_ITEM)

        Write_GP(MYFILE, GP)

        PrintLine(MYFILE, LOCAL_TITLE)
        PrintLine(MYFILE, LOCAL_PROJECT)
        PrintLine(MYFILE, LOCAL_PREPARED)
        PrintLine(MYFILE, LOCAL_REVIEWED)
        PrintLine(MYFILE, LOCAL_NOTES)

        FileClose(MYFILE)
        CHANGED = False

        On Error GoTo 0

        Exit Sub

SAVE_ERROR:

        FileClose(MYFILE)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    ''' <summary>
    ''' Marks the form as changed and discards the calculated volumes, so results never stay on
    ''' screen after an input changes.
    ''' </summary>
    Public Sub Clear_Form()

        'Purpose:       Clear (incomplete) calculated values.

        CHANGED = 1

        ' CHANGED is set before this test, so edits made during loading still count as changes
        ' even though the results are kept.
        If FORM_LOADING <> 0 Then Exit Sub

        DAT_VOLIN.Text = ""
        DAT_VOLF.Text = ""
        DAT_DVOL.Text = ""

        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        ' Plotting stays off until a calculation completes.
        CMD_PLOT.Enabled = False

    End Sub

    ''' <summary>
    ''' Reads the fields one at a time in the order the older file writes them, filling the text
    ''' boxes and unit lists and then the component lists, gas properties and report header. On
    ''' Error Resume Next makes a short or damaged file leave the remaining fields as they were,
    ''' without an error.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String, ByVal VERNO As Short)

        'Purpose:       Retrieve GC5 calc data.
        '               File Types Supported: .gce.
        'Arguments:     DATAFILE - file location and name.
        '               VERNO - Program version indicator for accessing the correct 
        '                       data version and associated units and data types.

        Dim MYFILE As Short
        Dim COMP As Short, COMPNO As Short 'DUMMY VARIABLES
        Dim DUMMY As String = "" 'DUMMY
        Dim DUM1 As String = "" 'DUMMY
        Dim DUM2 As Single 'DUMMY
        Dim I1 As Short
        Dim I2 As Short
        Dim FILE_VERSION As String = ""

        On Error Resume Next

        'initialize indicating reading of data failed
        CALC_OK = 0

        MYFILE = FreeFile()
        ' Skips the header: one value, then the rest of that line, a count I2, a count COMP, then
        ' COMP+1 entries and finally one entry for each step from 100 to I2. With I2=102 three
        ' more entries are skipped; with I2 below 100 none are.
        FileOpen(MYFILE, DATAFILE, OpenMode.Input)

        Input(MYFILE, DUMMY)
        DUMMY = LineInput((MYFILE))

        Input(MYFILE, I2)

        Input(MYFILE, COMP)

        For I1 = 0 To COMP
            Input(MYFILE, DUM1)
        Next I1

        For I1 = 100 To I2
            Input(MYFILE, DUM1)
        Next I1

        Input(MYFILE, DUM2)
        ' Numbers come back as Single and are shown with up to ten decimals, with trailing zeros
        ' dropped.
        DAT_N.Text = Format(DUM2, "0.##########")

        Input(MYFILE, DUM2)
        DAT_Z.Text = Format(DUM2, "0.##########")

        Input(MYFILE, DUM2)
        DAT_T.Text = Format(DUM2, "0.##########")

        Input(MYFILE, DUM2)
        DAT_POUT.Text = Format(DUM2, "0.##########")

        Input(MYFILE, DUM2)
        DAT_PIN.Text = Format(DUM2, "0.##########")

        Input(MYFILE, DUM2)
        DAT_PF.Text = Format(DUM2, "0.##########")

        Input(MYFILE, DUM2)
        DAT_E.Text = Format(DUM2, "0.##########")

        Input(MYFILE, DUM2)
        DAT_TIME.Text = Format(DUM2, "0.##########")

        ' The elevation unit comes first in this layout, but it is held in FILE_VERSION and
        ' applied only at the end, because Set_Patm rebuilds the elevation unit list and would
        ' otherwise replace the selection.
        Input(MYFILE, DUMMY)                                    'ZUF ref String

        FILE_VERSION = Convert_Legacy_Units(DUMMY)

        Input(MYFILE, DUMMY)                                    'TUF ref String
        DUMMY = Convert_Legacy_Units(DUMMY)
        Set_List(UNIT_LST_TUS, DUMMY)

        Input(MYFILE, DUMMY)                                    'PUF ref String
        DUMMY = Convert_Legacy_Units(DUMMY)
        Set_List(UNIT_LST_PUS, DUMMY)

        Input(MYFILE, DUMMY)                                    'EUF ref String
        DUMMY = Convert_Legacy_Units(DUMMY)
        Set_List(UNIT_LST_EUS, DUMMY)

        Input(MYFILE, DUMMY)                                    'TUF time ref String
        DUMMY = Convert_Legacy_Units(DUMMY)
        Set_List(UNIT_LST_TIMEUS, DUMMY)

        Input(MYFILE, DUMMY)                                    'TUF vol ref String
        DUMMY = Convert_Legacy_Units(DUMMY)
        Set_List(UNIT_LST_VOLUS, DUMMY)

        ' Gas Equation
        If VERNO Then
            Input(MYFILE, DUM2)
        Else
            Input(MYFILE, DUMMY)
            DUM2 = Map_PipeEq_Str(DUMMY)
        End If

        Set_List_Itemdata(DAT_LST_EQ, DUM2)

        'vent outlet pressure optional inputs flags
        Input(MYFILE, DUM2)
        CK_POUT.CheckState = DUM2

        'final pressure optional inputs flags
        Input(MYFILE, DUM2)
        CK_PF.CheckState = DUM2

        'component data
        COMP_PIPE.Items.Clear()
        'component data
        Input(MYFILE, COMPNO)                                    'INUM into (int)
        If COMPNO >= 0 Then
            For COMP = 0 To COMPNO 'read each ESDU line
                ' LineInput takes the whole line, because Input would split a component string at
                ' its commas.
                DUMMY = LineInput(MYFILE)
                If DUMMY <> "" Then COMP_PIPE.Items.Add(Get_Comp_Str_GC5(DUMMY)) 'string from ESDU list box
            Next COMP
        End If

        COMP_VENT.Items.Clear()
        'component data
        Input(MYFILE, COMPNO)                                    'INUM into (int)
        If COMPNO >= 0 Then
            For COMP = 0 To COMPNO 'read each ESDU line
                DUMMY = LineInput(MYFILE)
                If DUMMY <> "" Then COMP_VENT.Items.Add(Get_Comp_Str_GC5(DUMMY)) 'string from ESDU list box
            Next COMP
        End If

        Input(MYFILE, CALC_ITEM)

        ' Marks the saved calculated quantity by passing the matching label and box to Calc_Click:
        ' 5 for the final pressure and 8 for the elapsed time. Any other value leaves the
        ' selection unchanged.
        Select Case CALC_ITEM
            Case 5
                Calc_Click(CALC_LBL_PF, DAT_PF)
            Case 8
                Calc_Click(CALC_LBL_TIME, DAT_TIME)
        End Select

        Read_GP_GC60(MYFILE, GP, 0)

        'patm method change
        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput((MYFILE))
        LOCAL_PROJECT = LineInput((MYFILE))
        LOCAL_PREPARED = LineInput((MYFILE))
        LOCAL_REVIEWED = LineInput((MYFILE))
        LOCAL_NOTES = CalcNotes.Notes_IO(MYFILE)

        FileClose(MYFILE)

        On Error GoTo 0

        '  display vent elevation units
        Set_List(UNIT_LST_ZUS, FILE_VERSION)

        ' Runs last, so the loaded inputs never show stale calculated volumes and the form reads
        ' as changed and not yet calculated.
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Lays out the whole report on one page, advancing PRINT_Y for each line, and then ends the
    ''' print job. Any error opens a Retry/Cancel prompt.
    ''' </summary>
    Public Sub Print_Handler(sender As Object, e As Drawing.Printing.PrintPageEventArgs)

        'Purpose:   Sends report to printer.

        Dim FLG As Short
        Dim oBASE_PROP_OK As FNCT_PROP.BASE_PROP_OK
        Dim PRINT_ITEM As Short

        APP_CANCEL = 0
        PRINT_ITEM = 0
        ' FLG is passed to every print helper, and its negated value goes to Do_Print_Prgm at the
        ' end.
        FLG = 1
        SKIP_DATE = 0

        PRINT_EVENT = e

        On Error GoTo ERROR_HANDLER

        Calc_Line_Height(PRINT_EVENT)

        'print title
        Do_Print_Title("Pipe Vent Time Calculation", LOCAL_TITLE, FLG)

        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, FLG)
        Do_Print_Filename(FILENAME, FLG)
        'last title entry
        Do_Print_Calc_Title(0, FLG, "")

        ' Each PRINT_LSPACE step leaves one blank line between report sections.
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Comp_List(COMP_PIPE, "Segments To Be Vented...", "No Components Defined For The Segments To Be Vented.", 0, "", 1, FLG)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Conditions...", 0, FLG, 0)

        Do_One_Line("  Initial Pressure", DAT_PIN.Text & " " & UNIT_LST_PUS.Text, FLG, 0)
        ' The final pressure unit comes from the UNITS_PF label, not from a unit list.
        Do_One_Line("  Final Pressure", DAT_PF.Text & " " & UNITS_PF.Text, FLG, 0)
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, FLG)
        Do_One_Line("  Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, FLG, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Comp_List(COMP_VENT, "Vent Connections...", "No Components Defined For The Vent Connections.", 0, "", 1, FLG)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_One_Line("  Outlet Pressure", DAT_POUT.Text & " " & UNITS_POUT.Text, FLG, 0)
        Do_One_Line("  Vent Efficiency", DAT_E.Text & " " & UNIT_LST_EUS.Text, FLG, 0)
        Do_One_Line("  Vent Equation", DAT_LST_EQ.Text, FLG, 0)
        Do_One_Line("  Number Of Vents", DAT_N.Text, FLG, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Time...", 0, FLG, 0)
        Do_One_Line("  Elapsed Time To Vent To Final Pressure", DAT_TIME.Text & " " & UNIT_LST_TIMEUS.Text, FLG, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, FLG, 0)
        Do_One_Line("  Initial Volume", DAT_VOLIN.Text & " " & UNIT_LST_VOLUS.Text, FLG, 0)
        Do_One_Line("  Final Volume", DAT_VOLF.Text & " " & UNITS_VOLF.Text, FLG, 0)
        Do_One_Line("  Change In Volume", DAT_DVOL.Text & " " & UNITS_DVOL.Text, FLG, 0)

        ' Each flag set to 1 includes that base property in the printout and 0 leaves it out;
        ' heating value and compressibility are left out here.
        With oBASE_PROP_OK
            .PB = 1
            .TB = 1
            .V = 1
            .SG = 1
            .CPCV = 1
            .HV = 0
            .PRP = 1

            .PATM = 1
            .PATM_METHOD = 1

            .ZF = 0
            .Z_METHOD = 0
        End With

        Print_Base_Props(GP, oBASE_PROP_OK, PATM, ZF1, FLG, 1)

        Do_Print_Notes_Title(FLG)

        ' The closing note depends on CALC_DONE and then on CALC_ITEM, using the same 5 and 8
        ' codes as the loader.
        If CALC_DONE = 0 Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("*** Calculation Not Completed ***", 0, FLG, 0)
        Else
            If IGNORED <> 0 Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, FLG, 0)
            End If

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Select Case CALC_ITEM
                Case 5
                    Do_Print_Notes("The Final Pressure value was calculated.", 0, FLG, 0)
                Case 8
                    Do_Print_Notes("The Elapsed Time To Vent To Final Pressure value was calculated.", 0, FLG, 0)
            End Select

        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("References:", 0, FLG, 0)
        Do_Print_Notes("Calculation Method - Derived. See the Calculation Reference for documentation.", 0.1, FLG, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, FLG, 0)
        Do_Print_Notes("Vent Pipe Flow Equation - " & Get_Pipe_Eq_Ref(CShort(Get_List_Itemdata(DAT_LST_EQ))), 0.1, FLG, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Calculation Notes:", 0, FLG, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, FLG, 0)

        Do_Print_Prgm(-FLG)

        ' Lets queued events run, so a cancel request can set APP_CANCEL before the result code is
        ' chosen.
        Application.DoEvents()

        If APP_CANCEL = -1 Then
            ' A result code of 0 means printed, -2 means cancelled while printing and -3 means
            ' cancelled after a print error; Do_Print_Msg reports it.
            PRINT_ITEM = -2 'signifies cancel during printing
        Else

        End If

EXIT_HERE:

        ' Setting this to False ends the job after this single page.
        PRINT_EVENT.HasMorePages = False        'enables print button on set print form
        SetPrint.Close() 'unloads print dialog

        On Error GoTo 0

        Set_App_Wait(0)

        Do_Print_Msg(PRINT_ITEM)

        Exit Sub

ERROR_HANDLER:

        ' Cancel jumps to the cleanup at EXIT_HERE; Retry falls through to the plain Resume, which
        ' runs the failing statement again.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = vbCancel Then
            APP_CANCEL = -1
            PRINT_ITEM = -3 'signifies cancel & print error

            Resume EXIT_HERE

        End If

        Resume

    End Sub

    ''' <summary>
    ''' Empties the inputs, component lists, report header fields and file name, then calls
    ''' Clear_Form for the results. The unit lists, equation choice, check boxes and GP keep their
    ''' current values.
    ''' </summary>
    Public Sub Clear_All()

        'Purpose:   Clears all calculator form data and returns to default input field state.
        'Comments:  Used for File>New and when doing INI based open & save.

        CALC_OK = 0

        COMP_PIPE.Items.Clear()

        COMP_VENT.Items.Clear()

        DAT_E.Text = ""

        DAT_N.Text = ""

        DAT_PF.Text = ""

        DAT_PIN.Text = ""

        DAT_POUT.Text = ""

        DAT_T.Text = ""

        DAT_TIME.Text = ""

        DAT_Z.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""

        LOCAL_NOTES = ""
        Clear_Form()
        FILENAME = ""

        Me.Text = "Pipe Vent Time..."

    End Sub

    ''' <summary>
    ''' Switches the elevation field between elevation and atmospheric pressure entry and rebuilds
    ''' its unit list to match. The previous unit text is captured first because rebuilding the list
    ''' replaces it.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        'Purpose:   Sets atmospheric elevation label to, "Elevation" or "Atm Pressure"
        '           and units to default scale units depending on patm method selected.
        '           PA_METHOD   - item from calculator drop list.

        Dim ST As String
        Dim MODE As Short

        'remember what elevation units are
        ST = UNIT_LST_ZUS.Text

        'determine current mode
        MODE = 0
        ' A label that starts with "A" means the field is already in atmospheric pressure mode.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then MODE = 1

        Select Case PA_METHOD
            Case 0
                ' Method 0 only disables the field; the label text and units stay as they were.
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False

            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                ' Atmospheric pressure takes absolute pressure units. If the field was already in
                ' this mode the old unit is kept; otherwise the absolute form of the current gauge
                ' pressure unit is chosen, so pressures stay on one scale.
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)

                If MODE Then
                    Set_List(UNIT_LST_ZUS, ST)
                Else
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If

            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' Elevation mode puts back the unit text captured before the list was rebuilt.
                Set_List(UNIT_LST_ZUS, ST)

        End Select

    End Sub

    ''' <summary>
    ''' Used after inputs change: it recalculates through the Calculate button's handler when
    ''' CALC_OK allows, and otherwise only clears the stale results.
    ''' </summary>
    Public Sub CK_Calc()

        'Purpose:       checks if changed & recalculates if needed.

        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If

    End Sub

End Class
