Option Strict Off
Option Explicit On
Imports System.Drawing.Printing

''' <summary>
''' Form that takes target operating data, filters the catalogue held in METER into the GRD results
''' grid, and saves, opens, prints and shares that specification with other forms.
''' </summary>
Friend Class MatchMeter
	Inherits System.Windows.Forms.Form
	
	Private FILENAME As String
	''' <summary>
	''' Set to True once Load has finished; the first Paint reads it to pull shared meter data into
	''' the inputs a single time, then clears it.
	''' </summary>
	Private FIRST_PAINT As Short
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	''' <summary>
	''' Reset by Open and Clear but not read anywhere in this class.
	''' </summary>
	Private CALC_OK As Short
	''' <summary>
	''' Atmospheric pressure from the last Turn_On_Match, kept at class level because Print_Handler
	''' passes it to Print_Base_Props after the match has run.
	''' </summary>
	Private PATM As Single
	Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    ''' <summary>
    ''' 1 means the form is closing through Cancel, so FormClosed skips the .ini save and Deactivate
    ''' skips publishing shared data; Close sets it back to 0.
    ''' </summary>
    Private CANCEL_OK As Short
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' 1 while Load runs, so list events fired during setup do not try to clear the grid through
    ''' Clear_Form and Turn_Off_Match.
    ''' </summary>
    Private FORM_LOADING As Short
    Private HILIT_IDX As Short
    Private HILIT_CDX As Short
    ''' <summary>
    ''' -1 means no match shown since the last clear; 0 means a filtered match and 1 means list-all.
    ''' Print_Handler picks its comment text from this value.
    ''' </summary>
    Private MATCH_STYLE As Short
    ''' <summary>
    ''' Reset to 0 on the first Paint, an open, a save and Deactivate; nothing in this class sets it
    ''' to anything else.
    ''' </summary>
    Private CHANGED As Short
    Private EDIT_ROW As Short
    Private EDIT_COL As Short
    ''' <summary>
    ''' Base gas properties for this form: filled by Get_Base_Props or the file readers, written by
    ''' Write_GP, and read by Turn_On_Match, Set_Patm and printing.
    ''' </summary>
    Private GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' Tag written on the first line of every saved file; File_Router compares a file's tag with it
    ''' to choose the reader.
    ''' </summary>
    Const VER_NO As String = "GC61_MMTR"
    Const FORMNO As Short = 103
    Const FORM_TITLE As String = "Meter MatchMaker Specifications"
    ''' <summary>
    ''' Extension passed to the open and save dialogs.
    ''' </summary>
    Const FILE_EXT As String = "mmm"
	
	Private Sub CMD_ALL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ALL.Click
		
		' List-all mode (style 1) skips the flow and pressure tests in Match_Meter and lists every
		' displayed catalogue meter of the chosen type and manufacturer.
		Clear_Form()
		Turn_On_Match(1)
		GRD.Focus()
		
	End Sub
	
	Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
		
		' Shows the base conditions for GP; when the user cancels, app_cancel is set and GP is
		' left as it was.
		Call FNCT_BASE.Set_Base_Props(0, GP)
		
		If app_cancel Then
			
		Else
            Call FNCT_BASE.Get_Base_Props(0, GP)

            ' The atmospheric pressure method may have changed, so the Z label, its unit list and
            ' its enabled state are rebuilt before the old results are cleared.
            Call Set_Patm(GP.PATM_METHOD)

            Call Clear_Form()
		End If
		
	End Sub
	
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click

        ' Flag is set before Close so FormClosed skips the save and Deactivate does not publish
        ' the half-edited values.
        CANCEL_OK = 1
		Me.Close()
		
	End Sub
	
	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		
		Clear_All()
		
	End Sub
	
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		
		' Close with CANCEL_OK = 0 makes FormClosed write the current inputs to the form's .ini
		' file.
		CANCEL_OK = 0
		Me.Close()
		
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

        Call FNCT_HELP.Show_Help_PDF(Me.Name)

    End Sub

    Private Sub CMD_MATCH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_MATCH.Click

        Clear_Form()
        ' Style 0 keeps only meters whose scaled flow range contains the target flow.
        Turn_On_Match(0)


        ' Focus can fail when the match stops early with a message box, so errors are ignored just
        ' around this call.
        On Error Resume Next
        GRD.Focus()
        On Error GoTo 0

    End Sub


    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

        Call FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        ' Only a successful open resets the results and puts the lower-case file name in the
        ' caption; the values themselves are loaded by the reader that File_Router picks.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        My.Forms.SetPrint.ShowDialog()
        ' SetPrint sets app_cancel when the user backs out of the print dialog.
        If app_cancel Then Exit Sub

        Call Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click


        ' Any answer other than "CANCEL" goes on to write to FILENAME as it stands after the
        ' dialog call.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If


    End Sub

    Private Sub DAT_DP_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_DP.Enter

        ' Each data box uses the same focus helper so all inputs behave the same way on entry.
        Call Form_Got_Focus(DAT_DP)

    End Sub

    Private Sub DAT_DP_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DP.KeyPress

        ' Form_Key_Press_Clear returns 13 when Enter was pressed; CK_Calc then only clears the
        ' results, so the user must press a match button to list meters again.
        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_LOWER_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_LOWER.Enter

        Call Form_Got_Focus(DAT_LOWER)

    End Sub

    Private Sub DAT_LOWER_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LOWER.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_MAXQ_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_MAXQ.Enter

        Call Form_Got_Focus(DAT_MAXQ)

    End Sub

    Private Sub DAT_MAXQ_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MAXQ.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub


    Private Sub DAT_MAXVEL_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_MAXVEL.Enter

        Call Form_Got_Focus(DAT_MAXVEL)

    End Sub


    Private Sub DAT_MAXVEL_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MAXVEL.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_P_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_P.Enter

        Call Form_Got_Focus(DAT_P)

    End Sub

    Private Sub DAT_P_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub

    Private Sub DAT_UPPER_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_UPPER.Enter

        Call Form_Got_Focus(DAT_UPPER)

    End Sub

    Private Sub DAT_UPPER_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_UPPER.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub
    Private Sub DAT_Z_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_Z.Enter

		Call Form_Got_Focus(DAT_Z)
		
	End Sub
	
	
    Private Sub DAT_Z_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub
	
	
	Private Sub MatchMeter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Held at 1 while this form is open and set back to 0 in FormClosed.
        BASE_BLOCK = 1

        ' Guard starts here: the list filling and Form_Initialize below can raise
        ' SelectedIndexChanged, which would otherwise run Clear_Form against a grid with no
        ' columns yet.
        FORM_LOADING = 1

        MATCH_STYLE = -1
		
		Call Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)
		Call Enable_Help_CMD(Me.Name, CMD_HELP)

        ' Clear_Share in Deactivate reads this style value for the form.
        APPFORM(FORMNO).STYLE = 5


        With LST_TYPE
            .Items.Clear()
            ' Any/All carries item data 9, the value Match_Meter treats as "accept every style";
            ' the other items carry the meter style codes compared with METER().STYLE.
            .Items.Add(New FNCT_LIST.LISTITEM("Any/All", 9))
            .Items.Add(New FNCT_LIST.LISTITEM("Diaphragm", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Rotary", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Turbine", 2))
            .Items.Add(New FNCT_LIST.LISTITEM("UltraSonic", 6))
        End With


        Call FNCT_LIST.Make_List_Units(UNIT_LST_QUS, "QUS", -1)

        Call FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)

        ' Differential pressure uses the same PUS unit family as meter pressure, so both are
        ' converted with the same factor table.
        Call FNCT_LIST.Make_List_Units(UNIT_LST_DPUS, "PUS", -1)

        Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", -1)

        Call FNCT_LIST.Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)


        With DEC(35)
            ' Display format entry 35 is set to two decimals for this form.
            .FORMAT_STR = FNCT_DEC.Set_Dec(2)
        End With


        ' FRM_INI_PATH is handed to Form_Initialize here, and FormClosed later builds the .ini
        ' path from it.
        Call FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        ' Columns must exist before any match adds rows; LST_TYPE changes call Make_Grid again.
        Call Make_Grid()

        FIRST_PAINT = True

        FORM_LOADING = 0

    End Sub
	
	Private Sub MatchMeter_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        If FIRST_PAINT Then

            ' PREF(2) switches data sharing between forms on or off; it gates both this import and
            ' the export in Deactivate.
            If PREF(PREF_IDX_SHARE_DATA) Then
                ' Ck_Shared_Form decides what to do with the shared data: 0 ignores it, 2 hands
                ' the form to Set_Shared_Form, and any other value copies SHARED_METER_DATA field
                ' by field.
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Call Set_Shared_Form(Me)
                    Case Else
                        With SHARED_METER_DATA
                            ' -1 means no type was shared, so the current selection is kept.
                            If .TYPE <> -1 Then
                                Call FNCT_LIST.Set_List_Itemdata(LST_TYPE, .TYPE)
                            End If
                            ' Each value and its unit list are set together and only when the
                            ' shared value is not empty, so blank shared fields leave the form's
                            ' own entries alone.
                            If .Q <> "" Then
                                DAT_MAXQ.Text = .Q
                                Call FNCT_LIST.Set_List(UNIT_LST_QUS, .QUS)
                            End If
                            If .P <> "" Then
                                DAT_P.Text = .P
                                Call FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                            End If
                            If .DP <> "" Then
                                DAT_DP.Text = .DP
                                Call FNCT_LIST.Set_List(UNIT_LST_DPUS, .DPUS)
                            End If
                            If .VEL <> "" Then
                                DAT_MAXVEL.Text = .VEL
                                Call FNCT_LIST.Set_List(UNIT_LST_VELUS, .VELUS)
                            End If
                            If .Z <> "" Then
                                ' Set_Patm must run before the Z unit is chosen, because it
                                ' rebuilds UNIT_LST_ZUS as either an elevation or an absolute
                                ' pressure list.
                                GP.PATM_METHOD = .PA_METHOD
                                Call Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z
                                Call FNCT_LIST.Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                        End With
                End Select
            End If

            ' Cleared after the import so later repaints do not overwrite what the user has typed.
            FIRST_PAINT = False

            CHANGED = 0
        End If


    End Sub

    Private Sub MatchMeter_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Close and the title bar both reach here with CANCEL_OK = 0, so any non-cancel close
        ' saves the inputs to the form's .ini file.
        If CANCEL_OK = 0 Then
            Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If

        Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)

        BASE_BLOCK = 0

    End Sub


    ''' <summary>
    ''' Writes the specification as a text file; the Get_GC60 reader expects exactly this order of
    ''' values, so any change here must be mirrored there.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)

        ' A failure on open or on any write shows a message and the file is closed.
        On Error GoTo SAVE_ERROR
        Dim hFile As Short
        hFile = FreeFile()
        FileOpen(hFile, FILE, OpenMode.Output)

        ' Two header lines come first: the form tag that File_Router switches on, then the program
        ' version.
        PrintLine(hFile, VER_NO)
        PrintLine(hFile, PRGM_VER)
        ' The seven numbers are written with WriteLine in this order: flow, lower limit, meter
        ' pressure, differential pressure, upper limit, maximum velocity and Z. The readers depend
        ' on this order.
        WriteLine(hFile, CVal(DAT_MAXQ.Text))
        WriteLine(hFile, CVal(DAT_LOWER.Text))
        WriteLine(hFile, CVal(DAT_P.Text))
        WriteLine(hFile, CVal(DAT_DP.Text))
        WriteLine(hFile, CVal(DAT_UPPER.Text))
        WriteLine(hFile, CVal(DAT_MAXVEL.Text))
        WriteLine(hFile, CVal(DAT_Z.Text))
        ' The type is stored as its item data code, not its text, so it can be restored with
        ' Set_List_Itemdata.
        PrintLine(hFile, FNCT_LIST.Get_List_Itemdata(LST_TYPE))
        PrintLine(hFile, LST_MANUF.Text)
        PrintLine(hFile, UNIT_LST_QUS.Text)
        PrintLine(hFile, UNIT_LST_PUS.Text)
        PrintLine(hFile, UNIT_LST_DPUS.Text)
        ' The Z unit is written before the velocity unit; Get_GC60 reads them in this same order.
        PrintLine(hFile, UNIT_LST_ZUS.Text)
        PrintLine(hFile, UNIT_LST_VELUS.Text)


        ' Base properties go between the unit lines and the notes block, where Read_GP_GC60
        ' expects them.
        Call Write_GP(hFile, GP)

        PrintLine(hFile, LOCAL_TITLE)
        PrintLine(hFile, LOCAL_PROJECT)
        PrintLine(hFile, LOCAL_PREPARED)
        PrintLine(hFile, LOCAL_REVIEWED)
        PrintLine(hFile, LOCAL_NOTES)

        FileClose(hFile)
        CHANGED = 0
        On Error GoTo 0
        Exit Sub

SAVE_ERROR:
        FileClose(hFile)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    Public Sub Turn_Off_Match()

        ' Skipped during Load so list events do not touch the grid before it is built.
        If FORM_LOADING Then Exit Sub

        GRD.Rows.Clear()

    End Sub


    Private Sub MatchMeter_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Deactivate

        ' A cancelled close does not publish its values to other forms.
        If CANCEL_OK Then Exit Sub
        If Not PREF(PREF_IDX_SHARE_DATA) Then Exit Sub

        ' Registers this form as the source of the shared data before the shared record is cleared
        ' and refilled.
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me

        Call Clear_Share(APPFORM(FORMNO).STYLE)

        ' Raw text from the boxes and unit lists is shared, with no conversion, so the importing
        ' form receives the values exactly as typed.
        With SHARED_METER_DATA
            .Q = DAT_MAXQ.Text

            .QUS = UNIT_LST_QUS.Text

            .P = DAT_P.Text

            .PUS = UNIT_LST_PUS.Text

            .DP = DAT_DP.Text

            .DPUS = UNIT_LST_DPUS.Text

            .Z = DAT_Z.Text

            .ZUS = UNIT_LST_ZUS.Text

            ' The atmospheric method is shared along with Z, because Z means an elevation or a
            ' pressure depending on that method.
            .PA_METHOD = GP.PATM_METHOD

            .VEL = DAT_MAXVEL.Text

            .VELUS = UNIT_LST_VELUS.Text

        End With

        CHANGED = 0
    End Sub


    ''' <summary>
    ''' Resets the match state to "none" in every case but clears the grid only when Load is not
    ''' running; nearly every input change ends up here so stale results never stay on screen.
    ''' </summary>
    Public Sub Clear_Form()

        MATCH_STYLE = -1
        If FORM_LOADING Then Exit Sub


        Call Turn_Off_Match()

    End Sub

    ''' <summary>
    ''' Converts the target inputs to calculation units, checks them, runs Match_Meter with the
    ''' given style and reports how many meters were listed.
    ''' </summary>
    Public Sub Turn_On_Match(ByRef STYLE As Short)

        Dim GP_PB As Single, GP_TB As Single, GP_SG As Single, GP_MU As Single, GP_CPCV As Single, GP_HV As Single, GP_PRP_FILE As String
        Dim GP_PA_METHOD As Short, GP_Z_METHOD As Short
        Dim ZU As String
        Dim RESULT As Short, Z_RAW As Single, Zv As Single
        Dim Q As Double, VEL_MAX As Single
        Dim MTR_TYPE As Short
        Dim DevMan As String, CFG As Single
        Dim FLOW_LOW As Single, FLOW_HIGH As Single
        Dim QRU As Single
        Dim PU As String
        Dim PUS As Single, PUF As Single
        Dim DPS As Single, DPUF As Single

        GP_PRP_FILE = ""

        MATCH_STYLE = STYLE

        MTR_TYPE = FNCT_LIST.Get_List_Itemdata(LST_TYPE)
        ' No selection returns a negative code, which is treated as Any/All (9).
        If MTR_TYPE < 0 Then
            MTR_TYPE = 9
        End If

        PU = UNIT_LST_QUS.Text

        'Target Flow Rate's Current Units (e.g. SCFH, Qn/hr, CFH, m3/hr)

        QRU = FNCT_CALCFACT.Calc_Fact("QUS", UNIT_LST_QUS.Text, 0)

        'Target Flow Rate (Actual)

        Q = FNCT_CVAL.CVal(DAT_MAXQ.Text) * QRU


        'P

        PUF = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_PUS.Text, 0)

        PUS = FNCT_CVAL.CVal(DAT_P.Text) * PUF
        'DP

        DPUF = FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_DPUS.Text, 0)

        DPS = FNCT_CVAL.CVal(DAT_DP.Text) * DPUF

        'Maximum Velocity
        VEL_MAX = CVal(DAT_MAXVEL.Text) * FNCT_CALCFACT.Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0)

        DevMan = FNCT_APP.MakeStr((LST_MANUF.Text))

        ' Limits are typed as percent of capacity; 10 becomes 0.1 and 90 becomes 0.9.
        FLOW_LOW = CVal(DAT_LOWER.Text) / 100

        FLOW_HIGH = CVal(DAT_UPPER.Text) / 100

        Z_RAW = CVal(DAT_Z.Text)

        ZU = UNIT_LST_ZUS.Text

        Zv = Z_RAW * FNCT_CALCFACT.Calc_Fact("LUS", ZU, 0)


        ' A negative result means the base conditions in GP cannot be evaluated, so the user is
        ' sent to the Base Conditions button.
        If Get_GP_Calc_Values(GP, GP_PB, GP_TB, GP_SG, GP_MU, GP_CPCV, GP_HV, GP_PRP_FILE, GP_PA_METHOD, GP_Z_METHOD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' Method 11 means DAT_Z holds an atmospheric pressure, so it is converted with the
        ' pressure factor; any other method derives the pressure from the elevation Zv.
        If GP_PA_METHOD = 11 Then

            PATM = Z_RAW * FNCT_CALCFACT.Calc_Fact("PUS", ZU, 0)
        Else
            PATM = FNCT_PATM.Calc_Patm(Zv, Zv, GP_PA_METHOD)
        End If

        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If


        ' A blank box goes through CVal and is then scaled, so only negative values stop here.
        If Q < 0 Then
            MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_MAXQ.Focus()
            Exit Sub
        End If

        ' Pressure checks apply only when the meter pressure box is visible.
        If DAT_P.Visible Then
            If PUS < 0 Then
                MsgBox("Unacceptable Meter Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_P.Focus()
                Exit Sub
            End If
            If DPS < 0 Then
                MsgBox("Unacceptable Differential Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_DP.Focus()
                Exit Sub
            End If
        End If

        ' Constant factor of 1, so the unit divisor handed to Match_Meter equals QRU.
        CFG = 1

        ' Wait state is set around the catalogue scan and cleared afterwards.
        Call FNCT_APP.Set_App_Wait(-1)

        ' Arguments are matched to Match_Meter's parameters by position, not by name.
        RESULT = Match_Meter(MTR_TYPE, STYLE, DevMan, Q, QRU * CFG, PUS, DPS, PUF, DPUF, GP_PB, GP_TB, PATM, GP_SG, Zv, FLOW_LOW, FLOW_HIGH, VEL_MAX)

        ' An enabled grid is the signal Print_Handler uses to decide whether to print the results
        ' table.
        GRD.Enabled = True
        HILIT_CDX = -1

        Call FNCT_APP.Set_App_Wait(0)

        If RESULT = 0 Then
            MsgBox("No Matches Found.", MsgBoxStyle.Critical, "LantaNia Error...")
        Else
            MsgBox(Format(RESULT, "") & " Matches Found.", 0, "LantaNia Message...")
        End If

    End Sub

    ''' <summary>
    ''' Fills P1 and P2 from the differential pressure and upper-limit boxes, converted with the DP
    ''' unit factor, and TF from the velocity box. It returns 1 on success and 0 on a bad pressure
    ''' or any runtime error.
    ''' </summary>
    Public Function Get_Calc_Vars(ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef PATM As Single) As Short
        Dim LOC_PATM As Single
        Dim PUF As Single
        Dim PU As String, ZU As String

        ZU = UNIT_LST_ZUS.Text

        Get_Calc_Vars = 0
        ' Any runtime error jumps to L2, which resumes at L1 and returns with the result still 0.
        On Error GoTo L2

        PU = UNIT_LST_DPUS.Text
        PUF = FNCT_CALCFACT.Calc_Fact("PUS", PU, 0)
        P1 = CVal(DAT_DP.Text) * PUF
        P2 = CVal(DAT_UPPER.Text) * PUF

        TF = FNCT_CALCFACT.Calc_T(UNIT_LST_VELUS.Text, "R", CVal(DAT_MAXVEL.Text))

        Select Case GP.PATM_METHOD
            Case 11
                LOC_PATM = CVal(DAT_Z.Text) * FNCT_CALCFACT.Calc_Fact("PUS", ZU, 0)
            Case Else
                LOC_PATM = CVal(DAT_Z.Text) * FNCT_CALCFACT.Calc_Fact("LUS", ZU, 0)
                LOC_PATM = FNCT_PATM.Calc_Patm(LOC_PATM, LOC_PATM, GP.PATM_METHOD)
        End Select

        ' Absolute units already include atmosphere, so PATM is forced to 0 and nothing is added;
        ' gauge units get LOC_PATM added.
        Dim Abs = Pus_Is_Abs(PU)

        If Abs Then
            PATM = 0
        Else
            PATM = LOC_PATM

        End If


        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
        Else
            ' Gauge to absolute: a P1 of 10 with PATM 14.7 becomes 24.7 in the same unit family.
            P1 = P1 + PATM
            P2 = P2 + PATM
            Get_Calc_Vars = 1
        End If

L1:

        On Error GoTo 0
        Exit Function

L2:
        Resume L1

    End Function
    ''' <summary>
    ''' Empties every data box and also forgets the file name, so the next save asks for a new name;
    ''' unit lists, type, manufacturer and GP are kept.
    ''' </summary>
    Public Sub Clear_All()

        DAT_MAXQ.Text = ""
        DAT_LOWER.Text = ""
        DAT_P.Text = ""
        DAT_DP.Text = ""
        DAT_UPPER.Text = ""
        DAT_MAXVEL.Text = ""
        DAT_Z.Text = ""
        CALC_OK = False
        Call Clear_Form()
        FILENAME = ""
        Me.Text = FORM_TITLE & "..."

    End Sub

    Private Sub LST_MANUF_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_MANUF.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub LST_MANUF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_MANUF.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub
    Private Sub LST_TYPE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_TYPE.SelectedIndexChanged

        Dim ctr As Short
        Dim st_code As Short

        st_code = FNCT_LIST.Get_List_Itemdata(LST_TYPE)

        ' Defaults for meter types 0, 1 and 2: the differential pressure input on, velocity off.
        LBL_DP.Enabled = True
        DAT_DP.Enabled = True
        UNIT_LST_DPUS.Enabled = True
        LBL_MAXVEL.Enabled = False
        DAT_MAXVEL.Enabled = False
        UNIT_LST_VELUS.Enabled = False

        Select Case FNCT_LIST.Get_List_Itemdata(LST_TYPE)

            Case 0, 1, 2


            ' Ultrasonic (6) is matched on velocity, so the differential pressure input is turned
            ' off and velocity turned on.
            Case 6

                LBL_DP.Enabled = False
                DAT_DP.Enabled = False
                UNIT_LST_DPUS.Enabled = False
                LBL_MAXVEL.Enabled = True
                DAT_MAXVEL.Enabled = True
                UNIT_LST_VELUS.Enabled = True

            ' Any/All (9) and any other code enable both inputs, since the listed meters may be of
            ' any style.
            Case Else

                LBL_MAXVEL.Enabled = True
                DAT_MAXVEL.Enabled = True
                UNIT_LST_VELUS.Enabled = True

        End Select


        ' Rebuilding the grid also resets column formats and selection colours whenever the type
        ' changes.
        Call Make_Grid()

        With LST_MANUF

            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Any/All", 0))
            ' MTR_MAN(0) holds the count as text; entries 1 through that count are added, blank
            ' names are skipped, and each item keeps its array index as item data.
            For ctr = 1 To CShort(Val(MTR_MAN(0)))
                If MTR_MAN(ctr) <> "" Then
                    .Items.Add(New FNCT_LIST.LISTITEM(MTR_MAN(ctr), ctr))
                End If
            Next ctr

            ' Selecting Any/All here clears any manufacturer choice, so a loaded file must set the
            ' manufacturer after the type.
            LST_MANUF.SelectedIndex = 0

        End With

        Call Clear_Form()

    End Sub

    Private Sub LST_TYPE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_TYPE.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub

    ''' <summary>
    ''' Draws the single-page printout: header, inputs, base conditions, the grid rows if a match
    ''' has run, then comments, references and notes.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim COMMAND As Short, LS As Short
        Dim DUMMY As Short
        Dim COL_DIVIDE1 As String, COL_DIVIDE2 As String, COL_DIVIDE3 As String, COL_DIVIDE4 As String, COL_DIVIDE5 As String
        Dim BC As FNCT_PROP.BASE_PROP_OK
        Dim ZF_CONV As Single

        APP_CANCEL = False
        COMMAND = 0
        DUMMY = 1
        ' Flags and counters are reset at the start of every print so a previous cancel does not
        ' carry over.
        SKIP_DATE = 0

        ZF_CONV = 1

        ' Shared print helpers draw through PRINT_EVENT, so it must be set before any Do_Print
        ' call.
        PRINT_EVENT = e


        On Error GoTo PRINT_ERROR

        Call Calc_Line_Height(PRINT_EVENT)

        Call Do_Print_Title(FORM_TITLE, LOCAL_TITLE, DUMMY)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, DUMMY)
        Call Do_Print_Filename(FILENAME, DUMMY)

        Call Do_Print_Section_Title("Meter Specifications...", DUMMY, 1)


        PRINT_Y += PRINT_LSPACE

        Call Do_Print_Notes("Meter Data...", 0, DUMMY, 0)

        Call Do_One_Line("  Meter Type", (LST_TYPE.Text), DUMMY, 0)
        Call Do_One_Line("  Manufacturer", LST_MANUF.Text, DUMMY, 0)

        PRINT_Y += PRINT_LSPACE

        Call Do_Print_Notes("Target Operating Data...", 0, DUMMY, 0)

        Call Do_One_Line("  Maximum Flow Rate", (DAT_MAXQ.Text & " " & (UNIT_LST_QUS.Text)), DUMMY, 0)
        Call Do_One_Line("  Meter Pressure", (DAT_P.Text & " " & (UNIT_LST_PUS.Text)), DUMMY, 0)
        Call Do_One_Line("  Differential Pressure", (DAT_DP.Text & " " & (UNIT_LST_DPUS.Text)), DUMMY, 0)
        Call Do_One_Line("  Maximum Velocity", (DAT_MAXVEL.Text & " " & (UNIT_LST_VELUS.Text)), DUMMY, 0)
        ' Do_Print_Patm gets the method so the Z line is printed as elevation or atmospheric
        ' pressure to match the label.
        Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, DUMMY)
        Call Do_One_Line("  Lower Match Limit", (DAT_LOWER.Text & " % Capacity"), DUMMY, 0)

        Call Do_One_Line("  Upper Match Limit", (DAT_UPPER.Text & " % Capacity"), DUMMY, 0)


        ' Each BC field is set to 1 or 0 before Print_Base_Props; V, HV, ZF and Z_METHOD are 0 and
        ' the rest are 1.
        BC.PB = 1
        BC.TB = 1
        BC.V = 0
        BC.SG = 1
        BC.CPCV = 1
        BC.HV = 0
        BC.PRP = 1
        BC.PATM = 1
        BC.PATM_METHOD = 1

        BC.ZF = 0
        BC.Z_METHOD = 0

        Call FNCT_PRINT.Print_Base_Props(GP, BC, PATM, ZF_CONV, DUMMY, 1)

        ' The grid is enabled only after a match has run, so a fresh form prints no results table.
        If GRD.Enabled = True Then

            Call Do_Print_Section_Title("Matching Meters (Dimensional Units As Shown Above)...", DUMMY, 1)

            PRINT_Y += PRINT_LSPACE

            With GRD

                COL_DIVIDE1 = "   " & .Columns.Item(0).HeaderText
                COL_DIVIDE2 = "Flow Rate, Min"

                COL_DIVIDE3 = "Flow Rate, Max"
                COL_DIVIDE4 = "Max Pressure"
                COL_DIVIDE5 = "Description"

                ' The header row puts its text in the label slots and the data rows use the value
                ' slots, with the same column widths of 20, 10, 10, 15 and 40.
                Call Do_Print_Five_Line(COL_DIVIDE1, "", COL_DIVIDE2, "", COL_DIVIDE3, "", COL_DIVIDE4, "", COL_DIVIDE5, "", DUMMY, 20, 10, 10, 15, 40)

                For LS = 0 To (.RowCount - 1)
                    COL_DIVIDE1 = "   " & .Rows(LS).Cells(0).Value
                    ' Flow cells are formatted with DEC(6), the same format Make_Grid gives the
                    ' grid columns.
                    COL_DIVIDE2 = Format(.Rows(LS).Cells(1).Value, DEC(6).FORMAT_STR)
                    COL_DIVIDE3 = Format(.Rows(LS).Cells(2).Value, DEC(6).FORMAT_STR)
                    ' Cells are read by index 0 to 4, which follows the column order that
                    ' Make_Grid builds.
                    COL_DIVIDE4 = .Rows(LS).Cells(3).Value
                    COL_DIVIDE5 = .Rows(LS).Cells(4).Value
                    Call Do_Print_Five_Line("", COL_DIVIDE1, "", COL_DIVIDE2, "", COL_DIVIDE3, "", COL_DIVIDE4, "", COL_DIVIDE5, DUMMY, 20, 10, 10, 15, 40)
                Next LS

            End With 'GRD

        End If

        Call Do_Print_Notes_Title(DUMMY)

        PRINT_Y += PRINT_LSPACE

        ' MATCH_STYLE is -1 after any clear, so changing an input after a match prints "No Match
        ' Performed" even if old rows were drawn.
        If MATCH_STYLE <> -1 Then
            Call Do_Print_Notes("Comments:", 0, DUMMY, 0)

            Select Case MATCH_STYLE

                Case 0
                    Call Do_Print_Notes("Matching meters were selected by comparing their flow and pressure ratings to the specified target values.", 0.1, DUMMY, 0)

                Case 1
                    Call Do_Print_Notes("All meters associated with the specified meter type and Manufacturer were listed. No operational values were considered.", 0.1, DUMMY, 0)
            End Select
        Else
            Call Do_Print_Notes("*** No Match Performed ***", 0, DUMMY, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("References:", 0, DUMMY, 0)
        Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, DUMMY, 0)


        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Notes:", 0, DUMMY, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, DUMMY, 0)

        Call Do_Print_Prgm(-DUMMY)
        System.Windows.Forms.Application.DoEvents()

        If APP_CANCEL = True Then
            COMMAND = -2
        Else
        End If

L0:

        ' All content goes on one page, so HasMorePages is always False.
        PRINT_EVENT.HasMorePages = False
        Call My.Forms.SetPrint.Close()


        On Error GoTo 0


        Call Set_App_Wait(0)

        Call Do_Print_Msg(COMMAND)

        Exit Sub

' Cancel gives up with COMMAND -3 and ends the print through L0; any other answer resumes at the
' failing statement and tries it again.
PRINT_ERROR:

        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = True
            COMMAND = -3
            Resume L0

        End If

        Resume

    End Sub


    ''' <summary>
    ''' Enter in an input box only clears the results; nothing here starts a match.
    ''' </summary>
    Public Sub CK_Calc()

        Call Clear_Form()

    End Sub
    Private Sub GRD_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Scans every METER entry, applies the type, manufacturer, pressure and flow-range filters for
    ''' the style, writes matching meters into GRD and returns how many were added.
    ''' </summary>
    Public Function Match_Meter(ByRef MTR_TYPE As Short, ByRef STYLE As Short, ByRef DEV_MAN As String, ByRef Q As Double, ByRef QU As Single, ByRef PF As Single, ByRef DP As Single, ByRef PFU As Single, ByRef DPU As Single, ByRef PB As Single, ByRef TB As Single, ByRef PATM As Single, ByRef SG As Single,
                                ByRef Z As Single, ByRef F_LOW As Single, ByRef F_HIGH As Single, ByRef VEL_MAX As Single) As Short


        Dim blndone As Short, ROWNO As Short, COUNTER As Short, GRD_ROW As Short, CH As Short
        Dim DUMMY1 As Single, DUMMY2 As Single, PMAX_RDIV_PMAX As Single, PMAX_CF As Single, CFP_RDIV_SGV As Single, PMAX_CALC As Single, TBS As Single
        Dim Ok_TYPE As Short
        Dim Qmax As Double, Qmin As Double
        Dim Qmax2 As Double, Qmin2 As Double, PMAXC As Single

        GRD_ROW = 0
        COUNTER = 0
        Ok_TYPE = False
        DUMMY1 = 1
        DUMMY2 = 1
        TBS = TB

        ' The manufacturer filter is on only when a specific name was chosen; with Any/All every
        ' make passes.
        If DEV_MAN <> "Any/All" Then
            Ok_TYPE = True
        End If

        ' Scans from index 0 to the upper bound; entries with DISPLAY off are skipped but still
        ' visited.
        For ROWNO = 0 To UBound(METER)
            blndone = False
            ' PMAXC goes to Calc_Meter_Match by reference and may be overwritten, so it is reset
            ' to the target differential pressure for every meter.
            PMAXC = DP

            With METER(ROWNO)
                If .DISPLAY Then
                    Select Case MTR_TYPE
                        ' Code 9 (Any/All) accepts every style; otherwise only meters whose STYLE
                        ' equals the chosen code go on.
                        Case 9

                        Case Is = .STYLE

                        Case Else
                            Continue For
                    End Select

                    'Special Job, LUT has manufacturer
                    If Ok_TYPE Then
                        If MakeStr(.MAKE) <> DEV_MAN Then Continue For
                    End If

                    PMAX_CF = FNCT_CALCFACT.Calc_Fact("PUS", .PUS, 0)
                    ' The meter's rated pressure is converted to calculation units so it can be
                    ' compared with the converted meter pressure PF.
                    PMAX_RDIV_PMAX = .PMAX * PMAX_CF
                    ' In match mode a meter whose rating is below the target pressure is dropped;
                    ' list-all mode (style 1) keeps it.
                    If PF > PMAX_RDIV_PMAX And STYLE <> 1 Then Continue For

                    'Calc sets PMAX as drop across meter and returns Qmax
                    ' PF goes as a copy: Calc_Meter_Match adds PATM to the variable it is given.
                    Qmax2 = 0
                    CH = Calc_Meter_Match("Q", ROWNO, (PF), PMAXC, Qmax2, Z, PATM, TBS, SG, PB, TB, DUMMY1, DUMMY2, Qmin2, PMAX_CALC, CFP_RDIV_SGV, VEL_MAX)

                    ' A non-zero return marks a failed capacity calculation; it drops the meter in
                    ' match mode, while list-all still shows it.
                    If CH <> 0 Then
                        If STYLE <> 1 Then Continue For
                    End If

                    'Flow minimum as pct of max required
                    Qmax = (Qmax2 * F_HIGH)
                    ' Worked case: a capacity Qmax2 of 1000 with limits 10% and 90% gives a window
                    ' of 100 to 900. A target Q of 200 falls inside it and matches; 950 is
                    ' dropped.
                    Qmin = (Qmax2 * F_LOW)

                    ' Any style other than 0 lists the meter without the flow window test.
                    If STYLE <> 0 Then
                        blndone = True
                    Else
                        If Q > Qmax Then Continue For
                        If Q < Qmin Then Continue For
                        blndone = True
                    End If
                End If
            End With

            If blndone Then
                Call GRD.Rows.Add()
                With METER(ROWNO)
                    ' Cells are addressed by the column names set in Make_Grid.
                    GRD.Rows(GRD_ROW).Cells("ST_CODE").Value = MakeStr(.TYPE)
                    ' Dividing by QU turns the flow back into the user's unit: 100 and 900 with QU
                    ' = 2 show as 50 and 450.
                    GRD.Rows(GRD_ROW).Cells("Q_MIN").Value = (Qmin / QU)
                    GRD.Rows(GRD_ROW).Cells("Q_MAX").Value = (Qmax / QU)
                    ' Multiplying then dividing by the same factor shows the meter's catalogue
                    ' rating in its own unit.
                    GRD.Rows(GRD_ROW).Cells("P_MAX").Value = (PMAX_RDIV_PMAX / PMAX_CF)
                    GRD.Rows(GRD_ROW).Cells("DESC").Value = MakeStr(.DESC)

                End With

                COUNTER = COUNTER + 1
                ' New rows are added at the end, so the row index equals the count of meters
                ' already added.
                GRD_ROW = COUNTER
            End If
        Next ROWNO

        Match_Meter = COUNTER

    End Function

    ''' <summary>
    ''' Sets the five result columns. Their names are the keys Match_Meter writes to, and their
    ''' order is the index order Print_Handler reads.
    ''' </summary>
    Public Sub Make_Grid()
        With GRD
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)


            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Setting ColumnCount to 5 on each call keeps exactly five columns, so calling this
            ' again only reapplies names, headers and formats.
            .ColumnCount = 5
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False

            .Columns(0).Name = "ST_CODE"
            .Columns(0).HeaderText = "Size/Type Code"

            .Columns(1).Name = "Q_MIN"
            .Columns(1).HeaderText = "Flow Rate, Min"
            .Columns(1).DefaultCellStyle.Format = DEC(6).FORMAT_STR

            .Columns(2).Name = "Q_MAX"
            .Columns(2).HeaderText = "Flow Rate, Max"
            .Columns(2).DefaultCellStyle.Format = DEC(6).FORMAT_STR


            .Columns(3).Name = "P_MAX"
            .Columns(3).HeaderText = "Max Pressure"
            .Columns(3).DefaultCellStyle.Format = DEC(10).FORMAT_STR

            .Columns(4).Name = "DESC"
            .Columns(4).HeaderText = "Description"

        End With
    End Sub

    ''' <summary>
    ''' Sets the Z label, enabled state and unit list for an atmospheric pressure method: 0 disables
    ''' Z, 11 makes Z an absolute atmospheric pressure, and any other value makes it an elevation.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim A As String, B As Short

        ' The current unit is captured before the list is rebuilt so it can be selected again.
        A = UNIT_LST_ZUS.Text
        B = 0

        ' A label starting with "A" means Z was already an atmospheric pressure, so its unit can
        ' be kept; otherwise the absolute form of the DP unit is chosen.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then B = 1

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
                Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If B Then
                    Call FNCT_LIST.Set_List(UNIT_LST_ZUS, A)
                Else
                    Call FNCT_LIST.Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_DPUS.Text))
                End If

            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' Reselects the previous unit; if it was a pressure unit it is not in the
                ' elevation list.
                Call FNCT_LIST.Set_List(UNIT_LST_ZUS, A)

        End Select

    End Sub

    ''' <summary>
    ''' Reads the oldest file layout, which has extra leading fields and no velocity value or unit.
    ''' </summary>
    Public Sub Get_GC51(ByRef DATAFILE As String)
        Dim ZU As String, CTR As Short, DUMMY As String
        Dim TEMP As Single

        DUMMY = ""

        ' Errors are ignored throughout, so a short or damaged file leaves the remaining controls
        ' as they were.
        On Error Resume Next

        Dim hFile As Short
        'Get file number
        hFile = FreeFile()
        FileOpen(hFile, DATAFILE, OpenMode.Input)

        'first line is the version number
        Input(hFile, DUMMY)

        DUMMY = LineInput(hFile)

        Dim ReadSoutl As Short
        Input(hFile, ReadSoutl)
        Dim NoOfSpaceholder As Short

        Input(hFile, NoOfSpaceholder)
        ' The loop runs from 0 to the count inclusive, so a count of 3 skips four values.
        For CTR = 0 To NoOfSpaceholder
            Input(hFile, DUMMY)
        Next CTR

        Input(hFile, TEMP)
        DAT_MAXQ.Text = Format(TEMP, "0.##########")

        Input(hFile, TEMP)
        DAT_LOWER.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_P.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_DP.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_UPPER.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        ' This layout has no velocity value, so the sixth number goes straight to Z.
        DAT_Z.Text = Format(TEMP, "0.##########")
        Input(hFile, CTR)
        Call FNCT_LIST.Set_List_Itemdata(LST_TYPE, CTR)
        ' This line holds the manufacturer name; it is applied only after Clear_Form, once the
        ' type change has rebuilt LST_MANUF.
        ZU = LineInput(hFile)


        DUMMY = LineInput(hFile)
        DUMMY = Convert_Legacy_Units((DUMMY))
        Call FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(DUMMY))

        DUMMY = LineInput(hFile)
        DUMMY = Convert_Legacy_Units((DUMMY))

        Call FNCT_LIST.Set_List(UNIT_LST_PUS, Trim(DUMMY))

        DUMMY = LineInput(hFile)
        DUMMY = Convert_Legacy_Units((DUMMY))

        Call FNCT_LIST.Set_List(UNIT_LST_DPUS, Trim(DUMMY))

        Dim ZU_C As String
        ' The Z unit is held until after Set_Patm, since that rebuilds UNIT_LST_ZUS and would drop
        ' an earlier selection.
        ZU_C = LineInput(hFile)
        ZU_C = Convert_Legacy_Units((ZU_C))


        Call Read_GP_GC60(hFile, GP, 0)


        ' Base properties must be read before this, because the Z label and unit family depend on
        ' GP.PATM_METHOD.
        Call Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(hFile)
        LOCAL_PROJECT = LineInput(hFile)
        LOCAL_PREPARED = LineInput(hFile)
        LOCAL_REVIEWED = LineInput(hFile)
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(hFile)

        FileClose(hFile)
        On Error GoTo 0

        Call Clear_Form()
        Call FNCT_LIST.Set_List(LST_MANUF, ZU)
        Call FNCT_LIST.Set_List(UNIT_LST_ZUS, ZU_C)

        ' Files in this layout carry no velocity, so a fixed 200 FT/SEC is filled in.
        DAT_MAXVEL.Text = Format(200, "")
        Call FNCT_LIST.Set_List(UNIT_LST_VELUS, "FT/SEC")


    End Sub



    ''' <summary>
    ''' Same as the oldest layout except that velocity and its unit are stored, after DP and before
    ''' Z.
    ''' </summary>
    Public Sub Get_GC52(ByRef DATAFILE As String)
        Dim ZU As String, CTR As Short, DUMMY As String
        Dim TEMP As Single

        DUMMY = ""

        On Error Resume Next

        Dim hFile As Short
        'Get file number
        hFile = FreeFile()
        FileOpen(hFile, DATAFILE, OpenMode.Input)

        'first line is the version number
        Input(hFile, DUMMY)

        DUMMY = LineInput(hFile)

        Dim CTR2 As Short
        Input(hFile, CTR2)
        Dim SPACE_HOLDER As Short

        Input(hFile, SPACE_HOLDER)
        For CTR = 0 To SPACE_HOLDER
            Input(hFile, DUMMY)
        Next CTR

        Input(hFile, TEMP)
        DAT_MAXQ.Text = Format(TEMP, "0.##########")

        Input(hFile, TEMP)
        DAT_LOWER.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_P.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_DP.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_UPPER.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        ' Velocity sits between the upper limit and Z in this layout.
        DAT_MAXVEL.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_Z.Text = Format(TEMP, "0.##########")

        Input(hFile, CTR)
        Call FNCT_LIST.Set_List_Itemdata(LST_TYPE, CTR)

        ZU = LineInput(hFile)


        DUMMY = LineInput(hFile)
        DUMMY = Convert_Legacy_Units(CStr(DUMMY))

        Call FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(DUMMY))

        DUMMY = LineInput(hFile)
        DUMMY = Convert_Legacy_Units(CStr(DUMMY))

        Call FNCT_LIST.Set_List(UNIT_LST_PUS, Trim(DUMMY))

        DUMMY = LineInput(hFile)
        DUMMY = Convert_Legacy_Units(CStr(DUMMY))

        Call FNCT_LIST.Set_List(UNIT_LST_DPUS, Trim(DUMMY))

        Dim ZU_C As String
        ZU_C = LineInput(hFile)
        ZU_C = Convert_Legacy_Units((ZU_C))
        'VELUS
        DUMMY = LineInput(hFile)
        DUMMY = Convert_Legacy_Units(CStr(DUMMY))

        ' Velocity unit is the last unit line, after the Z unit.
        Call FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(DUMMY))

        Call Read_GP_GC60(hFile, GP, 0)

        Call Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(hFile)
        LOCAL_PROJECT = LineInput(hFile)
        LOCAL_PREPARED = LineInput(hFile)
        LOCAL_REVIEWED = LineInput(hFile)
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(hFile)

        FileClose(hFile)


        On Error GoTo 0

        Call Clear_Form()
        ' Manufacturer and Z unit are applied last for the same reasons as in Get_GC51.
        Call FNCT_LIST.Set_List(LST_MANUF, ZU)
        Call FNCT_LIST.Set_List(UNIT_LST_ZUS, ZU_C)


    End Sub

    Private Sub UNIT_LST_DPUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DPUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_DPUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DPUS.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub


    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub

    Private Sub UNIT_LST_VELUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_VELUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()

    End Sub
    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged

        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, 1) = 13 Then CK_Calc()


    End Sub

    ''' <summary>
    ''' Reads the layout written by Save_Data. Line for line it mirrors that writer; verno decides
    ''' how Read_GP_GC60 is called.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, verno As Short)



        Dim ZU As String, PU As String, DUMMY As String
        Dim TEMP As Single

        DUMMY = ""

        On Error Resume Next
        Dim hFile As Short
        'Get file number
        hFile = FreeFile()
        FileOpen(hFile, DATAFILE, OpenMode.Input)


        Dim ST_CODE As Short
        'first line is the version number
        Input(hFile, DUMMY)
        ' Skips the version tag and the program version line that Save_Data writes first.
        DUMMY = LineInput(hFile)
        Input(hFile, TEMP)
        DAT_MAXQ.Text = Format(TEMP, "0.##########")

        Input(hFile, TEMP)
        DAT_LOWER.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_P.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_DP.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_UPPER.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_MAXVEL.Text = Format(TEMP, "0.##########")
        Input(hFile, TEMP)
        DAT_Z.Text = Format(TEMP, "0.##########")
        Input(hFile, ST_CODE)
        Call FNCT_LIST.Set_List_Itemdata(LST_TYPE, ST_CODE)

        ZU = LineInput(hFile)

        PU = LineInput(hFile)
        Call FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(PU))

        PU = LineInput(hFile)

        Call FNCT_LIST.Set_List(UNIT_LST_PUS, Trim(PU))

        PU = LineInput(hFile)

        Call FNCT_LIST.Set_List(UNIT_LST_DPUS, Trim(PU))

        ' The Z unit is held in DUMMY until after Set_Patm and Clear_Form, then applied at the
        ' end.
        DUMMY = LineInput(hFile)


        PU = LineInput(hFile)

        Call FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(PU))
        ' Files tagged with VER_NO come in as 61 and read GP with flag 1; GC60 files use flag 0.
        If verno > 60 Then
            Call Read_GP_GC60(hFile, GP, 1)
        Else
            Call Read_GP_GC60(hFile, GP, 0)
        End If


        Call Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(hFile)
        LOCAL_PROJECT = LineInput(hFile)
        LOCAL_PREPARED = LineInput(hFile)
        LOCAL_REVIEWED = LineInput(hFile)
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(hFile)

        FileClose(hFile)

        On Error GoTo 0

        Call Clear_Form()

        Call FNCT_LIST.Set_List(LST_MANUF, ZU)

        ' DUMMY still holds the Z unit read earlier, since nothing has overwritten it since.
        Call FNCT_LIST.Set_List(UNIT_LST_ZUS, DUMMY)

    End Sub


    ''' <summary>
    ''' Opens the catalogue details for the clicked row by finding the first METER entry whose TYPE
    ''' text equals the row's code.
    ''' </summary>
    Private Sub GRD_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GRD.CellClick

        Dim DATA_PROP_CNT As Short, DPI As Short, DP_STR As String, MFG As String

        ' Header clicks give a row index of -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        'this makes a link of the Meter Data
        With GRD.Rows(e.RowIndex).Cells(0)

            MFG = FNCT_APP.MakeStr(.Value)

            DP_STR = MFG

        End With

        ' MLUT_OK = 0 means there is no catalogue lookup to open, so nothing is shown.
        If DATA_PROP.MLUT_OK = 0 Then
            DATA_PROP_CNT = 0
            Exit Sub
        Else
            DATA_PROP_CNT = -1
        End If


        ' Searches indices 1 through METER_CNT and stops at the first equal code; with no match
        ' the index stays -1 and no device window opens.
        For DPI = 1 To METER_CNT

            If MakeStr(METER(DPI).TYPE) = DP_STR Then
                DATA_PROP_CNT = DPI
                Exit For
            End If
        Next DPI

        If DATA_PROP_CNT > 0 Then
            Call Show_Device(7, 0, DATA_PROP_CNT, "", "", "", "", "")
        End If

    End Sub


    Private Sub GRD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GRD.KeyPress

        Dim m_KeyChar As Integer = Asc(e.KeyChar)
        If m_KeyChar = Keys.Return AndAlso GRD.CurrentCell IsNot Nothing Then
            ' Enter in the grid opens the same device window as a click on the current row.
            GRD_CellClick(GRD, New DataGridViewCellEventArgs(GRD.CurrentCell.ColumnIndex, GRD.CurrentCell.RowIndex))
            e.Handled = True
        End If

    End Sub


    Private Sub MatchMeter_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        LST_TYPE.Focus()

    End Sub

    Private Sub GRD_KeyDown(sender As Object, e As KeyEventArgs) Handles GRD.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                ' Marking Enter as handled keeps the grid from moving the selection to the next
                ' row before KeyPress opens the device.
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Sends a file to the reader for its version tag and returns 1 when loaded, 0 for "CANCEL" and
    ''' -1 for an unknown tag.
    ''' </summary>
    Public Function File_Router(filename As String, ver_str As String) As Short

        File_Router = 0


        Select Case ver_str

            Case "GC51_MMTR"
                Call Get_GC51((filename))
                File_Router = 1

            Case "GC52_MMTR"
                Call Get_GC52((filename))
                File_Router = 1

            Case "GC60_MMTR"
                Call Get_GC60(filename, 60)
                File_Router = 1

            ' The current tag uses the same reader as GC60, passing 61 so base properties are read
            ' with the newer flag.
            Case VER_NO

                Call Get_GC60(filename, 61)
                File_Router = 1

            Case "CANCEL"

            Case Else
                File_Router = -1


        End Select

    End Function
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A separate new instance is created so Open_Duplicate_Form has another form of this type
        ' to receive a copy of the specification.
        Dim F As MatchMeter = New MatchMeter
        Call Open_Duplicate_Form(Me, F)
    End Sub


End Class
