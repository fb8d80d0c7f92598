Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Screen that filters station data files by a target flow and pressure range and shows the matches
''' in GRD_STA. Any edit to the inputs, units, station type or base conditions goes through
''' Clear_Form, which empties the grid. Listed rows therefore always belong to the current inputs
''' and to the current LST_TYPE selection, and the double-click handler depends on that.
''' </summary>
Friend Class MatchStation
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Flag values for this form: CALC_OK becomes 1 once a list button has run, and CK_Calc reads
	''' it to decide what the Enter key does.
	''' </summary>
	Dim CALC_ITEM As Short
	Dim CK_Q As Single
	Dim FILENAME As String
	Dim FIRST_PAINT As Short
	Dim LOCAL_NOTES As String
	Dim LOCAL_TITLE As String
	Dim OK_LIST As Short
	Dim CALC_OK As Short
	Dim VEL_LIMIT As Single
	Dim PATM As Single
	Dim ZF As Single
	Dim LOCAL_PROJECT As String
	Dim LOCAL_PREPARED As String
	Dim LOCAL_REVIEWED As String
	''' <summary>
	''' CANCEL_OK is 1 only after Cancel; it stops both the ini save on close and the sharing of
	''' values on deactivate.
	''' </summary>
	Dim CALC_DONE As Short
	Dim CANCEL_OK As Short
    Dim FRM_INI_PATH As String
    ''' <summary>
    ''' FORM_LOADING is nonzero only while Load runs. Turn_Off_Match checks it, so events raised
    ''' while the controls are filled do not touch the grid.
    ''' </summary>
    Dim FORM_LOADING As Short
    Dim CHANGED As Short
    Dim HILIT_IDX As Short
    Dim HILIT_CDX As Short
    ''' <summary>
    ''' MATCH_STYLE is -1 until a list runs, then 0 for a filtered match and 1 for list-all;
    ''' Clear_Form resets it, and the print notes read it.
    ''' </summary>
    Dim MATCH_STYLE As Short

    ''' <summary>
    ''' First item written by Save_Data; File_Router sends files that start with it to Get_GC60 with
    ''' version 61.
    ''' </summary>
    Const VER_NO As String = "GC61_MSTA"
    Const FORMNO As Short = 99
    Const FORM_TITLE As String = "Station MatchMaker Specifications"

    Const FILE_EXT As String = "mms"

    ''' <summary>
    ''' Base gas properties. Save_Data and the readers store and load them, Turn_On_Match uses them
    ''' for the flow base conversion, and the print report shows them.
    ''' </summary>
    Dim GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' Any typed change clears the grid, so a listing never stays on screen for values that are no
    ''' longer in the boxes.
    ''' </summary>
    Private Sub DAT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MAX_INP.TextChanged, DAT_MAXQ.TextChanged, DAT_OUTP.TextChanged, DAT_MIN_INP.TextChanged
        Clear_Form()
    End Sub

	Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Form_Got_Focus(eventSender)
	End Sub

	Private Sub DAT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MAX_INP.KeyPress, DAT_MAXQ.KeyPress, DAT_OUTP.KeyPress, DAT_MIN_INP.KeyPress
		' Form_Key_Press_Clear returns the key code it passed through; Enter then re-runs the
		' listing through CK_Calc.
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = System.Windows.Forms.Keys.Return Then CK_Calc()
	End Sub

    ''' <summary>
    ''' Order matters: FORM_LOADING is raised first so that the list fills and Form_Initialize can
    ''' change controls without clearing the grid, and it is lowered only after Make_Grid has built
    ''' the columns.
    ''' </summary>
    Private Sub MatchSta_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CALC_OK = 0
        BASE_BLOCK = 1
        ZF = 1.0#
        FORM_LOADING = 1
        MATCH_STYLE = -1

        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Enable_Help_CMD(Me.Name, CMD_HELP)

        ' Deactivate later passes this STYLE to Clear_Share.
        APPFORM(FORMNO).STYLE = 2

        ' The item data 0 and 1 select the data file extension in Turn_On_Match and the
        ' calculation form opened from the grid, so the two must stay in step.
        With LST_TYPE
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Regulator & Monitor", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Regulator & Relief Valve", 1))
        End With

        Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        Make_List_Units(UNIT_LST_PUS_IN, "PUS", -1)
        Make_List_Units(UNIT_LST_PUS_OUT, "PUS", -1)

        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        Make_Grid()

        FIRST_PAINT = True

        FORM_LOADING = 0

    End Sub

    Private Sub MatchSta_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        ' Shared values are taken only on the first paint, after Load has finished and the unit
        ' lists exist.
        If FIRST_PAINT <> 0 Then

            If PREF(PREF_IDX_SHARE_DATA) Then

                ' A result of 0 leaves the form alone, and 2 hands this form to Set_Shared_Form;
                ' any other value copies each shared field that is not empty, together with its
                ' unit.
                Select Case Ck_Shared_Form(FORMNO)

                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME : Set_Shared_Form(Me)
                    Case Else
                        With SHARED_STA_DATA

                            If .Q_MAX <> "" Then
                                Me.DAT_MAXQ.Text = .Q_MAX
                                Set_List(Me.UNIT_LST_QUS, .QUS)
                            End If
                            If .P1_MIN <> "" Then
                                Me.DAT_MIN_INP.Text = .P1_MIN
                                Set_List(Me.UNIT_LST_PUS_IN, .PUS)
                                ' Called directly so the UNITS_PUS label follows the inlet unit,
                                ' which the maximum inlet pressure also uses.
                                UNIT_LST_PUS_IN_SelectedIndexChanged(UNIT_LST_PUS_IN, New System.EventArgs())
                            End If
                            If .P1_MAX <> "" Then Me.DAT_MAX_INP.Text = .P1_MAX
                            If .SET_P_UP <> "" Then
                                Me.DAT_OUTP.Text = .SET_P_UP
                                Set_List(Me.UNIT_LST_PUS_OUT, .SET_PUS_UP)
                            End If

                        End With

                End Select

            End If

            FIRST_PAINT = 0

            ' Setting the text boxes above goes through Clear_Form and sets CHANGED to 1; resetting it
            ' here means values filled in on paint do not count as user edits.
            CHANGED = 0
        End If


    End Sub

    Private Sub MatchSta_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Writes the current inputs to this form's own ini file under FRM_INI_PATH; a cancelled
        ' close skips the write.
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")

        Save_Form(Me, FORMNO, 0, 1)

        ' Pairs with BASE_BLOCK = 1 in Load.
        BASE_BLOCK = 0

    End Sub

    ''' <summary>
    ''' Writes the file layout that Get_GC60 reads: the version tag, the program version, the four
    ''' numbers, the station type item data, three unit names, the GP block, and then the title,
    ''' project, prepared-by, reviewed-by and notes lines. A failed write shows an error message.
    ''' </summary>
    Public Sub Save_Data(ByRef FILE As String)

        On Error GoTo SAVE_ERR

        Dim FNO As Short = FreeFile()

        FileOpen(FNO, FILE, OpenMode.Output)

        PrintLine(FNO, VER_NO)
        PrintLine(FNO, PRGM_VER)
        ' WriteLine stores numbers in delimited form so that Input can read them back; CVal turns
        ' the text into a number first.
        WriteLine(FNO, CVal(DAT_MAXQ.Text))
        WriteLine(FNO, CVal(DAT_MIN_INP.Text))
        WriteLine(FNO, CVal(DAT_MAX_INP.Text))
        WriteLine(FNO, CVal(DAT_OUTP.Text))
        PrintLine(FNO, Get_List_Itemdata(Me.LST_TYPE))
        PrintLine(FNO, Me.UNIT_LST_QUS.Text)
        PrintLine(FNO, Me.UNIT_LST_PUS_IN.Text)
        PrintLine(FNO, Me.UNIT_LST_PUS_OUT.Text)
        Write_GP(FNO, GP)
        PrintLine(FNO, LOCAL_TITLE)
        PrintLine(FNO, LOCAL_PROJECT)
        PrintLine(FNO, LOCAL_PREPARED)
        PrintLine(FNO, LOCAL_REVIEWED)
        PrintLine(FNO, LOCAL_NOTES)

        FileClose(FNO)
        CHANGED = 0

        On Error GoTo 0

        Exit Sub

SAVE_ERR:
        FileClose(FNO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    ''' <summary>
    ''' Empties the grid and clears OK_LIST; Clear_Form calls it for every change made after
    ''' loading.
    ''' </summary>
    Public Sub Turn_Off_Match()

        If FORM_LOADING Then Return

        GRD_STA.Rows.Clear()
        OK_LIST = 0

    End Sub

    Private Sub MatchSta_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate

        ' Values are not shared after a cancel, or when PREF(2) is off.
        If CANCEL_OK Then Return

        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Return

        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)

        ' Fills the same SHARED_STA_DATA fields that the Paint handler reads back. P1_MAX has no
        ' unit field of its own and shares PUS with P1_MIN.
        With SHARED_STA_DATA

            .Q_MAX = Me.DAT_MAXQ.Text
            .QUS = Me.UNIT_LST_QUS.Text
            .P1_MIN = Me.DAT_MIN_INP.Text
            .P1_MAX = Me.DAT_MAX_INP.Text
            .PUS = Me.UNIT_LST_PUS_IN.Text
            .SET_P_UP = Me.DAT_OUTP.Text
            .SET_PUS_UP = Me.UNIT_LST_PUS_OUT.Text

        End With

    End Sub

    ''' <summary>
    ''' CHANGED and MATCH_STYLE are reset even during load; only the grid clearing waits until
    ''' loading is over.
    ''' </summary>
    Sub Clear_Form()

        CHANGED = 1
        MATCH_STYLE = -1

        If FORM_LOADING Then Return

        Turn_Off_Match()

    End Sub

    ''' <summary>
    ''' STYLE 0 lists only the stations whose rated ranges hold every target; any other value lists
    ''' every usable file of the selected type. The caller must clear the grid first, because rows
    ''' are written by index starting at 0.
    ''' </summary>
    Sub Turn_On_Match(ByRef STYLE As Short)

        Dim ATF_QMAX As Double
        Dim ATF_PMIN As Single
        Dim ATF_PMAX As Single
        Dim ATF_PSET As Single
        Dim CK_QMIN As Double
        Dim CK_QMAX As Double
        Dim CK_PIMIN As Single
        Dim CK_PIMAX As Single
        Dim CK_POMIN As Single
        Dim CK_POMAX As Single
        Dim GP_PB As Single
        Dim GP_TB As Single
        Dim GP_SG As Single
        Dim GP_MU As Single
        Dim CK_QFACT As Single
        Dim CK_PFACT As Single
        Dim CK_POFACT As Single
        Dim MATCH_OK As Short
        Dim DATAFILE As String
        Dim METHODS As String
        Dim GP_HV As Single
        Dim GP_CPCV As Single
        Dim TEMP_CVAL As Single
        Dim COUNT As Short
        Dim MATCH_COUNT As Short
        Dim PF As Short
        Dim TEMP_DESC As String = ""
        Dim TEMP_FILE As String = ""
        Dim TEMP_SKETCH As String = ""

        Select Case STYLE
            Case 0 : MATCH_STYLE = 0
            Case 1 : MATCH_STYLE = 1
        End Select

        ' Each unit factor turns the typed value into the units the station files are compared in;
        ' the grid later divides by the same factor to show values in the user's units.
        CK_QFACT = Calc_Fact("QUS", Me.UNIT_LST_QUS.Text, 0)
        ATF_QMAX = CVal(Me.DAT_MAXQ.Text) * CK_QFACT

        CK_PFACT = Calc_Fact("PUS", Me.UNIT_LST_PUS_IN.Text, 0)
        ATF_PMIN = CVal(Me.DAT_MIN_INP.Text) * CK_PFACT
        ATF_PMAX = CVal(Me.DAT_MAX_INP.Text) * CK_PFACT

        CK_POFACT = Calc_Fact("PUS", Me.UNIT_LST_PUS_OUT.Text, 0)
        ATF_PSET = CVal(Me.DAT_OUTP.Text) * CK_POFACT

        ' Checks run in this order and only the first failure is reported, with focus moved to the
        ' field at fault. Negative values are rejected, the maximum inlet pressure may not be
        ' below the minimum, and the outlet pressure must be strictly below the minimum inlet
        ' pressure.
        If ATF_QMAX < 0 Then

            MsgBox("Unacceptable Maximum Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_MAXQ.Focus()

        ElseIf ATF_PMIN < 0 Then

            MsgBox("Unacceptable Minimum Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_MIN_INP.Focus()

        ElseIf ATF_PMAX < 0 Then

            MsgBox("Unacceptable Maximum Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_MAX_INP.Focus()

        ElseIf ATF_PMAX < ATF_PMIN Then

            MsgBox("The Maximum Inlet Pressure Is Less Than The Minimum Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_MIN_INP.Focus()

        ElseIf ATF_PSET < 0 Then

            MsgBox("Unacceptable Outlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_OUTP.Focus()

        ElseIf ATF_PSET >= ATF_PMIN Then

            MsgBox("Unacceptable Outlet Pressure Value - Must Be Less Than The Minimum Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_OUTP.Focus()

        ElseIf Get_GP_Calc_Values(GP, GP_PB, GP_TB, GP_SG, GP_MU, GP_CPCV, GP_HV, TEMP_FILE, _
                                  0, 0, 0) < 0 Then

            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()

        Else

            ' The type item data picks the file extension to scan; an unknown type returns before
            ' the wait cursor is set.
            Select Case Get_List_Itemdata(LST_TYPE)
                Case 0 : DATAFILE = "mon"
                Case 1 : DATAFILE = "rrs"
                Case Else : Exit Sub
            End Select

            ' Scales the target flow by the base pressure and temperature held in GP. For example,
            ' GP_PB = 29.4 and GP_TB = 520 give 29.4/14.7*520/520 = 2, so a target of 100 is
            ' compared as 200; GP_PB = 14.7 with GP_TB = 520 gives 1 and leaves the flow
            ' unchanged.
            TEMP_CVAL = GP_PB / 14.7# * 520 / GP_TB
            ATF_QMAX = ATF_QMAX * TEMP_CVAL

            Set_App_Wait(-1)

            COUNT = 0
            MATCH_COUNT = 0

            ' Starts the directory enumeration; each Dir$() with no arguments inside the loop
            ' returns the next matching name.
            METHODS = Dir$(FILE_PATH & "*." & DATAFILE)

            ' The loop ends when the enumeration is exhausted. A Dir$ call with a pattern anywhere
            ' inside the loop would restart the search.
            Do Until METHODS = "" ' Don't Change This

                Get_Match_Sta_Data(FILE_PATH & METHODS, PF, CK_QMIN, CK_QMAX, CK_PIMIN, CK_PIMAX, _
                                   CK_POMIN, CK_POMAX, TEMP_DESC, TEMP_SKETCH)

                MATCH_OK = 0

                ' In list-all mode every file with a nonzero PF is listed. A file whose PF is zero
                ' is never listed in either mode.
                If STYLE <> 0 And PF <> 0 Then

                    MATCH_OK = 1

                ElseIf PF Then

                    ' Every bound is inclusive, and both the minimum and the maximum target inlet
                    ' pressure must lie inside the station's inlet range. For example, a station
                    ' rated 50 to 200 matches targets of 60 and 150, but fails if the maximum
                    ' target is 250.
                    If ATF_QMAX >= CK_QMIN And ATF_QMAX <= CK_QMAX Then

                        If ATF_PMIN >= CK_PIMIN And ATF_PMIN <= CK_PIMAX Then

                            If ATF_PMAX >= CK_PIMIN And ATF_PMAX <= CK_PIMAX Then

                                If ATF_PSET >= CK_POMIN And ATF_PSET <= CK_POMAX Then MATCH_OK = 1

                            End If

                        End If

                    End If

                End If

                If MATCH_OK Then

                    With GRD_STA

                        ' Rows.Add(1) appends one row, and COUNT is its index only because the
                        ' grid was empty when the scan began.
                        .Rows.Add(1)
                        .Rows(COUNT).Cells("DESC").Value = TEMP_DESC
                        ' Stored bounds are turned back into the user's units; flow is also
                        ' divided by TEMP_CVAL so that it is shown on the same base as the typed
                        ' target.
                        .Rows(COUNT).Cells("Q_MIN").Value = CK_QMIN / CK_QFACT / TEMP_CVAL
                        .Rows(COUNT).Cells("Q_MAX").Value = CK_QMAX / CK_QFACT / TEMP_CVAL
                        .Rows(COUNT).Cells("PI_MIN").Value = CK_PIMIN / CK_PFACT
                        .Rows(COUNT).Cells("PI_MAX").Value = CK_PIMAX / CK_PFACT
                        .Rows(COUNT).Cells("PO_MIN").Value = CK_POMIN / CK_POFACT
                        .Rows(COUNT).Cells("PO_MAX").Value = CK_POMAX / CK_POFACT
                        ' The bare file name is stored; the double-click handler adds FILE_PATH
                        ' back on.
                        .Rows(COUNT).Cells("FILENAME").Value = METHODS
                        .Rows(COUNT).Cells("DRAWING").Value = TEMP_SKETCH

                    End With

                    COUNT = COUNT + 1
                    MATCH_COUNT = COUNT

                End If

                METHODS = Dir$()

            Loop

            HILIT_CDX = -1

            Set_App_Wait(0)

            ' A scan with no matches still leaves CALC_OK at 1, so Enter will run the listing
            ' again.
            If MATCH_COUNT = 0 Then
                MsgBox("No Matches Found.", MsgBoxStyle.Critical, "LantaNia Error...")
            Else
                MsgBox(Format(MATCH_COUNT, "") & " Matches Found.", MsgBoxStyle.OkOnly, "LantaNia Message...")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads the older file layout. After the version tag and the program line come two counts, and
    ''' the loop skips EPIVOT + 1 items (EPIVOT = 3 skips four) before the same fields that Get_GC60
    ''' reads. Unit names are passed through Convert_Legacy_Units first. Errors are ignored, so a
    ''' short file leaves the fields it did not reach unchanged.
    ''' </summary>
    Sub Get_GC50(ByRef DATAFILE As String)

        Dim FNO As Short
        Dim COUNT As Short
        Dim VAL As Single
        Dim BPIVOT As Short
        Dim EPIVOT As Short
        Dim LTEXT As String = ""

        On Error Resume Next

        CALC_OK = 0

        FNO = FreeFile()

        FileOpen(FNO, DATAFILE, OpenMode.Input)

        Input(FNO, LTEXT)
        LTEXT = LineInput(FNO)
        Input(FNO, BPIVOT)
        Input(FNO, EPIVOT)

        For COUNT = 0 To EPIVOT
            Input(FNO, LTEXT)
        Next

        Input(FNO, VAL)
        Me.DAT_MAXQ.Text = Format(VAL, "0.##########")
        Input(FNO, VAL)
        Me.DAT_MIN_INP.Text = Format(VAL, "0.##########")
        Input(FNO, VAL)
        Me.DAT_MAX_INP.Text = Format(VAL, "0.##########")
        Input(FNO, VAL)
        Me.DAT_OUTP.Text = Format(VAL, "0.##########")
        Input(FNO, COUNT)
        Set_List_Itemdata(Me.LST_TYPE, COUNT)

        LTEXT = LineInput(FNO)
        LTEXT = Convert_Legacy_Units(LTEXT)
        Set_List(Me.UNIT_LST_QUS, Trim(LTEXT))

        LTEXT = LineInput(FNO)
        LTEXT = Convert_Legacy_Units(LTEXT)
        Set_List(Me.UNIT_LST_PUS_IN, Trim(LTEXT))

        LTEXT = LineInput(FNO)
        LTEXT = Convert_Legacy_Units(LTEXT)
        Set_List(Me.UNIT_LST_PUS_OUT, Trim(LTEXT))

        ' The unit label is set here because the maximum inlet pressure shares the minimum inlet
        ' unit list.
        UNITS_PUS.Text = Me.UNIT_LST_PUS_IN.Text

        Read_GP_GC60(FNO, GP, 0)

        FileClose(FNO)

        On Error GoTo 0

        ' Loading fills the text boxes, so the grid is cleared and any earlier listing goes away.
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Unlike Clear_Form, this also blanks the four inputs and drops the file name from the title
    ''' bar; units, type and GP are kept.
    ''' </summary>
    Sub Clear_All()

        CALC_OK = 0

        DAT_MAXQ.Text = ""
        DAT_MIN_INP.Text = ""
        DAT_MAX_INP.Text = ""
        DAT_OUTP.Text = ""

        Clear_Form()

        FILENAME = ""
        Me.Text = FORM_TITLE & "..."

    End Sub

    ''' <summary>
    ''' Acts only on the File Name and Drawing columns, found by the index that Make_Grid gave them;
    ''' clicks on other columns do nothing.
    ''' </summary>
    Private Sub GRD_STA_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GRD_STA.DoubleClick

        Dim TEMP_FILE As String
        Dim TEMP_VER As String = ""
        Dim FNO As Short
        Dim lResult As Short = 0

        With GRD_STA
            If .CurrentCell Is Nothing Then Exit Sub
            Select Case .CurrentCell.ColumnIndex

                Case 7 'FILENAME

                    ' The first item of the station file is read only to learn its version, then
                    ' the file is handed to the calculation form for the current station type.
                    TEMP_FILE = CType(.CurrentCell.Value, String)

                    If TEMP_FILE = "" Then Exit Sub
                    TEMP_FILE = FILE_PATH & TEMP_FILE

                    FNO = FreeFile()
                    FileOpen(FNO, TEMP_FILE, OpenMode.Input)

                    Input(FNO, TEMP_VER)
                    FileClose(FNO)

                    ' Routing follows the current LST_TYPE selection, which is safe because
                    ' changing the type clears the grid.
                    Select Case Get_List_Itemdata(Me.LST_TYPE)
                        Case 0
                            If TEMP_VER = "GC61_MON" Then
                                CalcMonitor.Show()
                                CalcMonitor.Get_GC60(TEMP_FILE, 61)
                            ElseIf TEMP_VER = "GC60_MON" Then
                                CalcMonitor.Show()
                                CalcMonitor.Get_GC60(TEMP_FILE, 60)
                            Else
                                MsgBox("Unsupported File Version - Save The File In The Current Version Of LantaNia & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                            End If

                        Case 1
                            If TEMP_VER = "GC60_RRS" Then
                                CalcRegRlf.Show()
                                CalcRegRlf.Get_GC60(TEMP_FILE, 60)
                            ElseIf TEMP_VER = "GC61_RRS" Then
                                CalcRegRlf.Show()
                                CalcRegRlf.Get_GC60(TEMP_FILE, 61)
                            Else
                                MsgBox("Unsupported File Version - Save The File In The Current Version Of LantaNia & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                            End If

                    End Select

                Case 8 'DRAWING

                    TEMP_FILE = CType(.CurrentCell.Value, String)

                    If TEMP_FILE <> "" Then

                        ' File_Ck confirms the drawing exists before ShellExecute opens it with
                        ' its associated program.
                        If File_Ck(FILE_PATH & TEMP_FILE, 0) Then

                            On Error Resume Next

                            ' lResult starts at 0, so if the call raises an error it stays 0 and
                            ' the failure message below is shown.
                            lResult = ShellExecute(LantaNia.Handle.ToInt32(), "OPEN", FILE_PATH & TEMP_FILE, "", "", 1)

                            On Error GoTo 0

                            ' ShellExecute returns a value above 32 on success and 32 or less on
                            ' failure.
                            If lResult <= 32 Then
                                MsgBox("An Error Occurred While Trying To Display The Selected Drawing File.", MsgBoxStyle.Critical, "LantaNia Error...")
                            End If

                        Else
                            MsgBox("The Selected Drawing File (" & FILE_PATH & TEMP_FILE & ") Could Not Be Found.", MsgBoxStyle.Critical, "LantaNia Error...")
                        End If

                    End If

            End Select
        End With

    End Sub

    Private Sub UNIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged, UNIT_LST_PUS_OUT.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS_IN.KeyPress, UNIT_LST_QUS.KeyPress, UNIT_LST_PUS_OUT.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Prints the whole report in one call, so HasMorePages is always set to False at the end. The
    ''' layout is: header, inputs, base properties, matched rows, match comment, notes. PAGE_STAT is
    ''' passed to every print helper. PRT_FAIL tells Do_Print_Msg the outcome: 0 for done, -2 when
    ''' cancelled during printing, and -3 when the user cancels after a print error.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim ROW_COUNT As Short
        Dim A1 As String
        Dim B1 As String
        Dim C1 As String
        Dim D1 As String
        Dim E1 As String
        Dim F1 As String
        Dim PRT_BASE As FNCT_PROP.BASE_PROP_OK
        Dim PAGE_STAT As Short

        Dim PRT_FAIL As Short = 0

        APP_CANCEL = 0

        SKIP_DATE = 0
        PRINT_EVENT = e

        On Error GoTo TRAP_ERR

        Calc_Line_Height(PRINT_EVENT)

        PAGE_STAT = 1

        Do_Print_Title(FORM_TITLE, LOCAL_TITLE, PAGE_STAT)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_STAT)
        Do_Print_Filename(FILENAME, PAGE_STAT)

        Do_Print_Section_Title("Station Specifications...", PAGE_STAT, 1)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_One_Line("Station Configuration", Me.LST_TYPE.Text, PAGE_STAT, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Target Operating Data...", 0, PAGE_STAT, 0)
        Do_One_Line("  Maximum Flow Rate", Me.DAT_MAXQ.Text & " " & Me.UNIT_LST_QUS.Text, PAGE_STAT, 0)
        Do_One_Line("  Minimum Inlet Pressure", Me.DAT_MIN_INP.Text & " " & Me.UNIT_LST_PUS_IN.Text, PAGE_STAT, 0)
        Do_One_Line("  Maximum Inlet Pressure", Me.DAT_MAX_INP.Text & " " & Me.UNIT_LST_PUS_IN.Text, PAGE_STAT, 0)
        Do_One_Line("  Outlet Pressure", Me.DAT_OUTP.Text & " " & Me.UNIT_LST_PUS_OUT.Text, PAGE_STAT, 0)

        ' Of these flags only base pressure and base temperature are set to 1 for
        ' Print_Base_Props; the rest are 0.
        PRT_BASE.PB = 1
        PRT_BASE.TB = 1
        PRT_BASE.V = 0
        PRT_BASE.SG = 0
        PRT_BASE.CPCV = 0
        PRT_BASE.HV = 0
        PRT_BASE.PRP = 0
        PRT_BASE.PATM = 0
        PRT_BASE.PATM_METHOD = 0
        PRT_BASE.ZF = 0
        PRT_BASE.Z_METHOD = 0

        Print_Base_Props(GP, PRT_BASE, PATM, ZF, PAGE_STAT, 1)

        If GRD_STA.Enabled Then

            Do_Print_Section_Title("Matching Stations (Dimensional Units As Shown Above)...", PAGE_STAT, 1)

            PRINT_Y = PRINT_Y + PRINT_LSPACE

            With GRD_STA
                A1 = .Columns("DESC").HeaderText
                B1 = "Flow, Min/Max"
                C1 = "P In, Min/Max"
                D1 = "P Out, Min/Max"
                E1 = .Columns("FILENAME").HeaderText
                F1 = .Columns("DRAWING").HeaderText
                Do_Print_Six_Line(A1, "", B1, "", C1, "", D1, "", E1, "", F1, "", PAGE_STAT, 30, 15, 15, 15, 30, 30)
                ' Cells are read by column index in Make_Grid order; each pair of minimum and
                ' maximum values is joined with a slash.
                For ROW_COUNT = 0 To (.RowCount - 1)
                    A1 = "   " & .Item(0, ROW_COUNT).Value
                    B1 = .Item(1, ROW_COUNT).Value & "/" & .Item(2, ROW_COUNT).Value
                    C1 = .Item(3, ROW_COUNT).Value & "/" & .Item(4, ROW_COUNT).Value
                    D1 = .Item(5, ROW_COUNT).Value & "/" & .Item(6, ROW_COUNT).Value
                    E1 = .Item(7, ROW_COUNT).Value
                    F1 = .Item(8, ROW_COUNT).Value
                    Do_Print_Six_Line("", A1, "", B1, "", C1, "", D1, "", E1, "", F1, PAGE_STAT, 30, 15, 15, 15, 30, 30)
                Next
            End With

        End If

        Do_Print_Notes_Title(PAGE_STAT)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' Explains how the listed rows were chosen, using the style set by the last list run;
        ' after any change Clear_Form has set it back to -1.
        If MATCH_STYLE <> -1 Then

            Do_Print_Notes("Comments:", 0, PAGE_STAT, 0)

            Select Case MATCH_STYLE

                Case 0 : Do_Print_Notes("Matching stations were selected by comparing their design flow and pressure ratings to the specified target values.", 0.1!, PAGE_STAT, 0)
                Case 1 : Do_Print_Notes("All devices associated with the specified station type were listed. No operational values were considered.", 0.1!, PAGE_STAT, 0)

            End Select

        Else

            Do_Print_Notes("*** No Match Performed ***", 0, PAGE_STAT, 0)

        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Do_Print_Notes("Notes:", 0, PAGE_STAT, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1!, PAGE_STAT, 0)

        Do_Print_Prgm(-PAGE_STAT)

        ' Lets a cancel request that was raised during printing set APP_CANCEL before the result
        ' is reported.
        Application.DoEvents()

        If APP_CANCEL = -1 Then

            PRT_FAIL = -2

        Else

        End If

' The error trap and the normal path both end here, so the print dialog is always closed and the
' wait cursor always reset.
exit_Sub:

        PRINT_EVENT.HasMorePages = False

        SetPrint.Close()

        On Error GoTo 0

        Set_App_Wait(0)
        Do_Print_Msg(PRT_FAIL)

        Exit Sub

TRAP_ERR:

        ' Retry resumes at the statement that failed; Cancel records the failure and jumps to the
        ' common exit.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            PRT_FAIL = -3
            Resume exit_Sub
        End If
        Resume

    End Sub

    ''' <summary>
    ''' Enter-key action: after any list button has run, Enter calls the list-all handler; otherwise
    ''' it only clears the form.
    ''' </summary>
    Sub CK_Calc()

        If CALC_OK Then CMD_LIST_ALL_Click(CMD_LIST_ALL, New System.EventArgs()) Else Clear_Form()

    End Sub

    ''' <summary>
    ''' Column names are used by Turn_On_Match and Print_Handler, and the indices 7 and 8 by the
    ''' double-click handler, so the order and names must stay as set here.
    ''' </summary>
    Sub Make_Grid()
        With Me.GRD_STA

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(&H80000008)
            .RowHeadersVisible = False

            .ColumnCount = 9

            .Columns(0).Name = "DESC"
            .Columns(0).HeaderText = "Description"

            .Columns(1).Name = "Q_MIN"
            .Columns(1).HeaderText = "Flow Rate, Min"
            ' Flow columns use one DEC format entry and the four pressure columns another.
            .Columns(1).DefaultCellStyle.Format = DEC(6).FORMAT_STR

            .Columns(2).Name = "Q_MAX"
            .Columns(2).HeaderText = "Flow Rate, Max"
            .Columns(2).DefaultCellStyle.Format = DEC(6).FORMAT_STR

            .Columns(3).Name = "PI_MIN"
            .Columns(3).HeaderText = "Inlet Pressure, Min"
            .Columns(3).DefaultCellStyle.Format = DEC(10).FORMAT_STR

            .Columns(4).Name = "PI_MAX"
            .Columns(4).HeaderText = "Inlet Pressure, Max"
            .Columns(4).DefaultCellStyle.Format = DEC(10).FORMAT_STR

            .Columns(5).Name = "PO_MIN"
            .Columns(5).HeaderText = "Outlet Pressure, Min"
            .Columns(5).DefaultCellStyle.Format = DEC(10).FORMAT_STR

            .Columns(6).Name = "PO_MAX"
            .Columns(6).HeaderText = "Outlet Pressure, Max"
            .Columns(6).DefaultCellStyle.Format = DEC(10).FORMAT_STR

            .Columns(7).Name = "FILENAME"
            .Columns(7).HeaderText = "File Name"

            .Columns(8).Name = "DRAWING"
            .Columns(8).HeaderText = "Drawing File"

        End With
    End Sub

    Private Sub D_GRD_STA_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Sub Hilit_Row(ByRef CLEAR_ONLY As Short)

    End Sub

    Private Sub IMG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Sub Sort_Rows(ByRef STYLE As Short)

    End Sub

    ''' <summary>
    ''' Reads the layout written by Save_Data; for verno 61 the text lines after the GP block are
    ''' read too. verno 61 passes 1 to Read_GP_GC60
    ''' and verno 60 passes 0. Errors are ignored, so an unreadable file leaves the remaining fields
    ''' unchanged.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, verno As Short)

        Dim FNO As Short
        Dim COUNT As Short
        Dim VAL As Single
        Dim LTEXT As String = ""

        On Error Resume Next

        CALC_OK = 0

        FNO = FreeFile()

        FileOpen(FNO, DATAFILE, OpenMode.Input)

        ' The version tag is read with Input and the program version with LineInput, the same way
        ' Save_Data wrote them.
        Input(FNO, LTEXT)
        LTEXT = LineInput(FNO)
        Input(FNO, VAL)
        Me.DAT_MAXQ.Text = Format(VAL, "0.##########")
        Input(FNO, VAL)
        Me.DAT_MIN_INP.Text = Format(VAL, "0.##########")
        Input(FNO, VAL)
        Me.DAT_MAX_INP.Text = Format(VAL, "0.##########")
        Input(FNO, VAL)
        Me.DAT_OUTP.Text = Format(VAL, "0.##########")
        Input(FNO, COUNT)
        Set_List_Itemdata(Me.LST_TYPE, COUNT)
        LTEXT = LineInput(FNO)
        Set_List(Me.UNIT_LST_QUS, Trim(LTEXT))
        LTEXT = LineInput(FNO)
        Set_List(Me.UNIT_LST_PUS_IN, Trim(LTEXT))
        LTEXT = LineInput(FNO)
        Set_List(Me.UNIT_LST_PUS_OUT, Trim(LTEXT))

        UNITS_PUS.Text = Me.UNIT_LST_PUS_IN.Text

        If verno > 60 Then
            Read_GP_GC60(FNO, GP, 1)
            LOCAL_TITLE = LineInput(FNO)
            LOCAL_PROJECT = LineInput(FNO)
            LOCAL_PREPARED = LineInput(FNO)
            LOCAL_REVIEWED = LineInput(FNO)
            LOCAL_NOTES = CalcNotes.Notes_IO(FNO)
        Else
            Read_GP_GC60(FNO, GP, 0)
        End If

        FileClose(FNO)

        On Error GoTo 0

        ' Clears any listing, because the inputs now come from the file.
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Clear_Form empties the grid before Turn_On_Match adds rows from index 0.
    ''' </summary>
    Private Sub CMD_LIST_ALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_LIST_ALL.Click

        Clear_Form()
        CALC_OK = 1
        Turn_On_Match(1)

    End Sub

    Private Sub CMD_OPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_OPEN.Click

        ' After a successful open the listing is cleared and the title bar shows the file name in
        ' lower case.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then

            CALC_OK = 0

            Clear_Form()
            CHANGED = 0

            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."

        End If

    End Sub

    Private Sub CMD_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SAVE.Click

        ' File_IO returns "CANCEL" when the user backs out; otherwise the data is written to
        ' FILENAME.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then

            Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."

        End If

    End Sub

    Private Sub CMD_PRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PRINT.Click

        ' The print setup dialog sets APP_CANCEL when the user backs out, and then nothing is
        ' printed.
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub

        Print_Calc(Me)

    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        ' Clears the cancel flag so the close handler saves the ini file.
        CANCEL_OK = 0
        Me.Close()

    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

        ' New base conditions are taken only if the dialog was not cancelled, and the grid is
        ' cleared because listed flows depend on the base values.
        Set_Base_Props(0, GP)

        If APP_CANCEL = 0 Then

            Get_Base_Props(0, GP)
            Clear_Form()

        End If

    End Sub

    Private Sub CMD_LIST_MATCH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_LIST_MATCH.Click

        Clear_Form()
        CALC_OK = 1
        Turn_On_Match(0)

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' The close handler sees this flag and skips the ini save.
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Show_Help_PDF(Me.Name)
    End Sub

    ''' <summary>
    ''' Keeps the unit label beside the maximum inlet pressure in step with the shared inlet unit
    ''' list.
    ''' </summary>
    Private Sub UNIT_LST_PUS_IN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_PUS_IN.SelectedIndexChanged
        UNITS_PUS.Text = UNIT_LST_PUS_IN.Text
        Clear_Form()
    End Sub

    Private Sub LST_TYPE_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LST_TYPE.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, e, True)
        If KeyAscii = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Clearing on a type change keeps grid rows consistent with the calculation form the
    ''' double-click opens.
    ''' </summary>
    Private Sub LST_TYPE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_TYPE.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub MatchStation_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.LST_TYPE.Focus()
    End Sub

    Private Sub GRD_STA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GRD_STA.KeyPress
        Form_Key_Press_Clear(Me, e, False)
    End Sub

    Private Sub GRD_STA_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GRD_STA.CellClick

    End Sub

    ''' <summary>
    ''' Returns 1 once a known version has been read, 0 for "CANCEL", and -1 for an unknown version
    ''' tag. Tags for versions 61 and 60 go to Get_GC60, and version 50 goes to Get_GC50.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case VER_NO
                Get_GC60(filename, 61)
            Case "GC60_MSTA"
                Get_GC60(filename, 60)
            Case "GC50_MSTA"
                Get_GC50(filename)
            Case "CANCEL" 'Special Code
                Exit Function
            Case Else       'Code not recognized
                'Flag as not found 
                File_Router = -1
                Exit Function
        End Select
        File_Router = 1         'File was processed
        Exit Function
    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(Me.CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click

        ' A new MatchStation makes itself an MDI child in its constructor; Open_Duplicate_Form
        ' receives the current form as its first argument and the new one as its second.
        Dim newForm As New MatchStation
        Open_Duplicate_Form(Me, newForm)

    End Sub

End Class
