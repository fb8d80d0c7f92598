Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
''' <summary>
''' Form class for the container-volume calculation. Input edits clear the results and, once
''' Calculate has run, trigger a fresh calculation. Deactivate and the first Paint pass the pipe
''' inputs to and from the shared-form globals. Save_Data writes a file that Get_GC60 reads back
''' field by field, in the same order. Print_Handler draws one page from the current control
''' contents.
''' </summary>
Friend Class CalcVolume
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Path of the calculation file that is open or was last saved; empty means none. CMD_CLOSE
	''' only offers to save when this is non-empty, and Print_Handler prints it as the file name.
	''' </summary>
	Private CALC_FILE As String
	
	''' <summary>
	''' Set to -1 at the end of Load so the first Paint imports the shared data once; Paint resets
	''' it to 0 after that.
	''' </summary>
	Private FIRST_PAINT As Short
	
	''' <summary>
	''' Notes text edited through Show_Notes, written last by Save_Data and read back through
	''' CalcNotes.Notes_IO.
	''' </summary>
	Private LOCAL_NOTES As String
	''' <summary>
	''' User-entered calculation title, printed by Do_Print_Title and saved before the project
	''' fields.
	''' </summary>
	Private LOCAL_TITLE As String
	
	''' <summary>
	''' Nonzero once the user has pressed Calculate. CK_Calc then re-runs the calculation after each
	''' edit instead of only clearing the results. It is reset to 0 by a shape change, by Clear_All
	''' and by any file load.
	''' </summary>
	Private CALC_OK As Short
	
    '*** Form PATM Variables
    Private PATM As Single ' Atm Pressure

    '*** Form ZB Variables
    Private ZB As Single ' Base Compressibility Factor [nd]
    ''' <summary>
    ''' When Z_METHOD is 11 these are taken from the visible DAT_ZB/DAT_ZF boxes; otherwise
    ''' Calculate fills them from Calc_ZF. Print_Handler prints the values left by the last run.
    ''' </summary>
    Private ZF As Single ' Flowing Compressibility Factor [nd]

    '*** Shared Info Variables ***
    Private LOCAL_PROJECT As String
    ''' <summary>
    ''' Project, prepared-by and reviewed-by texts, kept in this order in the file just after the
    ''' title.
    ''' </summary>
    Private LOCAL_PREPARED As String
    ''' <summary>
    ''' Cleared by Clear_All, edited through Show_Notes and printed by Do_Print_Project.
    ''' </summary>
    Private LOCAL_REVIEWED As String

    '*** Check Box Variables ***
    Private CALC_DONE As Short
    ''' <summary>
    ''' Set to 1 by Cancel so FormClosed skips writing the .ini file and Deactivate skips exporting
    ''' shared data; Close sets it back to 0.
    ''' </summary>
    Private CANCEL_OK As Short

    '*** Form Init Path Variables
    Private FRM_INI_PATH As String

    '*** FormLoading Variable ***
    Private FORM_LOADING As Short

    '*** Changed Variable ***
    Private CHANGED As Short

    '*** BASE PROPERTIES
    Private GP As FNCT_PROP.BASE_PROP

    '*** PROGRAM VERSION NUMBER
    Private Const VER_NO As String = "GC61_VOL"

    '*** FORM VARIABLES
    Private Const FORMNO As Short = 83
    ''' <summary>
    ''' Passed to Get_File and File_IO as the dialog title for this form's files.
    ''' </summary>
    Private Const FORM_TITLE As String = "Container Volume"
    ''' <summary>
    ''' Extension used by the open and save dialogs for this form's calculation files.
    ''' </summary>
    Private Const FILE_EXT As String = "vol"
	
    '************************
    '*** DATA INPUT EVENT ***
    '************************
	
	Private Sub DAT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.TextChanged, DAT_T.TextChanged, DAT_Z.TextChanged, DAT_DEPTH.TextChanged, DAT_LENGTH.TextChanged
		' Any typed change to a numeric input clears the displayed results, so stale volumes never
		' sit next to edited inputs.
		Clear_Form()
	End Sub
	
    '****************************
    '*** DATA GOT FOCUS EVENT ***
    '****************************
	
	Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter, DAT_T.Enter, DAT_Z.Enter, DAT_DEPTH.Enter, DAT_LENGTH.Enter
		' Form_Got_Focus receives the control that was entered.
		Form_Got_Focus(eventSender)
	End Sub
	
    '************************
    '*** DATA KEY PRESSED ***
    '************************
	
	Private Sub Dat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress, DAT_T.KeyPress, DAT_Z.KeyPress, DAT_DEPTH.KeyPress, DAT_LENGTH.KeyPress
		' Form_Key_Press_Clear handles the key and returns a code. A return of 13, the
		' carriage-return key code, means Enter, and the result then updates through CK_Calc.
		Select Case (Form_Key_Press_Clear(Me, eventArgs, True))
			' Any other return value is ignored here.
			Case 13
				' Either recalculates (if Calculate was already pressed) or just clears the
				' results.
				CK_Calc()
		End Select
	End Sub
	
	''' <summary>
	''' Picking a pipe code from the width list counts as an edit. It recalculates or clears through
	''' CK_Calc, rather than only clearing as the text boxes do.
	''' </summary>
	Private Sub DAT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_WIDTH.SelectedIndexChanged
		' Typing into the width combo raises no handler here, so only list selection reaches this
		' path.
		CK_Calc()
	End Sub
	
    '***********************************
    '*** DEACTIVATE FORM EVENT ROUTE ***
    '***********************************
	
	Private Sub CalcVolume_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		
		' Exporting is skipped after Cancel, since CANCEL_OK is then 1.
		If CANCEL_OK = 0 Then
			
			'*** IF PREFS SHARE SWITCH SET
			If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
				
				'*** IF PIPE NOT ALREADY SPECIFIED
				If Get_List_Itemdata(LST_SHAPE) = 0 Then
					
					'*** SAVE DATA
					SHARED_FORMNO = FORMNO
					' Registers this form as the current sharer under FORMNO; Clear_Share
					' is given the style that Load stored in APPFORM(FORMNO).
					SHARED_FORM = Me
					' The shared record is cleared first so fields this form does not set are not
					' left from another form.
					Clear_Share(APPFORM(FORMNO).STYLE)
					' Raw control texts are copied, unparsed, so the receiving form gets the same
					' strings and unit names the user saw.
					With SHARED_PIPE_DATA
						.CODE = DAT_LST_WIDTH.Text
						.DUS = UNIT_LST_DUS.Text
						.L = DAT_LENGTH.Text
						.LUS = UNIT_LST_LUS.Text
						.P1 = DAT_P.Text
						.PUS = UNIT_LST_PUS.Text
						.T1 = DAT_T.Text
						.TUS = UNIT_LST_TUS.Text
						.Z1 = DAT_Z.Text
						.ZUS = UNIT_LST_ZUS.Text
                        '*** STORE UNIT SYSTEMS
                        .VOLUS = UNIT_LST_VOLUS.Text
					End With
					
				End If
				
			End If
			
		End If
	End Sub
	
    '*****************************
    '*** LOAD FORM EVENT ROUTE ***
    '*****************************
	
	Private Sub CalcVolume_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        '*** INITIALIZE VARIABLES
        CALC_OK = 0
        ' Compressibility factors start at unity so the ratio ZB/ZF is 1 until a calculation sets
        ' them.
        ZB = 1
        ZF = 1
        ' While FORM_LOADING is 1, Clear_Form only marks CHANGED, so list setup during load does
        ' not clear results.
        FORM_LOADING = 1
        CALC_DONE = 0

        '*** INITIALIZE COMMANDS
        CMD_CALC.Text = "*** Ca&lculate ***"

        '*** PLACE THIS FORM ON THE DESK
        Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)
		
        '*** ENABLE HELP COMMANDS
        Enable_Help_CMD(Me.Name, CMD_HELP)
		
        '*** SET STYLE VARIABLE
        APPFORM(FORMNO).STYLE = 1
		
        '*** INITIALIZE UNITS
        Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        ' The pressure unit list is given two unit groups in turn; the second call passes 0 rather
        ' than -1 as its last argument.
        Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        ' UNIT_LST_PUS is sorted, so items from both groups end up in alphabetical order.
        Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Make_List_Units(UNIT_LST_VOLUS, "VOLUS", -1)

        ' The shape codes here are what Calculate, Print_Handler, Save_Data and Map_Shape switch
        ' on. The display order does not matter, but each code must stay paired with its text.
        With LST_SHAPE
            .Items.Clear()
            ' Adding items does not select one, so LST_SHAPE_SelectedIndexChanged has not run yet
            ' at this point.
            .Items.Add(New LISTITEM("Circular Pipe/Tube/Duct", 0))
            .Items.Add(New LISTITEM("Cubic Or Rectangular Box Shaped Container", 4))
            .Items.Add(New LISTITEM("Cylindrical Tank With Flat Ends", 2))
            .Items.Add(New LISTITEM("Cylindrical Tank With Spherical Ends", 1))
            .Items.Add(New LISTITEM("Spherical Tank", 3))
        End With

        '*** INITIALIZE INI PATH NAME
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' Replaces the designer's yellow result background with the colour returned by
        ' Set_VB_Color.
        DAT_VEMPTY.BackColor = Set_VB_Color(8454143)
        DAT_VFULL.BackColor = Set_VB_Color(8454143)

        '*** RELEASE FIRST PAINT FLAG
        FIRST_PAINT = -1

        '*** RELEASE INITIALIZE FLAG
        FORM_LOADING = 0
		
	End Sub
	
    '******************************
    '*** PAINT FORM EVENT ROUTE ***
    '******************************
	
	Private Sub CalcVolume_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		
		' The first-paint import runs only when the share preference PREF(2) is nonzero and the
		' shape code is 0.
		With Me
            '*** IF FIRST TIME
            If FIRST_PAINT Then

                '*** IF SHARE SWITCH SET
                If PREF(PREF_IDX_SHARE_DATA) <> 0 Then

                    '*** IF PIPE ALREADY SPECIFIED, EXIT
                    If Get_List_Itemdata(LST_SHAPE) <> 0 Then Exit Sub

                    ' Ck_Shared_Form(FORMNO) decides the action: 0 does nothing, 2 registers this
                    ' form through Set_Shared_Form, and any other value copies the shared fields
                    ' into the controls.
                    Select Case (Ck_Shared_Form(FORMNO))
                        Case SHARE_FORMNO.NONE

                        Case SHARE_FORMNO.SAME
                            '*** SET SHARED FORM
                            Set_Shared_Form(Me)

                        Case Else
                            With SHARED_PIPE_DATA
                                ' In these single-line Ifs the statement after the colon also
                                ' belongs to the If, so a unit is restored only when its value is
                                ' non-empty.
                                If MakeStr(.CODE) <> "" Then DAT_LST_WIDTH.Text = .CODE : Set_List(UNIT_LST_DUS, .DUS)
                                If .L <> "" Then DAT_LENGTH.Text = .L : Set_List(UNIT_LST_LUS, .LUS)
                                If .P1 <> "" Then DAT_P.Text = .P1 : Set_List(UNIT_LST_PUS, .PUS)
                                If .T1 <> "" Then DAT_T.Text = .T1 : Set_List(UNIT_LST_TUS, .TUS)
                                If .Z1 <> "" Then DAT_Z.Text = .Z1 : Set_List(UNIT_LST_ZUS, .ZUS)
                                '*** RESTORE UNIT SYSTEMS
                                If .VOLUS <> "" Then Set_List(UNIT_LST_VOLUS, .VOLUS)
                            End With
                    End Select

                End If

                ' Not reached when the shape code is nonzero, because of the Exit Sub above. In
                ' that case the import check repeats on later paints and CHANGED is left
                ' unchanged.
                FIRST_PAINT = 0

                '*** RELEASE CHANGED FLAG
                CHANGED = 0
            End If
        End With
		
	End Sub
	
    '*********************************************
    '*** FORM ABOUT TO BE CLOSED EVENT HANDLER ***
    '*********************************************
	
    Private Sub CalcVolume_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The auto-save file is Me.Name plus ".ini" in the per-form folder from Form_Initialize.
        ' It is written on every normal close, whether or not a named calculation file exists.
        Dim FILE As String

        '*** IF FORM NOT CANCELED THEN
        If CANCEL_OK = 0 Then

            '*** SAVE DATA TO FILE
            FILE = FRM_INI_PATH & Me.Name & ".ini"
            ' The data is saved before Save_Form stores the window settings. Save_Form runs even
            ' after Cancel.
            Save_Data(FILE)

        End If

        '*** SAVE THIS FORM'S SETTINGS
        Save_Form(Me, FORMNO, 0, 1)

    End Sub
	
    '********************************
    '*** LIST BOX SELECTED EVENTS ***
    '********************************
	
	Private Sub LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_SHAPE.SelectedIndexChanged
		' The current width, diameter unit and length unit texts are captured first, because the
		' lists below are cleared and rebuilt. Set_List then restores them where the new list
		' still contains them.
		Dim CODE As String
		Dim DUS As String
		Dim LUS As String

		' MakeStr is applied to the texts before they are kept for restoring.
		CODE = MakeStr(DAT_LST_WIDTH.Text)
		DUS = MakeStr(UNIT_LST_DUS.Text)
		LUS = MakeStr(UNIT_LST_LUS.Text)

        ' A shape change stops automatic recalculation until Calculate is pressed again.
        CALC_OK = 0
		
        ' Clearing the items leaves DAT_LST_WIDTH empty for every shape except the pipe, which
        ' refills it below. The tooltip falls back to plain value entry.
        DAT_LST_WIDTH.Items.Clear()
        TT.SetToolTip(DAT_LST_WIDTH, "Type A Value")

        ' Cases are selected by item data, not list position: 0 pipe, 1 and 2 cylinders, 3 sphere,
        ' 4 box.
        Select Case (Get_List_Itemdata(LST_SHAPE))

            '*** CIRCULAR PIPE ***
            Case 0

                LBL_WIDTH.Text = "Inside Diameter:"
                ' Only the pipe shape fills the width list with pipe codes, which Calculate
                ' resolves through Find_D. It also shows the '?' and 'i' buttons that work with
                ' those codes.
                Make_List_Prop(DAT_LST_WIDTH, "PIPE", -1)
                Set_List(DAT_LST_WIDTH, CODE)
                TT.SetToolTip(DAT_LST_WIDTH, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection Screen")
                UNIT_LST_DUS.Visible = True

                Make_List_Units(UNIT_LST_DUS, "DUS", -1)
                Set_List(UNIT_LST_DUS, DUS)


                LBL_LENGTH.Text = "Length:"
                LBL_LENGTH.Visible = True
                DAT_LENGTH.Visible = True
                UNIT_LST_LUS.Visible = True

                Make_List_Units(UNIT_LST_LUS, "LUS", -1)
                Set_List(UNIT_LST_LUS, LUS)


                LBL_DEPTH.Visible = False
                DAT_DEPTH.Visible = False
                UNITS_L.Visible = False

                CMD_SEL_PIPE.Visible = True
                CMD_INFO.Visible = True

                '*** CYLINDRICAL TANK ***
            Case 1, 2

                ' Both cylinder shapes share this layout; they differ only in the volume formula
                ' and printed text.
                LBL_WIDTH.Text = "Inside Diameter:"
                Set_List(DAT_LST_WIDTH, CODE)

                UNIT_LST_DUS.Visible = True

                Make_List_Units(UNIT_LST_DUS, "DUS", -1)
                Set_List(UNIT_LST_DUS, DUS)


                LBL_LENGTH.Text = "Cylindrical Length:"
                LBL_LENGTH.Visible = True
                DAT_LENGTH.Visible = True
                UNIT_LST_LUS.Visible = True

                Make_List_Units(UNIT_LST_LUS, "LUS", -1)
                Set_List(UNIT_LST_LUS, LUS)


                LBL_DEPTH.Visible = False
                DAT_DEPTH.Visible = False
                UNITS_L.Visible = False

                CMD_SEL_PIPE.Visible = False
                CMD_INFO.Visible = False

                '*** SPHERICAL TANK ***
            Case 3

                ' A sphere needs only its diameter, so the length and depth rows are hidden.
                ' Calculate then skips the length and depth checks, because it tests Visible.
                LBL_WIDTH.Text = "Inside Diameter:"
                Set_List(DAT_LST_WIDTH, CODE)

                UNIT_LST_DUS.Visible = True

                Make_List_Units(UNIT_LST_DUS, "DUS", -1)
                Set_List(UNIT_LST_DUS, DUS)

                LBL_LENGTH.Visible = False
                DAT_LENGTH.Visible = False
                UNIT_LST_LUS.Visible = False

                LBL_DEPTH.Visible = False
                DAT_DEPTH.Visible = False
                UNITS_L.Visible = False

                CMD_SEL_PIPE.Visible = False
                CMD_INFO.Visible = False

                '*** CUBIC OR RECTANGULAR BOX ***
            Case 4

                ' The box case clears the width items a second time before restoring the typed
                ' width.
                LBL_WIDTH.Text = "Width:"
                DAT_LST_WIDTH.Items.Clear()
                Set_List(DAT_LST_WIDTH, CODE)

                UNIT_LST_DUS.Visible = True

                ' For a box, the first dimension list is built from the "LUS" unit group instead
                ' of "DUS".
                Make_List_Units(UNIT_LST_DUS, "LUS", -1)
                Set_List(UNIT_LST_DUS, DUS)


                LBL_LENGTH.Text = "Height:"
                LBL_LENGTH.Visible = True
                DAT_LENGTH.Visible = True
                UNIT_LST_LUS.Visible = True

                Make_List_Units(UNIT_LST_LUS, "LUS", -1)
                Set_List(UNIT_LST_LUS, LUS)


                ' Depth shares the height unit list, so UNITS_L is shown as a read-only echo of
                ' UNIT_LST_LUS instead of a separate unit box.
                LBL_DEPTH.Text = "Depth:"
                LBL_DEPTH.Visible = True
                DAT_DEPTH.Visible = True
                UNITS_L.Visible = True

                CMD_SEL_PIPE.Visible = False
                CMD_INFO.Visible = False

        End Select

		' Results are cleared after every layout change, since the previous volume belongs to
		' another shape.
		Clear_Form()
		
    End Sub
	
    ''' <summary>
    ''' Enter on the shape list goes through the same key path as the data boxes.
    ''' </summary>
    Private Sub LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_SHAPE.KeyPress
        Select Case (Form_Key_Press_Clear(Me, eventArgs, True))
            Case 13
                CK_Calc()
        End Select
    End Sub

	
    '************************************************************************************************************
    '*** WRITE THE DATA INPUT TO AN OUTPUT FILE                                                               ***
    '*** PARAMETERS: - THE FIRST PARAMETER SPECIFIES THE FILE TO OUTPUT THE DATA TO                           ***
    '************************************************************************************************************

    Public Sub Save_Data(ByRef FILE As String)
		
		' Writes every input in the exact order Get_GC60 reads it back. Inserting or moving a
		' field here breaks older files unless the readers change as well. A failed write stops
		' the save, is reported to the user and the file is closed.
		Dim OUT_FILE As Short
		
        '*** ENABLE FOR ERROR TRAPPING
        On Error GoTo SAVE_ERROR

        '*** GET A FREE FILE NUMBER
        OUT_FILE = FreeFile()

        '*** OPEN THE FILE FOR OUTPUT ACCESS
        FileOpen(OUT_FILE, FILE, OpenMode.Output)

        '*** PRINT THE VERSION NUMBER
        PrintLine(OUT_FILE, VER_NO)
		
        '*** PRINT THE PROGRAM VERSION NO
        PrintLine(OUT_FILE, PRGM_VER)

        '*** PRINT THE DATA INPUT TO THE FILE
        WriteLine(OUT_FILE, CVal(DAT_LENGTH.Text))
        WriteLine(OUT_FILE, CVal(DAT_DEPTH.Text))
        WriteLine(OUT_FILE, CVal(DAT_Z.Text))
        WriteLine(OUT_FILE, CVal(DAT_P.Text))
        WriteLine(OUT_FILE, CVal(DAT_T.Text))
        WriteLine(OUT_FILE, CVal(DAT_ZB.Text))
        WriteLine(OUT_FILE, CVal(DAT_ZF.Text))
        ' The shape goes out as its numeric item data, not its text; Get_GC60 reads it back as a
        ' number.
        PrintLine(OUT_FILE, Get_List_Itemdata(LST_SHAPE))
        ' The width is stored as text because it may be a pipe code rather than a number.
        WriteLine(OUT_FILE, MakeStr(DAT_LST_WIDTH.Text))
        WriteLine(OUT_FILE, UNIT_LST_DUS.Text)
        WriteLine(OUT_FILE, UNIT_LST_LUS.Text)
        WriteLine(OUT_FILE, UNIT_LST_PUS.Text)
        WriteLine(OUT_FILE, UNIT_LST_TUS.Text)
        WriteLine(OUT_FILE, UNIT_LST_ZUS.Text)
        WriteLine(OUT_FILE, UNIT_LST_VOLUS.Text)

        '*** SAVE BASE PROPERTIES
        Write_GP(OUT_FILE, GP)

        '*** SAVE TITLE, INFO, NOTES
        PrintLine(OUT_FILE, LOCAL_TITLE)
        PrintLine(OUT_FILE, LOCAL_PROJECT)
        PrintLine(OUT_FILE, LOCAL_PREPARED)
        PrintLine(OUT_FILE, LOCAL_REVIEWED)
        PrintLine(OUT_FILE, LOCAL_NOTES)

        '*** CLOSE THE OUTPUT FILE
        FileClose(OUT_FILE)
        CHANGED = 0


        '*** DISABLE ERROR TRAPPING
        On Error GoTo 0
        Exit Sub

SAVE_ERROR:
        MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume SAVE_ABORT

SAVE_ABORT:
        On Error Resume Next
        FileClose(OUT_FILE)
        On Error GoTo 0

    End Sub
	
    '************************************************************
    '*** THIS SUBROUTINE CLEARS VARIABLES                     ***
    '************************************************************
	
	Public Sub Clear_Form()
		
		'*** FLAG CHANGE TO SETTINGS
		CHANGED = 1
		
        '*** IF FORM IS LOADING, EXIT
        If FORM_LOADING Then Exit Sub

        '*** CLEAR THE FORM
        DAT_VEMPTY.Text = ""
        DAT_VFULL.Text = ""
        CALC_DONE = 0


        '*** INITIALIZE COMMANDS
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub
	
    '========================================================================
    '== READ GC50 DATA FILE                                                ==
    '========================================================================

    Public Sub Get_GC50(ByRef DATAFILE As String)

        ' Reads the older file layout: fixed headers, two counted blocks to skip, the inputs, then
        ' unit names that go through Convert_Legacy_Units.
        Dim IN_FILE As Short
        Dim I As Short
        Dim DATA As Single

        Dim NON_UNITS As Short
        Dim NUMP As Short
		
		Dim TSTR As String
		Dim TSTR2 As String
		
        ' TSTR starts as an empty string so the first Input call has a value to overwrite.
        TSTR = ""
		
        '*** ENABLE FOR ERROR TRAPPING
        On Error Resume Next

        ' Loading turns off automatic recalculation, so the user must press Calculate to get
        ' results for the loaded inputs.
        CALC_OK = 0

        '*** GET A FREE FILE NUMBER
        IN_FILE = FreeFile()

        '*** OPEN A FILE TO READ FROM
        FileOpen(IN_FILE, DATAFILE, OpenMode.Input)

        '*** READ IN THE VERSION NUMBER
        Input(IN_FILE, TSTR)

        '*** SKIP PROGRAM VERSION NUMBER
        TSTR = LineInput(IN_FILE)


        '*** READ DATA INPUT FROM THE FILE
        Input(IN_FILE, NUMP)
        ' NUMP and NON_UNITS control how many entries are skipped before the dimensions.
        Input(IN_FILE, NON_UNITS)

        ' Runs NON_UNITS + 1 times. For example, NON_UNITS = 3 discards four entries.
        For I = 0 To (NON_UNITS)
            Input(IN_FILE, TSTR)
        Next

        ' Starts at 100, so it discards NUMP - 99 entries. NUMP = 102 skips three; any NUMP below
        ' 100 skips none.
        For I = 100 To (NUMP)
            Input(IN_FILE, TSTR)
        Next

        ' Numbers are formatted with up to ten decimals and no trailing zeros, so 2.5 shows as
        ' "2.5" and 3 as "3".
        Input(IN_FILE, DATA)
        DAT_LENGTH.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_DEPTH.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_Z.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_P.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_T.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_ZB.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_ZF.Text = Format(DATA, "0.##########")
        ' This format stores the shape as text; Map_Shape turns it into the list code.
        Input(IN_FILE, TSTR)

        ' Text not matched by Map_Shape becomes 0, the pipe shape.
        DATA = Map_Shape(TSTR)

        Set_List_Itemdata(LST_SHAPE, DATA)

        Input(IN_FILE, TSTR)
        ' Set_List is tried first. If the code is not in the list, the text is written straight
        ' into the editable width combo.
        If Set_List(DAT_LST_WIDTH, TSTR) Then
        Else
            DAT_LST_WIDTH.Text = TSTR
        End If
        Input(IN_FILE, TSTR)
        ' Every unit name from this format is passed through Convert_Legacy_Units before it is
        ' matched against the current lists.
        TSTR = Convert_Legacy_Units(TSTR)
        Set_List(UNIT_LST_DUS, TSTR)
        Input(IN_FILE, TSTR)
        TSTR = Convert_Legacy_Units(TSTR)
        Set_List(UNIT_LST_LUS, TSTR)

        ' This entry is the elevation unit. It is held in TSTR2 and applied only after Set_Patm
        ' has rebuilt the elevation unit list.
        Input(IN_FILE, TSTR)
        ' Set_Patm may replace the items in UNIT_LST_ZUS, which would discard a selection made
        ' here.
        TSTR2 = Convert_Legacy_Units(TSTR)

        Input(IN_FILE, TSTR)
        TSTR = Convert_Legacy_Units(TSTR)
        Set_List(UNIT_LST_PUS, TSTR)
        Input(IN_FILE, TSTR)
        TSTR = Convert_Legacy_Units(TSTR)
        Set_List(UNIT_LST_TUS, TSTR)
        Input(IN_FILE, TSTR)
        TSTR = Convert_Legacy_Units(TSTR)
        Set_List(UNIT_LST_VOLUS, TSTR)

        '*** READ IN THE BASE PROPERTIES
        Read_GP_GC60(IN_FILE, GP, 0)
        ' The base properties are read before the layout is set, because GP decides whether the
        ' elevation row means elevation or atmospheric pressure and whether the ZB/ZF boxes
        ' appear.
        Set_Patm(GP.PATM_METHOD)
        Set_ZF(GP.Z_METHOD)

		' The four header lines are read as whole lines, matching the PrintLine calls in
		' Save_Data.
		LOCAL_TITLE = LineInput(IN_FILE)
		LOCAL_PROJECT = LineInput(IN_FILE)
		LOCAL_PREPARED = LineInput(IN_FILE)
		LOCAL_REVIEWED = LineInput(IN_FILE)
		' CalcNotes.Notes_IO reads the notes from the open file, as the last item before the file
		' is closed.
		LOCAL_NOTES = CalcNotes.Notes_IO(IN_FILE)
		FileClose(IN_FILE)
		
		'*** DISABLE ERROR TRAPPING
		On Error GoTo 0
		
		' This runs after error trapping is switched off, so a failure here is no longer silently
		' skipped.
		Set_List(UNIT_LST_ZUS, TSTR2)
		
		' Clear_Form marks the data as changed and blanks the results.
		Clear_Form()
	End Sub
	
    '****************************************************************************************
    '*** UNIT LIST SELECTED EVENT                                                         ***
    '****************************************************************************************
	
	Private Sub UNIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VOLUS.SelectedIndexChanged, UNIT_LST_PUS.SelectedIndexChanged, UNIT_LST_TUS.SelectedIndexChanged, UNIT_LST_ZUS.SelectedIndexChanged, UNIT_LST_DUS.SelectedIndexChanged
		' Changing a unit clears the results but never recalculates. The length list is handled
		' separately because it must also update UNITS_L.
		Clear_Form()
	End Sub
	
    '****************************
    '*** KEY PRESS ROUTER     ***
    '****************************
	
	Private Sub DAT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_WIDTH.KeyPress
        Select Case (Form_Key_Press_Clear(Me, eventArgs, True))
            Case 13
                CK_Calc()
        End Select
	End Sub
	
    '****************************
    '*** KEY PRESS ROUTER     ***
    '****************************
	
	Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS.KeyPress, UNIT_LST_LUS.KeyPress, UNIT_LST_PUS.KeyPress, UNIT_LST_TUS.KeyPress, UNIT_LST_ZUS.KeyPress, UNIT_LST_DUS.KeyPress
        Select Case (Form_Key_Press_Clear(Me, eventArgs, True))
            Case 13
                CK_Calc()
        End Select
	End Sub
	
    '************************************************************************************************************
    '*** THIS SUBROUTINE CALCULATES THE CONTAINER VOLUMES                                                     ***
    '*** BASIC FORMULA:                                                                                       ***
    '***    VF = VOLUME FILLED                                                                                ***
    '***    VE = VOLUME EMPTY                                                                                 ***
    '***             PF TB ZB                                                                                 ***
    '***    VF= VE * -- * -- * --                                                                             ***
    '***             PB TF ZF                                                                                 ***
    '************************************************************************************************************
	
	Public Sub Calculate()
		
		' Validates and converts all inputs, then computes the empty and filled volumes. Each
		' failed check shows a message, focuses the offending control and leaves the results
		' blank. CMD_CALC_Click cleared them before calling this, and CALC_DONE stays 0 in that
		' case.
		Dim V_W As Single
		Dim V_L As Single
		Dim V_D As Single
		Dim V_Z As Single
		Dim Z_ELEV As Single
		Dim PF As Single
		Dim ZUS As String
		Dim TF As Single
		Dim PRS As Single
		Dim TMP As Single
		Dim SG As Single
		Dim VIS As Single
		Dim VF_VOL As Double
		Dim VE_VOL As Double
		Dim VOLUS As String
		Dim VOL_C As Single
		Dim CPCV As Single
		Dim HV As Single
        Dim PRP_FILE As String = ""
        Dim IGNORED As Short
        Dim ROE As Single
        Dim PA_METHOD As Short
        Dim Z_METHOD As Short
		Dim I As Short
		
		'*** CHECK SHAPE
        I = CShort(Get_List_Itemdata(LST_SHAPE))
        ' A negative shape code is rejected before any parsing.
        If I < 0 Then
            MsgBox("Unacceptable Geometric Shape.", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_SHAPE.Focus()
            Exit Sub
        End If

        '*** GET PIPE SIZE
        Dim DUS As String = UNIT_LST_DUS.Text
        ' DK is passed to Calc_Fact along with the diameter unit.
        Dim DK As Single = 0
        Dim ROUGH As Single
        Dim DI As Single
        Dim WALL As Single
        Dim DNOMN As String = DAT_LST_WIDTH.Text
        Dim D_Factor As Single

        ' The factor is used only when the width is a plain number, not a recognised pipe code.
        D_Factor = Calc_Fact("DUS", DUS, DK)

        ' If Find_D recognises DNOMN as a pipe code, the table's inside diameter DI is used.
        ' Otherwise the text is parsed as a number and scaled. For example, "6" with a factor of 1
        ' gives 6, which becomes 0.5 after the division by 12 below.
        If Not Find_D(DNOMN, V_W, WALL, DI, ROUGH, 0, 0) Then
            V_W = CVal(DNOMN) * D_Factor
        Else
            V_W = DI
        End If

        '*** CONVERT TO FEET
        V_W = V_W / 12

        '*** CALC L
        Dim L_Factor As Single

        ' The length and depth both use the LUS factor, because depth shares the height unit list.
        L_Factor = Calc_Fact("LUS", UNIT_LST_LUS.Text, 0)

        ' Hidden fields still get parsed here; only the Visible checks below decide whether they
        ' must be positive.
        V_L = CVal(DAT_LENGTH.Text) * L_Factor
        V_D = CVal(DAT_DEPTH.Text) * L_Factor

        '*** CALC ELEVATION
        V_Z = CVal(DAT_Z.Text)
        ' The elevation unit text is kept because, with atmospheric-pressure input, it is a
        ' pressure unit and is reused below.
        ZUS = UNIT_LST_ZUS.Text
        ' With elevation input this converts the entered height through the LUS factors. Calc_Patm
        ' then uses the result.
        Z_ELEV = V_Z * Calc_Fact("LUS", ZUS, 0)

        '*** CALC PRESSURE
        PF = CVal(DAT_P.Text) * Calc_Fact("PUS", UNIT_LST_PUS.Text, 0)

        '*** CALC TEMPERATURE
        TF = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_T.Text))

        '*** COMPUTE THE BASE CONDITIONS
        If Get_GP_Calc_Values(GP, PRS, TMP, SG, VIS, CPCV, HV, PRP_FILE, PA_METHOD, Z_METHOD, 0) < 0 Then
            ' Get_GP_Calc_Values fills PRS, TMP, SG, VIS, CPCV, HV and the two method codes
            ' from GP. A negative return stops the calculation before any of them are used.
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        '*** SET ATM PRESSURE VALUES
        ' An absolute filled-pressure unit already includes the atmosphere, as in the other
        ' calculators, so no atmospheric pressure is added to it.
        If Pus_Is_Abs(UNIT_LST_PUS.Text) <> 0 Then
            PATM = 0
        Else
        Select Case (PA_METHOD)
            ' Method 11 means DAT_Z holds an atmospheric pressure typed by the user. It is
            ' converted with the PUS factor for the unit chosen in the elevation list.
            Case 11
                '*** COEF_PATM
                PATM = V_Z * Calc_Fact("PUS", ZUS, 0)
            Case Else
                ' Every other method derives the atmospheric pressure from the converted
                ' elevation.
                PATM = Calc_Patm(Z_ELEV, Z_ELEV, PA_METHOD)
        End Select
        End If

        ' This check runs before PATM is added to the filled pressure.
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        ' The filled pressure becomes the converted entry plus PATM. For example, 50 + 14.7 =
        ' 64.7. This value feeds VF = VE × PF/PRS × TMP/TF × ZB/ZF, computed just before the
        ' display. With VE = 10, PF = 64.7, PRS = 14.7, TMP = TF and ZB = ZF = 1, VF = 10 ×
        ' 4.401 ≈ 44.0.
        PF = PF + PATM

        '*** CHECK DATA
        If V_W <= 0 Then
            ' Catches a zero or negative width, including text that parses to 0 and a pipe code
            ' with no positive diameter.
            MsgBox("Unacceptable Diameter/Width Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_WIDTH.Focus()
            Exit Sub
        Else
            ' Length is required only for shapes that show it, so a sphere with a blank length
            ' still calculates.
            If DAT_LENGTH.Visible Then
                If V_L <= 0 Then
                    MsgBox("Unacceptable Length/Height Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_LENGTH.Focus()
                    Exit Sub
                End If
            End If
            If DAT_DEPTH.Visible Then
                If V_D <= 0 Then
                    MsgBox("Unacceptable Depth Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_DEPTH.Focus()
                    Exit Sub
                End If
            End If
            ' PF < PATM can only happen when the converted filled pressure was negative. A zero
            ' entry is accepted and gives a filled pressure equal to atmospheric.
            If PF < PATM Then
                MsgBox("Unacceptable Filled Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_P.Focus()
                Exit Sub
            End If
            ' TF is the temperature after Calc_T converts it to "R", so any entry that converts
            ' to zero or below is refused.
            If TF <= 0 Then
                MsgBox("Unacceptable Filled Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_T.Focus()
                Exit Sub
            End If
            If PATM < 0 Then
                MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_Z.Focus()
                Exit Sub
            End If

            ' With method 11, both factors come from the visible DAT_ZB/DAT_ZF boxes and must be
            ' positive.
            If Z_METHOD = 11 Then
                ZF = CVal(DAT_ZF.Text)
                ZB = CVal(DAT_ZB.Text)
                If ZB <= 0 Then
                    MsgBox("Unacceptable Base Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_ZB.Focus()
                    Exit Sub
                End If
                If ZF <= 0 Then
                    MsgBox("Unacceptable Flowing Compressibility Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                    DAT_ZF.Focus()
                    Exit Sub
                End If
            Else
                ' The filled-state factor is evaluated at the absolute filled pressure PF.
                ZF = Calc_ZF(Z_METHOD, PF, PATM, PRS, TMP, SG, TF, PRP_FILE, ROE, IGNORED, 0, 1)

                ' A return of 0 means the method is unsupported and stops the run. A negative
                ' return is an error, and the value falls back to 1 so the calculation can
                ' continue.
                Select Case (ZF)
                    Case 0
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                        Exit Sub
                    Case Is < 0
                        MsgBox("An Error Occurred Calculating The Flowing Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                        ZF = 1
                End Select

                ' The base factor is obtained from the same routine at base conditions, PRS and
                ' TMP. Here only a negative result is handled; it falls back to 1.
                ZB = Calc_ZF(Z_METHOD, PRS, PATM, PRS, TMP, SG, TMP, PRP_FILE, ROE, IGNORED, 0, 1)

                Select Case (ZB)
                    Case Is < 0
                        MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                        ZB = 1
                End Select
            End If

            '*** CALCULATE VOLUME OF EMPTY CONTAINER
            Select Case (I)
                '*** PIPES, TUBES & DUCTS, FLAT ENDED TANKS
                Case 0, 2
                    ' Cylinder volume π·D²/4·L. For example, D = 0.5 and L = 10 give π × 0.25 / 4
                    ' × 10 ≈ 1.963.
                    VE_VOL = 3.141592654 * V_W ^ 2 / 4 * V_L
                ' Spherical-ended tank: the cylinder plus two hemispherical ends, which together
                ' make one sphere of the same diameter.
                Case 1
                    VE_VOL = 3.141592654 * V_W ^ 2 / 4 * V_L
                    ' The sphere term π·D³/6 for D = 2 is π × 8 / 6 ≈ 4.189, added to the cylinder
                    ' part.
                    VE_VOL = VE_VOL + 3.141592654 * V_W ^ 3 / 6
                Case 3
                    ' The sphere alone uses only the diameter; the length and depth are ignored.
                    VE_VOL = 3.141592654 * V_W ^ 3 / 6
                Case 4
                    ' The box multiplies width, height and depth. The width went through the
                    ' division by 12 above, while height and depth used only the LUS factor.
                    VE_VOL = V_W * V_L * V_D
            End Select

            '*** CALCULATE FILLED VOLUME
            VF_VOL = VE_VOL * PF / PRS * TMP / TF * ZB / ZF

            '*** CALC VOLUME CONVERSION
            VOLUS = UNIT_LST_VOLUS.Text
            ' Both volumes are divided by this factor for display, so they appear in the unit
            ' chosen in UNIT_LST_VOLUS.
            VOL_C = Calc_Fact("VOLUS", VOLUS, 0)

            '*** DISPLAY DATA
            DAT_VEMPTY.Text = Format(VE_VOL / VOL_C, DEC(16).FORMAT_STR)
            DAT_VFULL.Text = Format((VF_VOL / VOL_C), DEC(16).FORMAT_STR) & " " & VOLUS

            CALC_DONE = 1
            CMD_CALC.Text = "Ca&lculate"
        End If
		
	End Sub
	
    '************************************************************************************************************
    '*** THE SUBROUTINE HANDLES PRINTING THE FORM DATA                                                        ***
    '************************************************************************************************************

    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
        ' PI carries the status handed to Do_Print_Msg at the end: 0 for a normal print, -2 when
        ' the user cancelled during DoEvents, -3 when the error dialog was cancelled.
        Dim PI As Short
        Dim PL As Short
		
        ' Despite their names, these two strings hold the base and filled compressibility-factor
        ' texts printed below.
        Dim LOW_PRESSURE As String
        Dim HIGH_PRESSURE As String
        ' FIXED_LINES is passed through every print helper.
        Dim FIXED_LINES As Short
        ' Each PGP field is a flag telling Print_Base_Props which GP entries to print.
        Dim PGP As FNCT_PROP.BASE_PROP_OK
        Dim TSTR As String = ""
		
        '*** SET APP CANCEL VARIABLE ***
        APP_CANCEL = 0

        ' PI starts at 0, the normal-completion status.
        PI = 0
        FIXED_LINES = 1
		
        ' SKIP_DATE is reset to 0 before the page is drawn.
        SKIP_DATE = 0

        '*** SET THE PRINT_EVENT ARGUMENTS ***
        PRINT_EVENT = e
		
        '*** ESTABLISH ERROR TRAPPING ***
        On Error GoTo PRINT_SETUP_ERROR
		
        ' The line height is computed from this page's event before any line is drawn. All later
        ' PRINT_Y steps depend on it.
        Calc_Line_Height(PRINT_EVENT)
		
        '*** DO PRINT TITLE ***
        Do_Print_Title("Container Volume Calculation", LOCAL_TITLE, FIXED_LINES)
		
        '*** DO THE PROJECT INFORMATION SECTION ***
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, FIXED_LINES)
		
        '*** DO PRINT FILENAME ***
        Do_Print_Filename(CALC_FILE, FIXED_LINES)
		
        '*** PRINT OUT CALC TITLE ***
        Do_Print_Calc_Title(0, FIXED_LINES, "")
		
        '*** DO PRINT_Y = PRINT_Y + PRINT_LSPACE ***
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' The printed layout is chosen by the same shape codes as Calculate, so the labels match
        ' the inputs used.
        PL = CShort(Get_List_Itemdata(LST_SHAPE))
        ' TSTR carries the width label to Do_Print_Pipe in two of its parameters.
        TSTR = "  " & Get_Print_Lbl(LBL_WIDTH.Text)

        '*** PRINT INPUT DATA - SHAPE & DIMENSIONS
		Select Case (PL)

            '*** PIPE/TUBE/DUCT ***
            Case 0
                ' Only the pipe shape goes through Do_Print_Pipe, which receives the raw code text
                ' and its units.
                Do_One_Line("Geometric Shape", "Circular Pipe/Tube/Duct", FIXED_LINES, 0)
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Shape Data...", 0, FIXED_LINES, 0)
                Do_Print_Pipe(DAT_LST_WIDTH.Text, "  Pipe Size/Type Code", TSTR, UNIT_LST_DUS.Text, 0, 0, TSTR, FIXED_LINES)
                Do_One_Line("  Pipe Length", DAT_LENGTH.Text & " " & UNIT_LST_LUS.Text, FIXED_LINES, 0)

            '*** CYLINDRICAL W/SPHERICAL ENDS ***
            Case 1

                Do_One_Line("Geometric Shape", "Cylindrical Tank With Spherical Ends", FIXED_LINES, 0)
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Shape Data...", 0, FIXED_LINES, 0)
                Do_One_Line("  Inside Diameter", DAT_LST_WIDTH.Text & " " & UNIT_LST_DUS.Text, FIXED_LINES, 0)
                Do_One_Line("  Cylindrical Length", DAT_LENGTH.Text & " " & UNIT_LST_LUS.Text, FIXED_LINES, 0)

            '*** CYLINDRICAL W/FLAT ENDS ***
            Case 2

                Do_One_Line("Geometric Shape", "Cylindrical Tank With Flat Ends", FIXED_LINES, 0)
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Shape Data...", 0, FIXED_LINES, 0)
                Do_One_Line("  Inside Diameter", DAT_LST_WIDTH.Text & " " & UNIT_LST_DUS.Text, FIXED_LINES, 0)
                Do_One_Line("  Cylindrical Length", DAT_LENGTH.Text & " " & UNIT_LST_LUS.Text, FIXED_LINES, 0)

            '*** SPHERICAL TANK ***
            Case 3

                Do_One_Line("Geometeric Shape", "Spherical Tank", FIXED_LINES, 0)
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Shape Data...", 0, FIXED_LINES, 0)
                Do_One_Line("  Inside Diameter", DAT_LST_WIDTH.Text & " " & UNIT_LST_DUS.Text, FIXED_LINES, 0)

            '*** CUBIC OR RECTANGULAR BOX SHAPED CONTAINER
            Case 4

                Do_One_Line("Geometric Shape", "Cubic Or Rectangular Box Shaped Container", FIXED_LINES, 0)
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("Shape Data...", 0, FIXED_LINES, 0)
                Do_One_Line("  Width", DAT_LST_WIDTH.Text & " " & UNIT_LST_DUS.Text, FIXED_LINES, 0)
                Do_One_Line("  Height", DAT_LENGTH.Text & " " & UNIT_LST_LUS.Text, FIXED_LINES, 0)
                Do_One_Line("  Depth", DAT_DEPTH.Text & " " & UNIT_LST_LUS.Text, FIXED_LINES, 0)

        End Select

        ' Do_Print_Patm gets the method code along with the label, value and unit, so either the
        ' elevation or the atmospheric pressure is printed as shown on screen.
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, FIXED_LINES)

        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' With typed factors (boxes visible) the text as typed is printed. Otherwise the ZB/ZF
        ' values from the last Calculate, or 1 if none has run, are formatted with DEC(18).
        If DAT_ZB.Visible Then
            LOW_PRESSURE = DAT_ZB.Text
            HIGH_PRESSURE = DAT_ZF.Text
        Else
            LOW_PRESSURE = Format(ZB, DEC(18).FORMAT_STR)
            HIGH_PRESSURE = Format(ZF, DEC(18).FORMAT_STR)

        End If

        Do_One_Line("  Compressibility Factor (Base)", LOW_PRESSURE, FIXED_LINES, 0)
        Do_One_Line("  Compressibility Factor (Filled)", HIGH_PRESSURE, FIXED_LINES, 0)

        '*** SKIP A LINE ***
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        '*** Print Filled Conditions Line
        Do_One_Line("  Filled Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, FIXED_LINES, 0)
        Do_One_Line("  Filled Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, FIXED_LINES, 0)

        '*** SKIP A LINE ***
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        '*** DO CALC RESULTS TITLE ***
        Do_Print_Notes("Calculated Values...", 0, FIXED_LINES, 0)

        '*** DISPLAY DATA
        Do_One_Line("  Physical (Empty) Volume", DAT_VEMPTY.Text & " " & UNIT_LST_VOLUS.Text, FIXED_LINES, 0)
        ' DAT_VFULL already ends with the volume unit, which Calculate appends, so no unit is
        ' added here; the empty volume gets its unit appended.
        Do_One_Line("  Content (Filled) Volume", DAT_VFULL.Text, FIXED_LINES, 0)

        '*** PRINT THE BASE CONDITIONS ***

        '*** ONLY SHOW BASE PRESSURE, TEMPERATURE ***
        PGP.PB = 1
        ' Only flags set to 1 are meant to print: base pressure, base temperature and the
        ' atmospheric pressure and Z-method entries.
        PGP.TB = 1
        PGP.V = 0
        PGP.SG = 0
        PGP.CPCV = 0
        PGP.HV = 0
        PGP.PRP = 0
        PGP.PATM = 1
        PGP.PATM_METHOD = 1
        PGP.ZF = 0
        PGP.Z_METHOD = 1

        ' The current PATM and ZF fields are passed; both come from the last Calculate run.
        Print_Base_Props(GP, PGP, PATM, ZF, FIXED_LINES, 1)

        '*** PRINT THE CALCULATION NOTES ***
        Do_Print_Notes_Title(FIXED_LINES)

        '*** CHECK IF NOT CALCULATED ***
        If CALC_DONE Then
        Else
            '*** DO PRINT_Y = PRINT_Y + PRINT_LSPACE ***
            PRINT_Y = PRINT_Y + PRINT_LSPACE

            '*** PRINT NOT CALCULATED MSG ***
            Do_Print_Notes("*** Calculation Not Completed ***", 0, FIXED_LINES, 0)
        End If
		'*** PRINT THE REFERENCES ***
		
        '*** DO PRINT_Y = PRINT_Y + PRINT_LSPACE ***
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        '*** PRINT THE DESIGN REFERENCES ***
        Do_Print_Notes("References:", 0, FIXED_LINES, 0)
        Do_Print_Notes("Calculation Method - CRC Press, Standard Mathematical Tables, 24th Ed, 1976.", 0.1!, FIXED_LINES, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1!, FIXED_LINES, 0)
        Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1!, FIXED_LINES, 0)

        '*** DO PRINT_Y = PRINT_Y + PRINT_LSPACE ***
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        '*** PRINT THE NOTES ***
        Do_Print_Notes("Calculation Notes:", 0, FIXED_LINES, 0)
        ' LOCAL_NOTES is printed as the last note block under "Calculation Notes:".
        Do_Print_Notes(LOCAL_NOTES, 0.1!, FIXED_LINES, 0)

		'*** PRINT THE PROGRAM VERSION NUMBER ***
        Do_Print_Prgm(-FIXED_LINES)
		
        '*** DO DoEvents ***
        Application.DoEvents()

        '*** CHECK FOR APP CANCEL ***
        If APP_CANCEL = (-1) Then

            '*** SET STOPPED OK FLAG ***
            PI = (-2)

        End If

' Both normal completion and a cancelled error reach this label. The page is always reported as
' the last one, so the printout never spans more than one page.
PRINT_SETUP_END:

        '*** NO MORE PAGES ***
        PRINT_EVENT.HasMorePages = False

        '*** CLOSE THE PRINT FORM ***
        SetPrint.Close()

        ' Trapping is turned off before the cleanup calls, so their errors are not routed back to
        ' the handler.
        On Error GoTo 0

        '*** RELEASE WAIT FLAG ***
        Set_App_Wait(0)

        '*** NOTIFY USER OF ANY PRINT MESSAGES ***
        Do_Print_Msg(PI)
        ' Exit keeps normal flow from falling into the error handler below.
        Exit Sub

' Any error from the drawing code lands here. Retry re-runs the failing statement through Resume;
' Cancel sets the flags and jumps to the cleanup label.
PRINT_SETUP_ERROR:

        ' Choosing Retry against an error that keeps happening brings this dialog back each time.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then

            '*** SET APP CANCEL FLAG ***
            APP_CANCEL = (-1)

            '*** SET THE ERROR FLAG ***
            PI = (-3)

            ' Skips the rest of the page but still runs the cleanup: HasMorePages, closing
            ' SetPrint and releasing the wait flag.
            Resume PRINT_SETUP_END
        End If

        ' A bare Resume repeats the exact statement that raised the error.
        Resume
    End Sub
	
    '*** CLEAR ALL ***

    Public Sub Clear_All()

        '*** SOLUTION CLEARED
        CALC_OK = 0

        '*** CLEAR THE INPUT VARIABLES ***
        DAT_LST_WIDTH.Text = ""
        ' Clearing the text boxes raises DAT_TextChanged for each one, so Clear_Form runs
        ' repeatedly before the explicit call below.
        DAT_DEPTH.Text = ""
        DAT_LENGTH.Text = ""
        DAT_P.Text = ""
        DAT_T.Text = ""
        DAT_Z.Text = ""
        ' The manual factor boxes go back to "1" rather than blank, so method 11 starts from unity
        ' factors.
        DAT_ZB.Text = "1"
        DAT_ZF.Text = "1"

        '*** CLEAR CALC INFO
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        '*** CLEAR THE FORM
        Clear_Form()

        '*** SHOW THE TITLE
        CALC_FILE = ""
        ' Dropping the file name also returns the caption to the untitled form.
        Text = "Container Volume..."

    End Sub

    '****************************************************************************************
    '*** THIS SUB SETS UP THE ELEVATION / ATM PRESSURE INPUT                              ***
    '****************************************************************************************

    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        ' Sets the elevation row for the atmospheric-pressure method: disabled for method 0,
        ' atmospheric-pressure entry for 11, elevation entry otherwise.
        Dim ZUS As String
        Dim ReFilled As Short

        ' The current unit text is captured before any list rebuild so it can be restored.
        ZUS = UNIT_LST_ZUS.Text

        ' ReFilled starts at 0.
        ReFilled = 0

        ' If the label already begins with "A", the row was already in atmospheric-pressure mode
        ' and the user's pressure unit is kept. Otherwise a unit is derived from the
        ' filled-pressure unit.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then ReFilled = 1
        Select Case (PA_METHOD)
            ' Method 0 disables the row but leaves its label, value and units as they were.
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                ' The elevation list is refilled with "PUS_ABS" units, which Calculate converts
                ' with the PUS factors for method 11.
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If (ReFilled) Then
                    Set_List(UNIT_LST_ZUS, ZUS)
                Else
                    ' Switching from elevation mode picks the unit that Set_Pus_Abs derives from
                    ' the filled-pressure unit.
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                ' In elevation mode the list is built from "ZUS", while Load filled it from "LUS".
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Set_List(UNIT_LST_ZUS, ZUS)
        End Select

    End Sub

    '****************************************************************************************
    '*** THIS SUB CHECKS TO SEE IF ZB/ZF IS OK TO SHOW                                    ***
    '****************************************************************************************

    Public Sub Set_ZF(ByRef Z_METHOD As Short)

        ' Only method 11 shows the typed compressibility factors; every other method hides them
        ' and Calculate computes the values.
        Select Case (Z_METHOD)

            Case 11
                LBL_ZB.Visible = True
                DAT_ZB.Visible = True
                ' A blank, zero or negative entry becomes "1" when the boxes are revealed, so the
                ' first calculation passes the checks in Calculate.
                If CVal(DAT_ZB.Text) <= 0 Then DAT_ZB.Text = "1"
                LBL_ZF.Visible = True
                DAT_ZF.Visible = True
                If CVal(DAT_ZF.Text) <= 0 Then DAT_ZF.Text = "1"

            ' The hidden boxes keep their text, and Save_Data still writes it.
            Case Else
                LBL_ZB.Visible = False
                DAT_ZB.Visible = False
                LBL_ZF.Visible = False
                DAT_ZF.Visible = False

        End Select

    End Sub


    '*** UPDATE THE CALCULATION HENCE THIS ROUTINE IS EXECUTED AFTER DATA UPDATE ***

    Public Sub CK_Calc()

        '*** CHECK TO SEE IF CALC ROUTINE NEEDED ***
        If CALC_OK Then

            '*** RUN THE CALC ROUTINE ***
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())

        Else

            '*** CLEAR THE OUTPUT VARIABLES ***
            Clear_Form()

        End If

    End Sub

    '****************************************************************************************
    '*** READ GC60 DATA FILE                                                              ***
    '****************************************************************************************

    Public Sub Get_GC60(ByRef DATAFILE As String, ByRef verno As Short)

        ' Reads files in the layout written by Save_Data. verno only changes how Read_GP_GC60
        ' reads the base properties.
        Dim IN_FILE As Short
        Dim DATA As Single
        Dim TSTR As String
        Dim VERSION As String

        ' TSTR and VERSION start as empty strings so the Input calls have values to overwrite.
        TSTR = ""
        VERSION = ""

        '*** ENABLE FOR ERROR TRAPPING
        On Error Resume Next

        ' Loading turns off automatic recalculation until Calculate is pressed again.
        CALC_OK = 0

        '*** GET A FREE FILE NUMBER
        IN_FILE = FreeFile()

        '*** OPEN A FILE TO READ FROM
        FileOpen(IN_FILE, DATAFILE, OpenMode.Input)

        '*** READ IN THE VERSION NUMBER
        Input(IN_FILE, TSTR)

        '*** READ DATA INPUT FROM THE FILE
        TSTR = LineInput(IN_FILE)
        ' The line just read holds the program version, which is discarded. The seven numbers
        ' follow in Save_Data's order: length, depth, elevation, pressure, temperature, ZB, ZF.
        Input(IN_FILE, DATA)
        DAT_LENGTH.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_DEPTH.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_Z.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_P.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_T.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_ZB.Text = Format(DATA, "0.##########")
        Input(IN_FILE, DATA)
        DAT_ZF.Text = Format(DATA, "0.##########")
        ' The shape comes back as the numeric code written by PrintLine and selects the matching
        ' list item. That fires LST_SHAPE_SelectedIndexChanged, which sets the layout before the
        ' width and units are restored.
        Input(IN_FILE, DATA)
        Set_List_Itemdata(LST_SHAPE, DATA)
        Input(IN_FILE, TSTR)
        ' Pipe codes are reselected from the list. Any other width text is written into the
        ' editable combo.
        If Set_List(DAT_LST_WIDTH, TSTR) Then
        Else
            DAT_LST_WIDTH.Text = TSTR
        End If
        Input(IN_FILE, TSTR)
        Set_List(UNIT_LST_DUS, TSTR)
        Input(IN_FILE, TSTR)
        Set_List(UNIT_LST_LUS, TSTR)
        Input(IN_FILE, TSTR)
        Set_List(UNIT_LST_PUS, TSTR)
        Input(IN_FILE, TSTR)
        Set_List(UNIT_LST_TUS, TSTR)
        ' Despite its name, VERSION receives the elevation unit text. It is applied only after
        ' Set_Patm has rebuilt that list.
        Input(IN_FILE, VERSION)
        Input(IN_FILE, TSTR)
        Set_List(UNIT_LST_VOLUS, TSTR)

        ' verno is 61 for the current format and 60 for the previous one, passing 1 or 0 to
        ' Read_GP_GC60.
        If verno > 60 Then
            '*** READ IN THE BASE PROP
            Read_GP_GC60(IN_FILE, GP, 1)
        Else
            '*** READ IN THE PREFERENCES
            Read_GP_GC60(IN_FILE, GP, 0)
        End If
        ' The row layouts must follow GP, since GP's methods decide how the elevation row and
        ' ZB/ZF boxes appear.
        Set_Patm(GP.PATM_METHOD)

        Set_ZF(GP.Z_METHOD)

        '*** READ TITLE, INFO, NOTES
        LOCAL_TITLE = LineInput(IN_FILE)
        ' The header fields follow the base properties in the same order as Save_Data.
        LOCAL_PROJECT = LineInput(IN_FILE)
        LOCAL_PREPARED = LineInput(IN_FILE)
        LOCAL_REVIEWED = LineInput(IN_FILE)
        ' CalcNotes.Notes_IO reads the remaining notes from the open file.
        LOCAL_NOTES = CalcNotes.Notes_IO(IN_FILE)

        ' The file is closed before error trapping is switched off, so a failed close is also
        ' ignored.
        FileClose(IN_FILE)

        '*** DISABLE ERROR TRAPPING
        On Error GoTo 0

        ' Set outside the error trap, after the rebuilt list exists.
        Set_List(UNIT_LST_ZUS, VERSION)

        ' Clear_Form marks the data as changed and blanks the results.
        Clear_Form()

    End Sub

    ''' <summary>
    ''' The length unit has its own handler because UNITS_L must mirror it; the box depth is read in
    ''' this unit.
    ''' </summary>
    Private Sub UNIT_LST_LUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged
        ' UNITS_L copies the selected length unit text.
        UNITS_L.Text = UNIT_LST_LUS.Text
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Opens the base-conditions editor on GP. The result is applied only when APP_CANCEL is 0
    ''' afterwards.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BASE.Click

        ' Set_Base_Props is called with GP before APP_CANCEL is checked.
        Set_Base_Props(0, GP)

        ' After a confirmed edit, GP is read back and the elevation row, the factor boxes and the
        ' results are refreshed.
        If APP_CANCEL = 0 Then
            Get_Base_Props(0, GP)
            Set_Patm(GP.PATM_METHOD)
            Set_ZF(GP.Z_METHOD)
            Clear_Form()
        End If

    End Sub

    ''' <summary>
    ''' Clears the old results first, so a failed validation leaves the result boxes empty.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        Clear_Form()
        ' From here on, edits that route through CK_Calc recalculate immediately.
        CALC_OK = 1
        Calculate()
    End Sub

	''' <summary>
	''' Cancel closes without the .ini auto-save or shared-data export, though FormClosed still
	''' stores the window settings.
	''' </summary>
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		' Must be set before Close, because FormClosed reads it.
		CANCEL_OK = 1
		Me.Close()
    End Sub

    ''' <summary>
    ''' Clears all inputs and header info, keeps the units and shape, and forgets the file name.
    ''' </summary>
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    ''' <summary>
    ''' Prompts only when a named file exists and CHANGED is nonzero. The first Paint, an open and a
    ''' save reset CHANGED, so only edits made since the latest of those count.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click

        '*** IF FILE THEN
        If (CALC_FILE <> "") And (CHANGED <> 0) Then

            '*** ASK USER TO SAVE
            Select Case (MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "LantaNia Message..."))
                ' Cancel aborts the close completely.
                Case MsgBoxResult.Cancel
                    Exit Sub
                ' No leaves the file unsaved; the .ini auto-save in FormClosed still runs.
                Case MsgBoxResult.Yes
                    Save_Data(CALC_FILE)
            End Select

        End If

        '*** STORE SHARED DATA
        If CMD_CLOSE.Text = "&Apply..." Then
            ' In "&Apply..." mode, DAT_P and its unit are copied into the DESIGN_ globals and
            ' DESIGN_P_OPEN is cleared.
            DESIGN_P = CVal(DAT_P.Text)
            DESIGN_PUS = UNIT_LST_PUS.Text
            DESIGN_P_OPEN = 0
        End If

        ' A normal close re-enables the .ini save and the shared export, even if Cancel was
        ' pressed earlier.
        CANCEL_OK = 0

        '*** CLOSE THE FORM
        Me.Close()

    End Sub

    ''' <summary>
    ''' Show_Help_PDF receives the form name.
    ''' </summary>
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Show_Help_PDF(Me.Name)
    End Sub

    ''' <summary>
    ''' Shows the device data for the entered pipe code. Get_Pipe_Idx returns -1 for text that is
    ''' not a known code, such as a typed diameter.
    ''' </summary>
    Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO.Click
        Dim DNOMN As String
        Dim TC As Short

        DNOMN = DAT_LST_WIDTH.Text

        ' TC is the pipe index passed on to Show_Device.
        TC = Get_Pipe_Idx(DNOMN)

        ' Any index other than -1 opens the device display.
        If TC <> (-1) Then
            Show_Device(0, 0, TC, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If

    End Sub

    ''' <summary>
    ''' The five header and notes strings are passed to Show_Notes.
    ''' </summary>
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    ''' <summary>
    ''' The file is chosen and loaded through Get_File. On success, automatic recalculation is off,
    ''' the results are blank and the caption shows the file name.
    ''' </summary>
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        '*** GET FILE
        If Get_File(Me, 1, CALC_FILE, FILE_EXT, FORM_TITLE) Then

            ' CALC_OK is reset so the loaded inputs do not recalculate on their own.
            CALC_OK = 0

            '*** CLEAR THE OUTPUT VARIABLES
            Clear_Form()
            CHANGED = 0
            ' The caption shows the file path in lower case.
            Text = "Container Volume - " & LCase(CALC_FILE) & "..."

        End If

    End Sub

	''' <summary>
	''' Preloads the last code so the selection dialog can start from the current width. The
	''' returned code is applied only if the dialog was not cancelled.
	''' </summary>
	Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
		
        '*** SET LAST SELECTED ITEM
        PIPE_SELECT_LAST_CODE = DAT_LST_WIDTH.Text

        '*** SHOW THE SELECT_PIPE FORM
        SelectPipe.ShowDialog()

		'*** IF NOT CANCELED
		If APP_CANCEL = 0 Then
            '*** DISPLAY THE PIPE SIZE
            Set_List(DAT_LST_WIDTH, PIPE_SELECT_LAST_CODE)
        End If
		
	End Sub
	
    ''' <summary>
    ''' The SetPrint dialog runs first; printing goes through Print_Calc only when APP_CANCEL is 0
    ''' afterwards.
    ''' </summary>
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        '*** CALL SET PRINT FORM ***
        SetPrint.ShowDialog()

        '*** IF NOT CANCELED ***
        If APP_CANCEL = 0 Then

            '*** CALL ROUTINE TO PRINT THE CALC ***
            Print_Calc(Me)

        End If

    End Sub

    ''' <summary>
    ''' File_IO returns "CANCEL" when the dialog is cancelled. Otherwise CALC_FILE holds the target
    ''' path that Save_Data writes.
    ''' </summary>
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        If File_IO(2, FILE_EXT, CALC_FILE, FORM_TITLE, 1) = "CANCEL" Then Exit Sub

        ' Save_Data clears CHANGED after writing.
        Save_Data(CALC_FILE)
        Text = "Container Volume - " & LCase(CALC_FILE) & "..."
    End Sub

    ''' <summary>
    ''' Turns a shape description from an older file into a list code. Any text not listed falls
    ''' back to 0, the pipe shape.
    ''' </summary>
    Function Map_Shape(ByRef SHAPE As String) As Short

        ' Matching is exact after MakeStr, including case and spelling.
        Select Case (MakeStr(SHAPE))
            Case "Circular Pipe/Tube/Duct"
                Map_Shape = 0
            Case "Cylinderical Tank With Flat Ends"
                Map_Shape = 2
            Case "Cylinderical Tank With Spherical Ends"
                Map_Shape = 1
            Case "Spherical Tank"
                Map_Shape = 3
            Case "Cubic Or Rectangular Box Shaped Container"
                Map_Shape = 4
            Case Else
                ' Unrecognised text is treated as a pipe rather than rejected.
                Map_Shape = 0
        End Select

    End Function

    ''' <summary>
    ''' Gives the shape list the focus once the form is shown.
    ''' </summary>
    Private Sub CalcVolume_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LST_SHAPE.Focus()
    End Sub

    ''' <summary>
    ''' Dispatches an opened file to its reader by its version tag. Returns 1 when a file was read,
    ''' 0 when the selection was cancelled and -1 for an unknown tag.
    ''' </summary>
    Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        Dim return_code As Short = 0

        ' ver_str is matched against the known version tags.
        Select Case ver_str

            ' The current tag, VER_NO, is read by Get_GC60 with 61.
            Case VER_NO

                '*** OPEN CURRENT VERSION
                Get_GC60(filename, 61)
                return_code = 1

            ' The previous tag is also read by Get_GC60, but with 60, which changes only how the
            ' base properties are read.
            Case "GC60_VOL"

                '*** OPEN PREV VERSION
                Get_GC60(filename, 60)
                return_code = 1

            ' This older tag goes to Get_GC50, which converts shape text and legacy unit names.
            Case "GC50_PPD"

                '*** READ IN THE FILE FROM THE OLD VERSION OF GC
                Get_GC50(filename)
                return_code = 1

            ' Cancellation returns 0, neither success nor error.
            Case "CANCEL"

                '*** CANCELED DURING FILE SELECTION

            Case Else
                '*** BAD VERSION NUMBER
                return_code = -1

        End Select

        ' return_code is 1, 0 or -1 as set above.
        Return return_code

    End Function

    ''' <summary>
    ''' Shows the CON_MEN menu, passing the clicked button as the sender.
    ''' </summary>
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub

    ''' <summary>
    ''' Opens a second CalcVolume form; its constructor attaches it to the MDI parent.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new instance is created each time, with separate inputs and flags.
        Dim Dup_Form As New CalcVolume
        ' Open_Duplicate_Form receives both this form and the new one.
        Call Open_Duplicate_Form(Me, Dup_Form)
    End Sub
End Class
