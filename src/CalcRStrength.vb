Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Drawing.Printing
''' <summary>
''' Form that reads pipe size, wall, corrosion depth and length and pressures, runs one of three
''' B31G routines in inches and psi, and shows the results in the chosen display units with
''' pass/fail levels. Any edit passes through Clear_Form, which blanks the results and sets CHANGED.
''' Calculate fills the results and sets CALC_DONE. Values leave the form in three ways: through
''' SHARED_PIPE_DATA (written on Deactivate, read on the first Paint), through the per-form ini file
''' written on close, and through calculation files whose line order Save_Data and Get_GC60 must
''' keep in step.
''' </summary>
Friend Class CalcRStrength
  Inherits System.Windows.Forms.Form
  '**************************************************************************************************
  '*                                 Remaining Strength Of A Corroded Pipe                                *
  '*                                                                                                  *
  '*  Version 3.02                                                   Last Updated: 18SEP98            *
  '*                                                                                                  *
  '**************************************************************************************************
  '
  '  Operating System       Windows XP
  '  Front End              VB 6.0
  '  Back End               None
  '
  ' *** Revision History ***
  '   Version 3.02
  '     Updated 'Print_Calc' Code
  '   Version 3.01
  '     Fixed Print Code To Print Results Only If Calculations Have Been Completed.
  '   Version 3.0
  '     Added Print Function
  '   Version 2.0
  '     Added Calculation Notes Function
  '     Added Save/Open Function
  '
  '**************************************************************************************************

  Dim CALC_ITEM As Short
  ''' <summary>
  ''' Path of the calculation file last opened or saved. When it is empty, CMD_CLOSE_Click skips the
  ''' save prompt. Clear_All empties it.
  ''' </summary>
  Dim FILENAME As String
  ''' <summary>
  ''' Set True at the end of Load so the shared-data restore in the Paint handler runs on the first
  ''' paint only.
  ''' </summary>
  Dim FIRST_PAINT As Short
  ''' <summary>
  ''' LOCAL_NOTES and the LOCAL_TITLE, PROJECT, PREPARED and REVIEWED fields hold the note header
  ''' and body. Show_Notes is given them, Save_Data writes them last, Get_GC60 reads them back and
  ''' Print_Handler prints them.
  ''' </summary>
  Dim LOCAL_NOTES As String
  Dim LOCAL_TITLE As String
  ''' <summary>
  ''' Nonzero once the user has pressed Calculate. While it is set, Enter in an input field reruns
  ''' the calculation through CK_Calc instead of only blanking the results. Load, Open, Clear_All
  ''' and Get_GC60 reset it.
  ''' </summary>
  Dim CALC_OK As Short

  Dim LOCAL_PROJECT As String
  Dim LOCAL_PREPARED As String
  Dim LOCAL_REVIEWED As String
  ''' <summary>
  ''' Nonzero only after Calculate reaches its end. Print_Handler prints the results and CALC_MSG
  ''' only when it is set, and Clear_Form resets it.
  ''' </summary>
  Dim CALC_DONE As Short
  ''' <summary>
  ''' 1 after Cancel and 0 after Close or by default. When nonzero, FormClosed skips the ini save
  ''' and Deactivate skips publishing shared data.
  ''' </summary>
  Dim CANCEL_OK As Short
  ''' <summary>
  ''' Folder prefix for this form's ini file. It is passed to Form_Initialize in Load and joined
  ''' with the form name in FormClosed; nothing else here assigns it.
  ''' </summary>
  Dim FRM_INI_PATH As String
  ''' <summary>
  ''' Set during Load so that control changes reaching Clear_Form only mark CHANGED and leave the
  ''' result boxes and the Calculate caption alone.
  ''' </summary>
  Dim FORM_LOADING As Short
  ''' <summary>
  ''' Nonzero after any edit reaches Clear_Form. CMD_CLOSE_Click offers to save only when it is set
  ''' and FILENAME is not empty. The first paint, an open and a save reset it.
  ''' </summary>
  Dim CHANGED As Short
  ''' <summary>
  ''' Warning text that Calculate sets for the two depth warning codes and clears otherwise.
  ''' Print_Handler prints it when CALC_DONE is set.
  ''' </summary>
  Dim CALC_MSG As String

  ''' <summary>
  ''' Written as the first line of every saved file. File_Router loads a file through Get_GC60 only
  ''' when the file's version string equals this value.
  ''' </summary>
  Const VER_NO As String = "GC60_RST"
  ''' <summary>
  ''' Passed to Place_Form, Save_Form and Ck_Shared_Form. Load and Deactivate use it also
  ''' for APPFORM and SHARED_FORMNO.
  ''' </summary>
  Const FORMNO As Short = 109
  Const FORM_TITLE As String = "Remaining Strength Of Corroded Pipe"
  Const FILE_EXT As String = "rst"

  Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
    ' Results are blanked first, which also resets their colors and CALC_DONE, so a run that stops
    ' at a validation message leaves empty boxes. CALC_OK is then set so that later Enter presses
    ' recalculate.
    Clear_Form()
    CALC_OK = 1
    Calculate()
  End Sub

  Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
    ' Marks the close as a cancel, so FormClosed does not write the ini file and Deactivate does
    ' not publish shared data.
    CANCEL_OK = 1
    Me.Close()
  End Sub

  Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
    Clear_All()
  End Sub

  Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
    ' The save prompt appears only when a file is open and an edit has reached Clear_Form since
    ' the first paint or the last open or save. Cancel aborts the close; a Yes answer writes to
    ' the current file before closing.
    If FILENAME <> "" And CHANGED <> 0 Then
      Dim answer As Short = MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "LantaNia Message...")
      Select Case answer
        Case MsgBoxResult.Cancel
          Exit Sub
        Case MsgBoxResult.Yes
          If Not Save_Data(FILENAME) Then Exit Sub
      End Select
    End If

    ' When the Close button reads &Apply..., the form acts as a picker for another form. It hands
    ' back the design pressure and unit through DESIGN_P and DESIGN_PUS and clears DESIGN_P_OPEN,
    ' which ends the caller's DoEvents wait, as in CMD_DESIGNP_Click below.
    If CMD_CLOSE.Text = "&Apply..." Then
      DESIGN_P = CVal(DAT_P.Text)
      DESIGN_PUS = UNIT_LST_PUS.Text
      DESIGN_P_OPEN = 0
    End If
    ' Zero tells FormClosed to save the inputs to the ini file.
    CANCEL_OK = 0
    Me.Close()
  End Sub

  Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
    ' The form's Name selects which help document is shown. Load may already have disabled this
    ' button through Enable_Help_CMD.
    Show_Help_PDF((Me.Name))
  End Sub

  Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO.Click
    Dim PIPEIDX As Short
    ' Get_Pipe_Idx returns -1 for a code that is not a known pipe, so only known codes have device
    ' data to show.
    PIPEIDX = Get_Pipe_Idx((DAT_LST_OD.Text))
    '  If a pipe index was found, then show the pipe data
    If PIPEIDX <> -1 Then
      Show_Device(0, 0, PIPEIDX, "", "", "", "", "")
    Else
      MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
    End If
  End Sub

  Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
    ' These are the same note fields that Save_Data writes and Print_Handler prints.
    Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
  End Sub

  Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
    ' After Get_File succeeds, CALC_OK is cleared so Enter does not recalculate the loaded data
    ' until Calculate is pressed. The results are blanked and the caption shows the lowercased
    ' file name.
    If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
      CALC_OK = 0
      Clear_Form()
      CHANGED = 0
      Me.Text = "Remaining Strength Of Corroded Pipe - " & LCase(FILENAME) & "..."
    End If
  End Sub

  Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
    ' APP_CANCEL, read after the SetPrint dialog closes, decides whether Print_Calc runs for this
    ' form.
    SetPrint.ShowDialog()
    If APP_CANCEL Then
    Else
      Call Print_Calc(Me)
    End If
  End Sub

  Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
    Dim ANSWER As String
    ' File_IO returns the text CANCEL when the user backs out. Otherwise the data is written to
    ' FILENAME and, once written, the caption is updated.
    ANSWER = File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1)
    If ANSWER <> "CANCEL" Then
      If Not Save_Data(FILENAME) Then Exit Sub
      Me.Text = "Remaining Strength Of Corroded Pipe - " & LCase(FILENAME) & "..."
    End If
  End Sub

  Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
    ' The current code goes to the selection screen in PIPE_SELECT_LAST_CODE, and the chosen code
    ' comes back in the same global. On cancel the list is left as it was.
    PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
    SelectPipe.ShowDialog()

    If APP_CANCEL Then
    Else
      Call Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)
    End If
  End Sub

  Private Sub DAT_DEPTH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DEPTH.Enter
    ' Form_Got_Focus is run when each input box is entered.
    Call Form_Got_Focus(DAT_DEPTH)
  End Sub

  Private Sub DAT_DEPTH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DEPTH.KeyPress
    ' Form_Key_Press_Clear handles the key for the form and returns 13 for Enter. Enter then
    ' reruns or clears the calculation through CK_Calc.
    Select Case Form_Key_Press_Clear(Me, eventArgs, True)
      Case 13 'enter key pressed
        Call CK_Calc()
    End Select
  End Sub

  Private Sub DAT_LENGTH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LENGTH.Enter
    Call Form_Got_Focus(DAT_LENGTH)
  End Sub

  Private Sub DAT_LENGTH_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LENGTH.KeyPress
    Select Case Form_Key_Press_Clear(Me, eventArgs, True)
      Case 13 'enter key pressed
        Call CK_Calc()
    End Select
  End Sub

  Private Sub DAT_MAOP1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MAOP.Enter
    Call Form_Got_Focus(DAT_MAOP)
  End Sub

  Private Sub DAT_MAOP1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MAOP.KeyPress
    Select Case Form_Key_Press_Clear(Me, eventArgs, True)
      Case 13 '  enter key pressed
        Call CK_Calc()
    End Select
  End Sub

  Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
    Call Form_Got_Focus(DAT_P)
  End Sub

  Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
    Select Case Form_Key_Press_Clear(Me, eventArgs, True)
      Case 13 '  enter key pressed
        Call CK_Calc()
    End Select
  End Sub

  Private Sub DAT_LST_OD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
    Dim CODE As String
    Dim WALL As Single
    Dim PDIA As Single
    Dim PIPE_EFF As Single
    Dim PIPE_SMYS As Single
    CODE = DAT_LST_OD.Text
    ' Find_D returns the wall in base units. For a known code it is divided by the DUS1 factor, so
    ' DAT_THICK shows it in the chosen thickness unit. Set_Calc gets 1 for a looked-up wall and 0
    ' otherwise; a typed or unknown code leaves DAT_THICK's text as it was.
    If Find_D((CODE), PDIA, WALL, 0, 0, PIPE_EFF, PIPE_SMYS) Then
      DAT_THICK.Text = VB.Format(WALL / Calc_Fact("DUS", UNIT_LST_DUS1.Text, 0), DEC(1).FORMAT_STR)
      Call Set_Calc(DAT_THICK, 1, 0, TT)
    Else
      Call Set_Calc(DAT_THICK, 0, 0, TT)
    End If
    ' Results are cleared whether or not the lookup found the code, since the diameter changed
    ' either way.
    Call Clear_Form()
  End Sub

  Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress
    ' Typing into the code box may break its match with a list pipe, so the thickness box gets the
    ' same Set_Calc state as an unknown code before the key is handled.
    Call Set_Calc(DAT_THICK, 0, 0, TT)
    Select Case Form_Key_Press_Clear(Me, eventArgs, True)
      Case 13
        Call CK_Calc()
    End Select
  End Sub

  Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter
    Call Form_Got_Focus(DAT_THICK)
  End Sub

  Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THICK.KeyPress
    Select Case Form_Key_Press_Clear(Me, eventArgs, True)
      Case 13 '  enter key pressed
        Call CK_Calc()
    End Select
  End Sub

  Private Sub CalcRStreng_Deactivate(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
    ' When the form loses activation, it publishes its pipe code, thickness and units and its
    ' design pressure into SHARED_PIPE_DATA. It skips this after a cancel or when PREF(2) is zero.
    ' The first Paint of a CalcRStrength reads the same record back.
    If CANCEL_OK Then
      Exit Sub
    End If
    If PREF(PREF_IDX_SHARE_DATA) = 0 Then
      Exit Sub
    End If

    ' SHARED_FORMNO and SHARED_FORM record this form as the source. Clear_Share is given the style
    ' that Load set to 1.
    SHARED_FORMNO = FORMNO
    SHARED_FORM = Me
    Clear_Share(APPFORM(FORMNO).STYLE)

    With SHARED_PIPE_DATA
      ' The pipe fields are skipped when the diameter label mentions Ratio. The pressure and its
      ' unit are shared either way.
      If InStr(1, LBL_OD.Text, "Ratio") = 0 Then
        .CODE = DAT_LST_OD.Text
        .THICK = DAT_THICK.Text
        .DUS = UNIT_LST_DUS1.Text
      End If

      .P1 = DAT_P.Text
      .PUS = UNIT_LST_PUS.Text
    End With
  End Sub

  Private Sub CalcRStreng_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    ' FORM_LOADING stays 1 until the end of Load, so list fills that raise change events do not
    ' blank results.
    CALC_OK = 0
    FORM_LOADING = 1
    CALC_DONE = 0

    '  Set the Calculate Button Text to include an '*'
    CMD_CALC.Text = "*** Ca&lculate ***"

    '  Center the Form
    Call Place_Form(Me, FORMNO, 0.5!, 0.5!, 1, 0)

    '  Disable the Help Command Button if Bookmark Text File Not Found.
    Call Enable_Help_CMD(Me.Name, CMD_HELP)

    ' Deactivate passes this style to Clear_Share.
    APPFORM(FORMNO).STYLE = 1

    '  Set Up the Calculation Method List Box
    With LST_METHOD
      .Items.Clear()
      ' The item data, not the list position, selects the routine in Calculate and the visible
      ' fields in LST_METHOD_SelectedIndexChanged. The codes are 0 for 1991, 2 for 2012 Modified
      ' and 1 for 2012 Original, so the list order and the codes differ for the last two.
      .Items.Add(New LISTITEM("ASME B31G-1991 - Manual For Determining The Remaining Strength Of Corroded Pipelines", 0))
      .Items.Add(New LISTITEM("ASME B31G-2012, Modified - Manual For Determining The Remaining Strength Of Corroded Pipelines", 2))
      .Items.Add(New LISTITEM("ASME B31G-2012, Original - Manual For Determining The Remaining Strength Of Corroded Pipelines", 1))
    End With

    '  Load the applicable Units.
    Call Make_List_Units(UNIT_LST_DUS1, "DUS", -1)
    Call Make_List_Units(UNIT_LST_DUS2, "DUS", -1)
    Call Make_List_Units(UNIT_LST_LUS, "LUS", -1)
    ' One pressure unit list serves the design pressure, MAOP, SMYS and the safe pressure result.
    Call Make_List_Units(UNIT_LST_PUS, "PUS", -1)

    '  Load the applicable Property File Information.
    Call Make_List_Prop(DAT_LST_OD, "PIPE", -1)
    ' LST_JOINT item data holds the joint factor times 100; LST_JOINT_SelectedIndexChanged divides
    ' it back for DAT_JOINT.
    Call Make_List_Pipe(LST_JOINT, "PIPE SPEC ALL", -1)

    '  Set Up the Safety Factor List Box.
    With LST_SF
      .Items.Clear()
      ' Calculate parses the safety factor from the list's text, not from this item data, because
      ' LST_SF also accepts typed values.
      .Items.Add(New LISTITEM("1.25 (Minimum Recommended)", 125))
      .Items.Add(New LISTITEM("1.39", 139))
      .Items.Add(New LISTITEM("1.50", 150))
      .Items.Add(New LISTITEM("1.67", 167))
      .Items.Add(New LISTITEM("2.00", 200))
      .Items.Add(New LISTITEM("2.50", 250))
    End With

    ' These formats serve the percent depth (DEC(35)), the design pressure returned from
    ' CalcSDesign (DEC(33)) and the joint factor (DEC(39)).
    DEC(35).FORMAT_STR = Set_Dec(2)
    DEC(33).FORMAT_STR = Set_Dec(0)
    DEC(39).FORMAT_STR = Set_Dec(3)

    ' Runs once the lists exist and while FORM_LOADING is still set. FormClosed later writes the
    ' ini file at the FRM_INI_PATH passed here.
    Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)

    '  Set Calculation Warning Colors
    DAT_LMAX.BackColor = Set_VB_Color(&H80FFFF)
    DAT_RSTRENGTH.BackColor = Set_VB_Color(&H80FFFF)
    DAT_JOINT.BackColor = Set_VB_Color(&H80FFFF)
    DAT_PDOC.BackColor = Set_VB_Color(&H80FFFF)

    DAT_LEVEL0.BackColor = Set_VB_Color(&H80FFFF)
    DAT_LEVEL1.BackColor = Set_VB_Color(&H80FFFF)

    ' Arms the one-time restore in Paint. FORM_LOADING is cleared last, so later changes blank
    ' results again.
    FIRST_PAINT = True
    FORM_LOADING = 0
  End Sub

  Private Sub CalcRStreng_Paint(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    ' The restore runs only on the first paint and only when PREF(2) is set, the same gate
    ' Deactivate uses. For Ck_Shared_Form, 0 means nothing to do, 2 lets Set_Shared_Form fill the
    ' form, and any other value copies from SHARED_PIPE_DATA here.
    If FIRST_PAINT Then
      If PREF(PREF_IDX_SHARE_DATA) Then
        Dim pipe_idx As Short
        Dim pipe_wall As Single
        Select Case Ck_Shared_Form(FORMNO)
          Case SHARE_FORMNO.NONE 'do nothing
          Case SHARE_FORMNO.SAME
            Call Set_Shared_Form(Me)
          Case Else
            With SHARED_PIPE_DATA
              '  Recall the values for the last variables, if applicable.
              If MakeStr(.CODE) <> "" Then
                pipe_idx = Get_Pipe_Idx(.CODE)

                ' A code that is not a known pipe is restored as typed text with its saved
                ' thickness. A known code takes its wall from Find_D, unformatted.
                If pipe_idx < 0 Then
                  DAT_LST_OD.Text = .CODE
                  If .THICK <> "" Then
                    DAT_THICK.Text = .THICK
                  End If
                Else
                  DAT_LST_OD.Text = .CODE
                  Call Find_D(.CODE, Nothing, pipe_wall, Nothing, Nothing, Nothing, Nothing)
                  DAT_THICK.Text = pipe_wall
                End If

                Call Set_List(UNIT_LST_DUS1, .DUS)
                ' Called directly so the thickness label follows the restored unit. Through
                ' DAT_LST_OD_SelectedIndexChanged, a wall that Find_D recognises is rewritten in
                ' that unit.
                UNIT_LST_DUS_SelectedIndexChanged(UNIT_LST_DUS1, New System.EventArgs())
              End If

              If .P1 <> "" Then
                DAT_P.Text = .P1
                Call Set_List(UNIT_LST_PUS, .PUS)
              End If
            End With
        End Select
      End If

      FIRST_PAINT = False
      CHANGED = 0
    End If
  End Sub

  Private Sub CalcRStreng_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Dim FILE As String
    ' Only a close other than Cancel saves the inputs to the form's ini file. Save_Form runs
    ' either way.
    If CANCEL_OK = 0 Then
      FILE = FRM_INI_PATH & Me.Name & ".ini"
      Call Save_Data(FILE)
    End If

    Call Save_Form(Me, FORMNO, 0, 1)
  End Sub

  ''' <summary>
  ''' Writes one calculation in a fixed order: version id, program version, method code, six numbers
  ''' (thickness, length, depth, pressure, MAOP, SMYS), the pipe code and four unit names, the joint
  ''' and safety-factor texts, four note header lines, then the notes. Get_GC60 reads the fields
  ''' back in the same order, so a field added or moved here must be matched there. A failing open
  ''' or write closes the file and is reported; the result tells the caller whether the file was
  ''' written.
  ''' </summary>
  Function Save_Data(ByRef FILE As String) As Boolean
    '
    '  Description:  Save_Data
    '    This Function Saves the Data and Calculated Values.
    '
    Dim FNO As Short

    On Error GoTo SAVE_ERR

    FNO = FreeFile()

    FileOpen(FNO, FILE, OpenMode.Output)
    ' PrintLine writes raw text and WriteLine writes quoted values. The reader uses LineInput for
    ' the first and Input for the second, so each field must keep its writer.
    PrintLine(FNO, VER_NO)
    PrintLine(FNO, PRGM_VER)

    ' The method is saved as its item-data code and restored with Set_List_Itemdata, so reordering
    ' LST_METHOD does not change how saved files load.
    PrintLine(FNO, Get_List_Itemdata(LST_METHOD))
    ' The numbers are written as shown on the form, in its display units; the unit names written
    ' after them give them meaning on reload.
    WriteLine(FNO, CVal(DAT_THICK.Text))
    WriteLine(FNO, CVal(DAT_LENGTH.Text))
    WriteLine(FNO, CVal(DAT_DEPTH.Text))
    WriteLine(FNO, CVal(DAT_P.Text))
    WriteLine(FNO, CVal(DAT_MAOP.Text))
    WriteLine(FNO, CVal(DAT_SMYS.Text))
    WriteLine(FNO, MakeStr(DAT_LST_OD.Text))
    WriteLine(FNO, UNIT_LST_DUS1.Text)
    WriteLine(FNO, UNIT_LST_DUS2.Text)
    WriteLine(FNO, UNIT_LST_LUS.Text)
    WriteLine(FNO, UNIT_LST_PUS.Text)
    PrintLine(FNO, LST_JOINT.Text)
    PrintLine(FNO, LST_SF.Text)
    PrintLine(FNO, LOCAL_TITLE)
    PrintLine(FNO, LOCAL_PROJECT)
    PrintLine(FNO, LOCAL_PREPARED)
    PrintLine(FNO, LOCAL_REVIEWED)
    PrintLine(FNO, LOCAL_NOTES)

    FileClose(FNO)
    CHANGED = 0
    On Error GoTo 0
    Save_Data = True
    Exit Function
SAVE_ERR:
    FileClose(FNO)
    MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
  End Function

  Sub Clear_Form()

    ' CHANGED is set before the loading check, so every change marks the data as edited. The
    ' result boxes, their colors and CALC_DONE are reset only outside Load.
    CHANGED = 1

    If FORM_LOADING Then Exit Sub

    DAT_RSTRENGTH.Text = ""
    DAT_LMAX.Text = ""
    DAT_PDOC.Text = ""
    DAT_LEVEL0.Text = ""
    DAT_LEVEL1.Text = ""

    DAT_RSTRENGTH.ForeColor = Set_VB_Color(-&H7FFFFFF8)
    DAT_LMAX.ForeColor = Set_VB_Color(-&H7FFFFFF8)
    DAT_PDOC.ForeColor = Set_VB_Color(-&H7FFFFFF8)
    DAT_LEVEL0.ForeColor = Set_VB_Color(-&H7FFFFFF8)
    DAT_LEVEL1.ForeColor = Set_VB_Color(-&H7FFFFFF8)

    CALC_DONE = 0

    ' The asterisks mark the results as out of date until Calculate finishes and restores the
    ' plain caption.
    CMD_CALC.Text = "*** Ca&lculate ***"
  End Sub

  ''' <summary>
  ''' Lays out the whole printout on one page. The title, project block, file name, method and
  ''' inputs are always printed. The calculated values, CALC_MSG and comments appear only when
  ''' CALC_DONE is set; references and the user's notes follow. PRINT_Y is the running vertical
  ''' position shared with the Do_Print helpers, and each added PRINT_LSPACE leaves a blank line.
  ''' </summary>
  Public Sub Print_Handler(ByVal sender As Object, ByVal e As PrintPageEventArgs)

    Dim STR_VAL As String
    Dim STR_LBL As String
    Dim RET_VAL As Short
    Dim ROUND_VAL As Short
    Dim BOLD_STYLE As Short

    STR_LBL = ""
    APP_CANCEL = False
    RET_VAL = 0
    BOLD_STYLE = 1

    ' SKIP_DATE and PRINT_EVENT are globals read by the print helpers.
    SKIP_DATE = 0
    PRINT_EVENT = e

    ' Any error during layout jumps to EH, which asks the user whether to stop.
    On Error GoTo EH

    Call Calc_Line_Height(PRINT_EVENT)

    Call Do_Print_Title("Remaining Strength Of Corroded Pipe Calculation", LOCAL_TITLE, BOLD_STYLE)
    Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, BOLD_STYLE)

    Call Do_Print_Filename(FILENAME, BOLD_STYLE)


    Call Do_Print_Calc_Title(0, BOLD_STYLE, "")

    ROUND_VAL = CShort(Get_List_Itemdata(LST_METHOD))

    PRINT_Y = PRINT_Y + PRINT_LSPACE
    Call Do_Print_Notes("Calculation Method: " & LST_METHOD.Text, 0, BOLD_STYLE, 0)

    STR_VAL = "  " & Get_Print_Lbl(LBL_OD.Text)
    PRINT_Y = PRINT_Y + PRINT_LSPACE
    Call Do_Print_Notes("Pipe Data...", 0, BOLD_STYLE, 0)
    Call Do_Print_Pipe(DAT_LST_OD.Text, "  Pipe Size/Type Code", STR_VAL, UNIT_LST_DUS1.Text, 0, 0, STR_VAL, BOLD_STYLE)

    Call Do_One_Line("  Pipe Wall Thickness", DAT_THICK.Text & " " & UNIT_LST_DUS1.Text, BOLD_STYLE, 0)
    Call Do_One_Line("  Effective Length", DAT_LENGTH.Text & " " & UNIT_LST_LUS.Text, BOLD_STYLE, 0)
    Call Do_One_Line("  Depth Of Corrosion", DAT_DEPTH.Text & " " & UNIT_LST_DUS2.Text, BOLD_STYLE, 0)
    Call Do_One_Line("  Design Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, BOLD_STYLE, 0)
    Call Do_One_Line("  Established MAOP", DAT_MAOP.Text & " " & UNIT_LST_PUS.Text, BOLD_STYLE, 0)

    If CALC_DONE Then
      PRINT_Y = PRINT_Y + PRINT_LSPACE
      Call Do_Print_Notes("Calculated Values...", 0, BOLD_STYLE, 0)

      STR_VAL = "  " & LBL_LMAX.Text
      STR_LBL = DAT_LMAX.Text & " " & UNIT_LST_LUS.Text
      ' Each result line carries its pass/fail text: the safe length with Level 0 and, below, the
      ' safe pressure with Level 1.
      Call Do_Two_Line(STR_VAL, STR_LBL, "", DAT_LEVEL0.Text, BOLD_STYLE)

      STR_VAL = "  " & LBL_PDOC.Text
      STR_LBL = DAT_PDOC.Text
      Call Do_One_Line(STR_VAL, STR_LBL, BOLD_STYLE, 0)

      STR_VAL = "  " & LBL_RSTRENGTH.Text
      STR_LBL = DAT_RSTRENGTH.Text & " " & UNIT_LST_PUS.Text
      Call Do_Two_Line(STR_VAL, STR_LBL, "", DAT_LEVEL1.Text, BOLD_STYLE)
    End If

    Call Do_Print_Notes_Title(BOLD_STYLE)

    PRINT_Y = PRINT_Y + PRINT_LSPACE
    If CALC_DONE Then
      Call Do_Print_Notes(CALC_MSG, 0, BOLD_STYLE, 0)
      Call Do_Print_Notes("Comments:", 0, BOLD_STYLE, 0)

      Call Do_Print_Notes("These calculations are only valid for steel pipelines operating at a hoop stress greater than or equal to 40% SMYS.", 0.1, BOLD_STYLE, 0)
    Else
      Call Do_Print_Notes("*** Calculation Not Completed ***", 0, BOLD_STYLE, 0)
    End If

    PRINT_Y = PRINT_Y + PRINT_LSPACE
    Call Do_Print_Notes("References:", 0, BOLD_STYLE, 0)
    Call Do_Print_Notes("Calculation Method - American Society of Mechanical Engineers, ASME B31.8-2007.", 0.1, BOLD_STYLE, 0)
    Call Do_Print_Notes("Additional restrictions may apply. See the Reference for details.", 0.1, BOLD_STYLE, 0)

    PRINT_Y = PRINT_Y + PRINT_LSPACE
    Call Do_Print_Notes("Calculation Notes:", 0, BOLD_STYLE, 0)
    Call Do_Print_Notes(LOCAL_NOTES, 0.1, BOLD_STYLE, 0)

    Call Do_Print_Prgm(-BOLD_STYLE)

    ' After DoEvents, an APP_CANCEL of True turns the result code into -2; otherwise it stays 0.
    Application.DoEvents()

    If APP_CANCEL = True Then
      RET_VAL = -2
    Else
    End If

NORMAL_END:

    ' Every ending, normal or through EH with Cancel, reaches this point: one page is produced,
    ' SetPrint is closed, the wait state is cleared and Do_Print_Msg reports RET_VAL.
    PRINT_EVENT.HasMorePages = False
    SetPrint.Close()

    On Error GoTo 0

    Call Set_App_Wait(0)
    Call Do_Print_Msg(RET_VAL) 'Print message to user.
    Exit Sub

EH:
    '  Error Handler
    If MsgBox("Unknown Print Error.", MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
      ' Cancel records -3 and jumps to the common ending.
      APP_CANCEL = True
      RET_VAL = -3
      Resume NORMAL_END
    End If

    ' Any other answer retries the statement that raised the error.
    Resume

  End Sub

  ''' <summary>
  ''' Converts every input to inches and psi and validates them in order, showing and focusing the
  ''' first failure. It then runs the routine chosen by the method's item data, converts the results
  ''' back to display units and sets the two pass/fail levels. A failed check leaves the results
  ''' blank, because CMD_CALC_Click cleared them first.
  ''' </summary>
  Private Sub Calculate()

    Dim DOD As Single
    Dim WALL As Single
    Dim BIG_L As Single
    Dim U_LUS As Single
    Dim BIG_P As Single
    Dim U_PUS As Single
    Dim U_DUS As Single
    Dim DEPTH As Single
    Dim JFACT As Single
    Dim CODE As String
    Dim L_MAX As Single
    Dim PIT_DEPTH As Single
    Dim LEVEL_0 As String
    Dim LEVEL_1 As String
    Dim MAOP As Single
    Dim SMYS As Single
    Dim P_MAX As Single
    Dim L_MAX_STR As String
    Dim PDOC_STR As String
    Dim P_MAX_STR As String
    Dim CK_VAL As Short
    Dim CALC_METHOD As Long
    Dim SF As Single

    L_MAX_STR = ""
    PDOC_STR = ""
    P_MAX_STR = ""
    ' U_DUS first holds the thickness unit factor, used for a typed diameter and wall. It is
    ' reused below for the depth unit.
    U_DUS = Calc_Fact("DUS", UNIT_LST_DUS1.Text, 0)

    CODE = DAT_LST_OD.Text
    ' A known pipe code supplies the diameter and wall from Find_D, and the thickness box is not
    ' read. Otherwise the code text itself is parsed as the diameter in the thickness unit, and
    ' the typed wall is used.
    If Not (Find_D(CODE, DOD, WALL, 0, 0, 0, 0)) Then
      DOD = CVal(CODE) * U_DUS
      WALL = CVal(DAT_THICK.Text) * U_DUS
    End If

    '  Get length unit factor to convert length to inches.
    U_LUS = Calc_Fact("LUS", UNIT_LST_LUS.Text, 0)
    ' Multiplying by the chosen unit's factor and dividing by the inches factor gives inches,
    ' whatever base the LUS factors share. L_MAX is converted back with the inverse ratio.
    BIG_L = CVal(DAT_LENGTH.Text) * U_LUS / Calc_Fact("LUS", "INCHES", 0)

    '  Get pressure unit factor to convert pressure to psi.
    U_PUS = Calc_Fact("PUS", UNIT_LST_PUS.Text, 0)
    ' The same pressure factor is applied to MAOP and SMYS, so all three are entered in the one
    ' pressure unit.
    BIG_P = CVal(DAT_P.Text) * U_PUS

    '  Get depth unit factor to convert depth to inches.
    U_DUS = Calc_Fact("DUS", UNIT_LST_DUS2.Text, 0)
    ' Depth has its own unit list, so it may be entered in a different unit from the wall.
    DEPTH = CVal(DAT_DEPTH.Text) * U_DUS

    '  Get the Established MAOP
    MAOP = CVal(DAT_MAOP.Text) * U_PUS
    '  Get the SMYS
    SMYS = CVal(DAT_SMYS.Text) * U_PUS

    '  Set the Joint Factor
    JFACT = CVal(DAT_JOINT.Text)

    '  Get Safety Factor
    SF = CVal(LST_SF.Text)

    ' Checks stop at the first failure and leave focus in the field at fault. The diameter must be
    ' positive.
    If DOD <= 0 Then
      MsgBox("Unacceptable Outside Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      DAT_LST_OD.Focus()
      Exit Sub
    End If

    ' Design pressure and MAOP are rejected only when they are zero after conversion.
    If BIG_P = 0 Then
      MsgBox("Unacceptable Design Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      DAT_P.Focus()
      Exit Sub
    End If

    If MAOP = 0 Then
      MsgBox("Unacceptable Established MAOP Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      DAT_MAOP.Focus()
      Exit Sub
    End If

    If BIG_L <= 0 Then
      MsgBox("Unacceptable Effective Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      DAT_LENGTH.Focus()
      Exit Sub
    End If

    If WALL <= 0 Then
      MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      DAT_THICK.Focus()
      Exit Sub
    End If

    ' A wall of half the diameter or more leaves no bore; for example, OD 2 with wall 1 is
    ' refused.
    If 2 * WALL >= DOD Then
      MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      DAT_THICK.Focus()
      Exit Sub
    End If

    If DEPTH <= 0 Then
      MsgBox("Unacceptable Depth Of Corrosion Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      DAT_DEPTH.Focus()
      Exit Sub
    End If

    ' The joint factor is checked for every method, though only the 1991 routine uses it.
    ' DAT_JOINT is filled from LST_JOINT.
    If JFACT <= 0 Then
      MsgBox("Unacceptable Joint Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
      DAT_JOINT.Focus()
      Exit Sub
    End If

    ' Item data 0, 1 and 2 select the 1991, 2012 Original and 2012 Modified routines.
    CALC_METHOD = Get_List_Itemdata(LST_METHOD)
    Select Case CALC_METHOD
      Case 0 'Calc_B31G_1991()
        CK_VAL = Calc_B31G_1991(DOD, WALL, BIG_L, BIG_P, DEPTH, JFACT, MAOP, L_MAX, PIT_DEPTH, P_MAX)
        Select Case CK_VAL
          Case 0 ' No error occured. Continue normally.
            ' L_MAX comes back in inches and P_MAX in psi, and both are converted to the display
            ' units. The depth ratio is shown as a percent; for example, 0.4 becomes 40.
            L_MAX_STR = VB.Format(L_MAX * Calc_Fact("LUS", "INCHES", 0) / U_LUS, DEC(1).FORMAT_STR)
            PDOC_STR = VB.Format(PIT_DEPTH * 100, DEC(35).FORMAT_STR) & "% of wall thickness"
            P_MAX_STR = VB.Format(P_MAX / U_PUS, DEC(10).FORMAT_STR)
          ' For both warning codes the routine returned before setting L_MAX and P_MAX, so those
          ' show N/A, while the depth ratio it did compute is still shown. Below 10% no
          ' restriction applies, so the levels are judged against the entered length and MAOP.
          Case -1
            L_MAX = BIG_L
            P_MAX = MAOP
            L_MAX_STR = "N/A"
            PDOC_STR = VB.Format(PIT_DEPTH * 100, DEC(35).FORMAT_STR) & "% of wall thickness"
            P_MAX_STR = "N/A"
          Case -2
            L_MAX_STR = "N/A"
            PDOC_STR = VB.Format(PIT_DEPTH * 100, DEC(35).FORMAT_STR) & "% of wall thickness"
            P_MAX_STR = "N/A"
        End Select

      Case 1 'Calc_B31G_2012()
        ' The 2012 routines take SF as the design factor and SMYS in place of the joint factor and
        ' MAOP, and color the three results here. The 1991 path keeps the colors Clear_Form set.
        CK_VAL = Calc_B31G_2012_Org(DOD, WALL, BIG_L, BIG_P, DEPTH, SF, SMYS, L_MAX, PIT_DEPTH, P_MAX)
        '  Set the calculation colors.
        DAT_LMAX.ForeColor = Set_VB_Color(Set_Calc_Color(BIG_L, L_MAX, 0))
        ' Depth is judged against a fixed 0.8 ratio, not a computed limit.
        DAT_PDOC.ForeColor = Set_VB_Color(Set_Calc_Color(PIT_DEPTH, 0.8, 1))
        DAT_RSTRENGTH.ForeColor = Set_VB_Color(Set_Calc_Color(MAOP, P_MAX, 0))
        L_MAX_STR = VB.Format(L_MAX * Calc_Fact("LUS", "INCHES", 0) / U_LUS, DEC(1).FORMAT_STR)
        PDOC_STR = VB.Format(PIT_DEPTH * 100, DEC(35).FORMAT_STR) & "% of wall thickness"
        P_MAX_STR = VB.Format(P_MAX / U_PUS, DEC(10).FORMAT_STR)

      Case 2 'Calc_B31G_2012_Mod()
        CK_VAL = Calc_B31G_2012_Mod(DOD, WALL, BIG_L, BIG_P, DEPTH, SF, SMYS, L_MAX, PIT_DEPTH, P_MAX)
        '  Set the calculation colors.
        DAT_LMAX.ForeColor = Set_VB_Color(Set_Calc_Color(BIG_L, L_MAX, 0))
        DAT_PDOC.ForeColor = Set_VB_Color(Set_Calc_Color(PIT_DEPTH, 0.8, 1))
        DAT_RSTRENGTH.ForeColor = Set_VB_Color(Set_Calc_Color(MAOP, P_MAX, 0))
        L_MAX_STR = VB.Format(L_MAX * Calc_Fact("LUS", "INCHES", 0) / U_LUS, DEC(1).FORMAT_STR)
        PDOC_STR = VB.Format(PIT_DEPTH * 100, DEC(35).FORMAT_STR) & "% of wall thickness"
        P_MAX_STR = VB.Format(P_MAX / U_PUS, DEC(10).FORMAT_STR)
    End Select
    DAT_LMAX.Text = L_MAX_STR
    DAT_PDOC.Text = PDOC_STR
    DAT_RSTRENGTH.Text = P_MAX_STR

    ' The depth warnings come from the 1991 routine's -1 and -2 codes. Each warning is stored in
    ' CALC_MSG for printing and also shown; a run without one clears it.
    Select Case CK_VAL
      Case 0
        CALC_MSG = ""
      Case -1
        CALC_MSG = "The Corrosion Depth is less than 10%. No restrictions on operations. Arrest further corrosion."
        MsgBox(CALC_MSG, MsgBoxStyle.Exclamation, "LantaNia Warning...")
      Case -2
        CALC_MSG = "The Corrosion Depth is greater than 80%. Remove the segment from service until the damage is repaired or replaced."
        MsgBox(CALC_MSG, MsgBoxStyle.Exclamation, "LantaNia Warning...")
    End Select
    '  Evaluate the Remaining Strength Calculation Against the Safe Maximum Pressure
    If BIG_L > L_MAX Then LEVEL_0 = "Failed" Else LEVEL_0 = "Passed"
    ' Level 0 compares the effective length with the safe corroded length. In the 1991 example
    ' below, 6 in against 3.686 in fails.
    DAT_LEVEL0.ForeColor = Set_VB_Color(Set_Calc_Color(BIG_L, L_MAX, 0))
    LEVEL_0 = "Level 0 Evaluation = " & LEVEL_0
    DAT_LEVEL0.Text = LEVEL_0

    '  Evaluate the Remaining Strength Calculation Against the Established MAOP.
    If MAOP > P_MAX Then LEVEL_1 = "Failed" Else LEVEL_1 = "Passed"
    ' Level 1 compares MAOP with the safe pressure. In the 1991 example, MAOP 400 psi against
    ' 471.6 psi passes.
    DAT_LEVEL1.ForeColor = Set_VB_Color(Set_Calc_Color(MAOP, P_MAX, 0))
    LEVEL_1 = "Level 1 Evaluation = " & LEVEL_1
    DAT_LEVEL1.Text = LEVEL_1
    ' Tells Print_Handler the results are complete. The plain button caption that follows shows
    ' they are up to date.
    CALC_DONE = 1

    '  Finish the Command Button Text.
    CMD_CALC.Text = "Ca&lculate"

  End Sub

  ''' <summary>
  ''' Wipes the inputs, the note fields and the file link, so the next Close does not prompt to
  ''' save. The unit, method, joint and safety-factor selections are kept.
  ''' </summary>
  Sub Clear_All()
    CALC_OK = 0
    DAT_LST_OD.Text = ""
    DAT_DEPTH.Text = ""
    DAT_LENGTH.Text = ""
    DAT_THICK.Text = ""
    DAT_P.Text = ""
    DAT_MAOP.Text = ""
    DAT_SMYS.Text = ""

    LOCAL_TITLE = ""
    LOCAL_PROJECT = ""
    LOCAL_PREPARED = ""
    LOCAL_REVIEWED = ""
    LOCAL_NOTES = ""
    Call Clear_Form()
    FILENAME = ""
    Me.Text = "Remaining Strength Of Corroded Pipe..."
  End Sub

  ''' <summary>
  ''' Used by every Enter key handler. Once Calculate has been pressed, Enter recalculates; before
  ''' that it only blanks stale results.
  ''' </summary>
  Sub CK_Calc()
    If CALC_OK Then
      CMD_CALC_Click(CMD_CALC, New System.EventArgs())
    Else
      Call Clear_Form()
    End If
  End Sub

  Private Sub UNIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_LUS.SelectedIndexChanged, UNIT_LST_DUS2.SelectedIndexChanged
    ' The result length label follows the length unit list. A change of depth unit also lands here
    ' and refreshes the same label.
    UNITS_L.Text = UNIT_LST_LUS.Text
    Call Clear_Form()
  End Sub

  Private Sub UNIT_LST_LUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_LUS.KeyPress
    Select Case Form_Key_Press_Clear(Me, eventArgs, True)
      Case 13 'enter key pressed
        Call CK_Calc()
    End Select
  End Sub

  Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS1.SelectedIndexChanged
    ' A change of thickness unit reruns the pipe lookup, so a known wall is redisplayed in the new
    ' unit. A typed wall stays as typed and is not converted.
    UNITS_THICK.Text = UNIT_LST_DUS1.Text
    Call DAT_LST_OD_SelectedIndexChanged(DAT_LST_OD, New System.EventArgs())
    Call Clear_Form()
  End Sub

  Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS1.KeyPress, UNIT_LST_DUS2.KeyPress
    Select Case Form_Key_Press_Clear(Me, eventArgs, True)
      Case 13
        Call CK_Calc()
    End Select
  End Sub

  Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
    ' Every pressure label follows the one pressure unit list. Values already typed are not
    ' converted.
    UNITS_MAOP.Text = UNIT_LST_PUS.Text
    UNITS_SMYS.Text = UNIT_LST_PUS.Text
    UNITS_SMP.Text = UNIT_LST_PUS.Text
    Call Clear_Form()
  End Sub

  Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
    Select Case Form_Key_Press_Clear(Me, eventArgs, True)
      Case 13
        Call CK_Calc()
    End Select
  End Sub

  ''' <summary>
  ''' Reads a file written by Save_Data, field by field in the same order, and refills the form.
  ''' With On Error Resume Next, a failed read is skipped and the later fields are still read. It
  ''' ends with Clear_Form, so no stale results remain.
  ''' </summary>
  Sub Get_GC60(ByRef DATAFILE As String)
    '
    '  Description:  Get_GC60
    '    This Sub recalls the Data and Calculated Values.
    '
    Dim MYNUMBER As Short
    Dim FNO As Short
    Dim REC As String
    Dim VER As Single
    Dim SAVED_THICK As String

    REC = ""
    VER = 0
    SAVED_THICK = ""
    On Error Resume Next

    ' Cleared so Enter does not recalculate the loaded data until Calculate is pressed.
    CALC_OK = 0
    FNO = FreeFile()

    FileOpen(FNO, DATAFILE, OpenMode.Input)

    '  Input File ID String
    Input(FNO, REC)
    '  Input Program Version Number.
    REC = LineInput(FNO)

    ' After the id and program version lines, the method code is read and selected by its item
    ' data.
    Input(FNO, VER)
    Call Set_List_Itemdata(LST_METHOD, CShort(VER))

    ' The saved wall thickness; it goes to DAT_THICK below only for a free-text pipe code.
    Input(FNO, VER)
    SAVED_THICK = VB.Format(VER, "0.##########")

    Input(FNO, VER)
    DAT_LENGTH.Text = VB.Format(VER, "0.##########")

    Input(FNO, VER)
    DAT_DEPTH.Text = VB.Format(VER, "0.##########")

    Input(FNO, VER)
    DAT_P.Text = VB.Format(VER, "0.##########")

    Input(FNO, VER)
    DAT_MAOP.Text = VB.Format(VER, "0.##########")

    Input(FNO, VER)
    DAT_SMYS.Text = VB.Format(VER, "0.##########")

    Input(FNO, REC)
    ' The saved thickness is restored only when Set_List's result is False, where the code is
    ' written as free text. A matched code does not take the saved thickness.
    MYNUMBER = Set_List(DAT_LST_OD, REC)
    If Not MYNUMBER Then
      DAT_LST_OD.Text = REC
      DAT_THICK.Text = SAVED_THICK
    End If

    Input(FNO, REC)
    Call Set_List(UNIT_LST_DUS1, REC)

    Input(FNO, REC)
    Call Set_List(UNIT_LST_DUS2, REC)

    Input(FNO, REC)
    Call Set_List(UNIT_LST_LUS, REC)

    Input(FNO, REC)
    Call Set_List(UNIT_LST_PUS, REC)

    ' The joint and safety-factor texts were written with PrintLine, so LineInput reads them whole
    ' and they are reselected by text.
    REC = LineInput(FNO)
    Call Set_List(LST_JOINT, REC)

    REC = LineInput(FNO)
    Call Set_List(LST_SF, REC)

    LOCAL_TITLE = LineInput(FNO)
    LOCAL_PROJECT = LineInput(FNO)
    LOCAL_PREPARED = LineInput(FNO)
    LOCAL_REVIEWED = LineInput(FNO)
    ' The notes are read last through CalcNotes.Notes_IO, matching their place at the end of
    ' Save_Data.
    LOCAL_NOTES = CalcNotes.Notes_IO(FNO)

    FileClose(FNO)
    On Error GoTo 0
    Call Clear_Form()
  End Sub

  ''' <summary>
  ''' Any edit to these five inputs blanks the results. DAT_SMYS is not in this list, so
  ''' CMD_SMYS_Click clears the results itself.
  ''' </summary>
  Private Sub DAT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_DEPTH.TextChanged, DAT_LENGTH.TextChanged, DAT_MAOP.TextChanged, DAT_P.TextChanged, DAT_THICK.TextChanged
    Call Clear_Form()
  End Sub

  ''' <summary>
  ''' Opens the MAOP calculator as a picker and waits for it. MAOP_P is set to -1 to mean no choice,
  ''' MAOP_OPEN is set to 1, and the design pressure is shared through DESIGN_P and DESIGN_PUS.
  ''' </summary>
  Private Sub CMD_MAOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_MAOP.Click

    '  Clear user select values.
    MAOP_P = -1
    MAOP_OPEN = 1

    '  Set global values.
    DESIGN_P = CVal(DAT_P.Text)
    DESIGN_PUS = UNIT_LST_PUS.Text

    CalcMAOP.CMD_CLOSE.Text = "&Apply..."
    '  Show the Max Allowable Operating Pressure Calculation
    CalcMAOP.Show()

    '  Wait Until The Dialog Is Closed To Continue.
    Do While MAOP_OPEN <> 0
      ' Messages keep flowing while waiting; the loop ends only when MAOP_OPEN is cleared
      ' elsewhere.
      System.Windows.Forms.Application.DoEvents()
    Loop

    '  If the user selected a new value, then get it.
    If MAOP_P > 0 Then
      ' Only a positive MAOP_P counts as a choice. It is divided by the current unit's factor, the
      ' inverse of how Calculate converts MAOP.
      DAT_MAOP.Text = VB.Format(MAOP_P / Calc_Fact("PUS", UNIT_LST_PUS.Text, 0), DEC(10).FORMAT_STR)
    End If
  End Sub

  ''' <summary>
  ''' Same picker pattern as CMD_MAOP_Click, with a DESIGN_P of 0 meaning no choice and
  ''' DESIGN_P_OPEN as the wait flag. CMD_CLOSE_Click shows the other side of this exchange.
  ''' </summary>
  Private Sub CMD_DESIGNP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DESIGNP.Click
    DESIGN_P = 0
    DESIGN_P_OPEN = 1

    CalcSDesign.CMD_CLOSE.Text = "&Apply..."
    CalcSDesign.Show()

    ' Invoked on CalcSDesign right after it is shown, as if its pressure label had been clicked.
    CalcSDesign.CALC_LBL_P_Click(Nothing, New System.EventArgs())

    '  Wait Until The Dialog Is Closed To Continue.
    Do While DESIGN_P_OPEN <> 0
      System.Windows.Forms.Application.DoEvents()
    Loop

    '  If a new value was selected get it.
    If DESIGN_P <> 0 Then
      ' The returned pressure is shown as a number in its own unit: DESIGN_PUS is selected in the
      ' unit list instead of the number being converted.
      DAT_P.Text = VB.Format(DESIGN_P, DEC(33).FORMAT_STR)
      Call Set_List(UNIT_LST_PUS, DESIGN_PUS)
    End If
  End Sub

  Private Sub CalcRStrength_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    LST_METHOD.Focus()
  End Sub

  Private Sub LST_JOINT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_JOINT.SelectedIndexChanged
    ' Item data holds the factor times 100, so 100 becomes 1 and 80 becomes 0.8 before formatting.
    DAT_JOINT.Text = VB.Format(Get_List_Itemdata(LST_JOINT) / 100, DEC(39).FORMAT_STR)
    Call Clear_Form()
  End Sub

  ''' <summary>
  ''' Works in inches and psi: it checks the depth ratio, then computes the safe length, then the
  ''' pressure. Example: D 24, T 0.5, DOC 0.2, L 6, P 500, J_FACT 1, MAOP 400. The ratio is 0.4, the
  ''' bulging factor 0.950 and sqrt(D*T) 3.464, so L_MAX is 3.686. The effective length is 1.547, so
  ''' Z is 0.857 and P_MAX is 1.1 × 500 × 0.857 ≈ 471.6. A return of 0 means all three outputs were
  ''' set.
  ''' </summary>
  Function Calc_B31G_1991(ByVal D As Single, ByVal T As Single, ByVal L As Single, ByVal P As Single, ByVal DOC As Single, ByVal J_FACT As Single, ByVal MAOP As Single, _
                   ByRef L_MAX As Single, ByRef PIT_DEPTH As Single, ByRef P_MAX As Single) As Short
    '**************************************************************************************************
    '*                                 Calculates ASME B31G - 1991                                      *
    '*                                                                                                  *
    '*  Version 1.00                                                   Last Updated: 18SEP98            *
    '*                                                                                                  *
    '**************************************************************************************************
    '****
    ' *  FUNCTION:            Calc_B31G_1991                         
    ' *
    ' *  DESCRIPTION:         This function calculates the Remaining Strength Of Corroded Pipelines
    ' *                       based on the method proposed in ASME B31G - 1991. 
    ' *
    ' *  SYNTAX:              Calc_B31G_1991(D, T, L, P, DOC, J_FACT, MAOP, L_MAX, PIT_DEPTH, P_MAX)
    ' *
    ' *  PARAMETERS:          D = Outside Diameter (in) [must be > 0]
    ' *                       T = Wall Thickness (in)
    ' *                       L = Total Axial Length (in) [must be > 0].
    ' *                       P = Operating Pressure (psi) [must be > 0].
    ' *                       DoC = Maximum Depth of Corrosion (in)
    ' *                       J_FACT = Longitudinal Joint Factor (no units) [ must be > 0 ]
    ' *                       MAOP = Measured MAOP (psi)
    ' *                       L_MAX = Maximum Safe Corroded Length (inches). Return value.
    ' *                       PIT_DEPTH = Pitting Depth (percentage decimal).  Return value.
    ' *                       P_MAX = Maximum Allowable Operating Pressure (psi). Return value.
    ' *
    ' *
    ' *  RETURN CODE:         Name           Description
    ' *                      -1              Corrosion Is At Minimum Level
    '                       -2              Corrosion Is Above Maximum Depth
    ' *                      0               No Errors Have Occured.
    ' *                  
    ' *                
    ' *  CALLING PROCEDURE:   Calculate
    ' *
    ' *  ROUTINES CALLED:     None.
    ' *                  
    ' *
    ' *  CREATED:             09/18/98
    ' *  LAST UPDATED:        09/18/98
    ' *    
    ' * NOTES:               D & T Must Be The Same Units.  L & P Must Be The Same Units.
    ' *****
    Dim EFF_LENGTH As Single ' Variable to hold the Effective Length in inches.
    Dim Z As Single ' Variable to hold the pressure reduction factor.
    Dim SQRT_DT As Single ' Square root of (Diameter times Wall Thickness).
    Dim BIG_M As Single ' Variable to hold the bulging factor
    Dim P_0 As Single ' Variable to hold the operating Pressure.

    '  Set Our Pressure Value To Our (P / J_FACT).  ( This Calculates Our Design Pressure. )
    P_0 = P / J_FACT
    ' The base pressure is P over the joint factor, replaced by MAOP when MAOP is higher. P 500
    ' with J_FACT 0.8 gives 625; an MAOP of 700 would replace it.
    If MAOP > P_0 Then
      P_0 = MAOP
    End If

    '  ** Pre-Calculations **
    '
    '  Calculate the Square Root of the Diameter Times Wall Thickness
    SQRT_DT = Math.Sqrt(D * T)
    '  ** Determine the Maximum Safe Corroded Length
    '  Calculate The Pitting Depth.
    PIT_DEPTH = DOC / T

    ' Ratios up to 0.1 return -1, and ratios of 0.8 or more return -2, both before L_MAX and P_MAX
    ' are set. In between, the bulging factor is 4 below 0.175 and comes from the square-root
    ' formula above that. At 0.175 the formula gives about 3.99, so the step between the two is
    ' small.
    Select Case PIT_DEPTH
      Case Is <= 0.1
        '  There is no corrosion, no action is needed.
        Calc_B31G_1991 = -1
        Exit Function
      Case Is < 0.175
        '   *** Determine the Bulgining Factor for Pits with a Doc < .175 * T
        BIG_M = 4
      Case Is < 0.8
        '  ** Determine the Bulging Factor for Pits with a Doc < .8 * T
        BIG_M = Math.Sqrt(((PIT_DEPTH / ((1.1 * PIT_DEPTH) - 0.15)) ^ 2) - 1)
      Case Else
        '  The specified Depth Of Corrosion (DoC) is to deep to evaluate.
        Calc_B31G_1991 = -2
        Exit Function
    End Select

    '  *** Calculate L_Max ( Maximum Safe Corroded Length )
    L_MAX = 1.12 * BIG_M * SQRT_DT

    '  * Calculate the Effective Length Value.
    EFF_LENGTH = 0.893 * L / SQRT_DT
    ' An effective length of 4 or less uses the length-dependent Z. Above 4, the flat 1 - DOC/T
    ' applies: L 20 on the same pipe gives 5.16, Z 0.6 and P_MAX 330.
    If EFF_LENGTH <= 4 Then
      Z = (1 - 2 * DOC / (3 * T)) / (1 - 2 * DOC / (3 * T * Math.Sqrt((EFF_LENGTH ^ 2) + 1)))
    Else
      '  * The Effective Length Value is Greater Than 4.  *
      '  * Don't Use The Effective Length Value Calculated Above. 
      Z = 1 - DOC / T
    End If
    '  P_MAX = Maximum Safe Operating Pressure
    P_MAX = 1.1 * P_0 * Z

  End Function

  ''' <summary>
  ''' Takes the same inch and psi inputs as the 1991 routine but uses SMYS and design factor DF in
  ''' place of the joint factor and MAOP. It has no depth cutoffs and always sets all three outputs.
  ''' Example: D 24, T 0.5, DOC 0.2, L 6, SMYS 52000, DF 1.5. A is 3, the stress becomes 57200 ×
  ''' 0.857 ≈ 49040, and P_MAX is 2 × 49040 × 0.5 / 36 ≈ 1362 before the cap at P.
  ''' </summary>
  Function Calc_B31G_2012_Org(ByVal D As Single, ByVal T As Single, ByVal L As Single, ByVal P As Single, ByVal DOC As Single, ByVal DF As Single, _
                     ByVal SMYS As Single, ByRef L_MAX As Single, ByRef DT As Single, ByRef P_MAX As Single) As Short
    '
    '**************************************************************************************************
    '*                                 Calculates ASME B31G - 2012                                      *
    '*                                                                                                  *
    '*  Version 3.04 V4 (Shell Form)                                   Last Updated: 26JUN2016          *
    '*  Version 3.03 V4 (Shell Form)                                   Last Updated: 23JUN2016          *
    '*  Version 3.02 V4 (Shell Form)                                   Last Updated: 18APR2016          *
    '*  Version 3.02 V4 (Shell Form)                                   Last Updated: 25MAY2015          *
    '*  Version 3.02 V4 (Shell Form)                                   Last Updated: 23MAY2012          *
    '*  Version 3.01                                                   Last Updated: 28APR08            *
    '*                                                                                                  *
    '**************************************************************************************************
    '****
    ' *  FUNCTION:            Calc_B31G_2012
    ' *
    ' *  DESCRIPTION:         This function calculates the Remaining Strength Of Corroded Pipelines
    ' *                       based on the method proposed in ASME B31G - 2012.
    ' *                       
    ' *
    ' *  SYNTAX:              Calc_B31G_2012_Org(D, T, L, P, DOC, DF, SMYS, L_MAX, DT, P_MAX)
    ' *
    ' *  PARAMETERS:          D = Outside Diameter (in) [must be > 0]
    ' *                       T = Wall Thickness (in)
    ' *                       L = Total Axial Length (in) [must be > 0].
    ' *                       P = Operating Pressure (psi) [must be > 0].
    ' *                       DOC = Maximum Depth of Corrosion (in)
    ' *                       DF = Design Factor (no units) [ must be > 0 ]
    ' *                       SMYS = Specified Minimum Yield Strength (psi)
    ' *                       L_MAX = Maximum Safe Corroded Length (inches). Return value.
    ' *                       DT = Depth Of Corrosion Relative To T ( Doc / T ) (percentage decimal).  Return value.
    ' *                       P_MAX = Maximum Allowable Operating Pressure (psi). Return value.
    ' *
    ' *
    ' *  RETURN CODE:         Name           Description
    ' *                      0               No Errors Have Occured.
    ' *                  
    ' *                
    ' *  CALLING PROCEDURE:   Calculate
    ' *
    ' *  ROUTINES CALLED:     None.
    ' *                  
    ' *
    ' *  CREATED:             23APR2012
    ' *  LAST UPDATED:        23APR2012
    ' *
    ' *    
    ' * NOTES:               D & T Must Be The Same Units.  L & P Must Be The Same Units.
    ' * NOTES:               SMYS Must Be In Psi.
    '                        Variables L_MAX, DT & P_MAX  Are Passed By Reference And Are Returned To 
    '                        The Calling Procedure.
    ' *****

    Dim CK_OK As Single 'Must be Single unless DT below ever gets converted to an AS _ LONG. Then , they are the same size now.
    Dim SQRT_DT As Single ' Square root of (Diameter times Wall Thickness).
    Dim BIG_M As Single ' Variable to hold the bulging factor
    Dim BIG_A As Single
    Dim BIG_E As Single ' Variable to hold size of effective strain.
    Dim SFV As Single ' Variable to hold Safe Flow Stress Value

    '  ** Pre-Calculations **
    '
    '  Calculate the Square Root of the Diameter Times Wall Thickness
    SQRT_DT = Math.Sqrt(D * T)
    '  ** Determine the Maximum Safe Corroded Length
    '  Calculate The Pitting Depth.
    DT = DOC / T

    ' Below 0.175 the bulging factor is fixed at 4. Otherwise the formula is used at any depth,
    ' including ratios the 1991 routine rejects.
    Select Case DT
      Case Is < 0.175
        '   *** Determine the Bulgining Factor for Pits with a Doc < .175 * T
        BIG_M = 4
      Case Else
        '  ** Determine the Bulging Factor for Pits with a Doc >= .175 * T
        BIG_M = Math.Sqrt(((DT / ((1.1 * DT) - 0.15)) ^ 2) - 1)
    End Select

    '  *** Calculate L_Max ( Maximum Safe Corroded Length )
    L_MAX = 1.12 * BIG_M * SQRT_DT

    ' A is L squared over D times T, 36 / 12 = 3 in the example, so E = sqrt(1 + 0.8 × 3) ≈ 1.844.
    BIG_A = L ^ 2 / (D * T)
    BIG_E = Math.Sqrt(1 + 0.8 * BIG_A)
    SFV = 1.1 * SMYS
    ' Up to A = 20 the flow stress is scaled by the length-dependent ratio. Above 20 the flat
    ' factor 1 - DT applies: L 20 gives A ≈ 33.3 and a factor of 0.6.
    If BIG_A <= 20 Then
      'Switched to full circonferential relief on small lengths. See discussion below on Long lengths.
      SFV = SFV * ((1 - 0.6666667! * DT) / (1 - 0.6666667! * DT / BIG_E))
      'Switched to full circonferential relief emulate the API 579-1/ API Std 465-2007 Level0 general/local thinning calc.
    Else
      SFV = SFV * (1 - DT)
    End If
    ' While this change is conservative on intermediate lenghts it is accurate at long lengths. See Discussion in "Appendix 3 Variables":
    'This change will allow corroded areas that are long to fail until the metal is so thin then fracture and failur will occur. This of course be shorter then the length at
    'which LNG can propagate. \cite[p 81]{kiefner1989}, which is the "classic" mode of failure for a thinned condition. That is, it will not let long CFS defects, which would be
    'unlikely to occur, exist indefinitely.

    P_MAX = (2 * SFV * T) / (D * DF)

    ' The cap keeps the safe pressure at or below the design pressure P.
    If P_MAX > P Then P_MAX = P
    Calc_B31G_2012_Org = CK_OK

  End Function

  ''' <summary>
  ''' Method 0 shows the joint list and joint factor. Methods 1 and 2 hide them and show the
  ''' safety-factor list and the SMYS fields, which sit at the same positions on the form, and
  ''' relabel the row.
  ''' </summary>
  Private Sub LST_METHOD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
    Select Case Get_List_Itemdata(LST_METHOD)
      Case 0
        LST_SF.Visible = False
        LBL_JOINT.Text = "Longitundinal Joint:"
        DAT_JOINT.Visible = True
        LST_JOINT.Visible = True
        LBL_SMYS.Visible = False
        CMD_SMYS.Visible = False
        DAT_SMYS.Visible = False
        UNITS_SMYS.Visible = False
      Case 1, 2
        LST_SF.Visible = True
        LBL_JOINT.Text = "Safety Factor:"
        DAT_JOINT.Visible = False
        LST_JOINT.Visible = False
        LBL_SMYS.Visible = True
        CMD_SMYS.Visible = True
        DAT_SMYS.Visible = True
        UNITS_SMYS.Visible = True
      Case Else
    End Select
  End Sub

  ''' <summary>
  ''' Same inputs and outputs as Calc_B31G_2012_Org; only the stress factor differs, using 0.85 × DT
  ''' and a piecewise E. Same pipe as there: A is 3, E ≈ 1.689, the factor is 0.66 / 0.799 ≈ 0.826,
  ''' the stress ≈ 47270 and P_MAX ≈ 1313 before the cap at P.
  ''' </summary>
  Function Calc_B31G_2012_Mod(ByVal D As Single, ByVal T As Single, ByVal L As Single, ByVal P As Single, ByVal DOC As Single, ByVal DF As Single, _
                   ByVal SMYS As Single, ByRef L_MAX As Single, ByRef DT As Single, ByRef P_MAX As Single) As Short
    '
    '**************************************************************************************************
    '*                                 Calculates ASME B31G - 2012                                      *
    '*                                                                                                  *
    '*  Version 1.00                                                   Last Updated: 23MAY2012          *
    '*                                                                                                  *
    '**************************************************************************************************
    '****
    ' *  FUNCTION:            Calc_B31G_2012_Mod                 
    ' *
    ' *  DESCRIPTION:         This function calculates the Remaining Strength Of Corroded Pipelines
    ' *                       based on the method proposed in ASME B31G - 2012. Modified Criteria
    ' *
    ' *  SYNTAX:              Calc_B31G_2012_Mod(D, T, L, P, DOC, DF, SMYS, L_MAX, DT, P_MAX)
    ' *
    ' *  PARAMETERS:          D = Outside Diameter (in) [must be > 0]
    ' *                       T = Wall Thickness (in)
    ' *                       L = Total Axial Length (in) [must be > 0].
    ' *                       P = Operating Pressure (psi) [must be > 0].
    ' *                       DOC = Maximum Depth of Corrosion (in)
    ' *                       DF = Design Factor (no units) [ must be > 0 ]
    ' *                       SMYS = Specified Minimum Yield Strength (psi)
    ' *                       L_MAX = Maximum Safe Corroded Length (inches). Return value.
    ' *                       DT = Depth Of Corrosion Relative To T ( Doc / T ) (percentage decimal).  Return value.
    ' *                       P_MAX = Maximum Allowable Operating Pressure (psi). Return value.
    ' *
    ' *
    ' *  RETURN CODE:         Name           Description
    ' *                      0               No Errors Have Occured.
    ' *                  
    ' *                
    ' *  CALLING PROCEDURE:   Calculate
    ' *
    ' *  ROUTINES CALLED:     None.
    ' *                  
    ' *
    ' *  CREATED:             23MAY2012
    ' *  LAST UPDATED:        23MAY2012
    ' *
    ' *    
    ' * NOTES:               D & T Must Be The Same Units.  L & P Must Be The Same Units.
    ' * NOTES:               SMYS Must Be In Psi.
    '                        Variables L_MAX, DT & P_MAX  Are Passed By Reference And Are Returned To 
    '                        The Calling Procedure.
    ' *****
    Dim CK_OK As Single 'Must be Single unless DT below ever gets converted to an AS _ LONG. Then , they are the same size now.
    Dim SQRT_DT As Single ' Square root of (Diameter times Wall Thickness).
    Dim BIG_M As Single ' Variable to hold the bulging factor
    Dim BIG_A As Single
    Dim BIG_E As Single ' Variable to hold size of effective strain.
    Dim SFV As Single ' Variable to hold Safe Flow Stress Value

    '  ** Pre-Calculations **
    '
    '  Calculate the Square Root of the Diameter Times Wall Thickness
    SQRT_DT = Math.Sqrt(D * T)
    '  ** Determine the Maximum Safe Corroded Length
    '  Calculate The Pitting Depth.
    DT = DOC / T

    Select Case DT
      Case Is < 0.175
        '   *** Determine the Bulgining Factor for Pits with a Doc < .175 * T
        BIG_M = 4
      Case Else
        '  ** Determine the Bulging Factor for Pits with a Doc >= .175 * T
        BIG_M = Math.Sqrt(((DT / ((1.1 * DT) - 0.15)) ^ 2) - 1)
    End Select

    '  *** Calculate L_Max ( Maximum Safe Corroded Length )
    L_MAX = 1.12 * BIG_M * SQRT_DT

    BIG_A = L ^ 2 / (D * T)
    ' Up to A = 50, E is the square root of a quadratic in A; above 50, a linear expression in A
    ' is used.
    If BIG_A <= 50 Then
      BIG_E = Math.Sqrt(1 + 0.6275 * BIG_A - 0.003375 * (BIG_A ^ 2))
    Else
      BIG_E = 0.032 * BIG_A + 3.3 'This as far is this original source gets. Note the curve fit was only to 100 so IF extending out to higher lengths put a max on this expression.
      'I would suggest either use the Mod-Hill which reduces to Spec or the Traditional Mod-Shell  NO DON'T use the shell, it gives strange results for medium span lengths.
      'It also unconservatively underestimates the pit depth for longer lengths when the thickness in reduced.
    End If

    SFV = 1.1 * SMYS
    SFV = SFV * ((1 - 0.85 * DT) / (1 - 0.85 * DT / BIG_E)) 'Calculate the strain with consideration length and pit depth.

    P_MAX = (2 * SFV * T) / (D * DF)

    ' As in the original routine, P_MAX is capped at the design pressure.
    If P_MAX > P Then P_MAX = P

    Calc_B31G_2012_Mod = CK_OK

  End Function

  ''' <summary>
  ''' Given a file and its version string: a match with VER_NO loads the file through Get_GC60 and
  ''' returns 1, CANCEL returns 0, and any other string returns -1 without reading.
  ''' </summary>
  Public Function File_Router(ByVal file_name As String, ByVal ver_str As String) As Short
    '
    '  File Version Routing Returns:
    '  >0  -  No Errors.
    '   0  -  No Action.
    '  <0  -  Error Occured.
    '

    Dim DEF_ERR As Short

    DEF_ERR = 0 'Default to "No Action"

    Select Case ver_str
      Case VER_NO
        '  New File Format File
        Call Get_GC60(file_name)
        DEF_ERR = 1
      Case "CANCEL"
        'Do Nothing
      Case Else
        DEF_ERR = -1
    End Select

    File_Router = DEF_ERR

  End Function

  Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
    ' Shows CON_MEN against the button that was clicked.
    Show_Context_Menu(CON_MEN, sender)
  End Sub

  Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
    ' The new instance makes itself an MDI child of LantaNia in its constructor.
    ' Open_Duplicate_Form is given both forms.
    Dim myform As New CalcRStrength

    Call Open_Duplicate_Form(Me, myform)
  End Sub


  Private Sub CMD_SMYS_Click(sender As Object, e As EventArgs) Handles CMD_SMYS.Click
    ' SelectData is handed the current value, unit and style through the SET_SELECT_ globals, and
    ' its choice comes back in SET_SELECT_VAL.
    SET_SELECT_VAL = DAT_SMYS.Text
    SET_SELECT_UNIT = UNIT_LST_PUS.Text
    SET_SELECT_STYLE = -2
    SelectData.ShowDialog()
    If APP_CANCEL = False Then

      ' DAT_SMYS has no TextChanged hook, so the results are cleared explicitly after the new
      ' value is written.
      DAT_SMYS.Text = SET_SELECT_VAL
      Call Clear_Form()
    End If
  End Sub
End Class
