''' <summary>
''' Converts a gas volume between two base conditions with the relation P1·Q1/T1 = P2·Q2/T2, solving
''' for whichever of the six fields the user marked by clicking its red label. Input text is scaled
''' to common units through Calc_Fact and Calc_T, checked, and passed to Calc_PTV; a solved volume
''' is converted back to its selected unit, and the ratio Q2/Q1 is shown as the conversion factor.
''' Form-wide flags coordinate the events: FORM_LOADING and FIRST_PAINT hold off reactions during
''' start-up, Clear_Form invalidates a result whenever an input changes, and CALC_OK lets the Enter
''' key recalculate once Calculate has been pressed. Save_Data writes one line-ordered layout for
''' both user files and the form's own ini file, and Get_GC60 reads it back; File_Router picks a
''' reader from the header string. On deactivation the inputs are published to
''' SHARED_METER_VOLUME_DATA, and on first paint they may be pulled back from it.
''' </summary>
Friend Class CalcQBase
    Inherits System.Windows.Forms.Form

    ' *************************************************************
    '
    '   CalcQBase.FRM
    '   Base Conditions Conversion Form
    '   Version 6.1.23.0
    '
    ' *************************************************************

    Private CALC_ITEM As Short      ' Used For Current Calc Item
    ''' <summary>
    ''' Path of the calculation file last opened or saved; Clear_All empties it, and while it is
    ''' empty CMD_CLOSE skips its save prompt.
    ''' </summary>
    Private FILENAME As String      ' Holds The Current Filename
    ''' <summary>
    ''' Set in Load and cleared at the end of the first Paint; while it is nonzero,
    ''' CK_1_CheckStateChanged returns at once, so start-up changes to CK_BASE leave the
    ''' second-conditions fields alone.
    ''' </summary>
    Private FIRST_PAINT As Short

    ''' <summary>
    ''' Notes and title block kept per calculation; Show_Notes edits them, Save_Data writes them
    ''' last, the file readers read them back and Print_Handler prints them.
    ''' </summary>
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String

    ''' <summary>
    ''' Set to 1 by the Calculate button and back to 0 on Clear_All, on Open and in both file
    ''' readers; while set, Enter in any input recalculates through CK_Calc instead of only
    ''' invalidating the result.
    ''' </summary>
    Private CALC_OK As Short        ' Use To Determine If The Form Has Been Calculated
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String

    ''' <summary>
    ''' Set to 1 only when Calculate runs to its end, and reset to 0 by Clear_Form; Print_Handler
    ''' uses it to choose between naming the solved item and printing that the calculation was not
    ''' completed.
    ''' </summary>
    Private CALC_DONE As Short      ' Use To Determine If A Calculation Was Performed & Completed
    ''' <summary>
    ''' Nonzero after the Cancel button; FormClosed then skips writing the ini file, and Deactivate
    ''' skips publishing shared data.
    ''' </summary>
    Private CANCEL_OK As Short      ' Use To Determine If The Form Should Be Saved

    ''' <summary>
    ''' Folder supplied through Form_Initialize; FormClosed saves the form state to this path
    ''' followed by the form name and .ini.
    ''' </summary>
    Private FRM_INI_PATH As String  ' Use To Hold The Form's INI Path File
    ''' <summary>
    ''' Nonzero during Load, so the SelectedIndexChanged events raised while the unit lists are
    ''' filled only mark the form changed and do not reset the result display.
    ''' </summary>
    Private FORM_LOADING As Short   ' Flags When The Form Is Being Loaded
    ''' <summary>
    ''' Set by every Clear_Form call and reset to 0 at the end of the first Paint, after a file is
    ''' opened and by a completed save; CMD_CLOSE offers to
    ''' save only while it is nonzero and a file name exists.
    ''' </summary>
    Private CHANGED As Short        ' Flags When A Text Box Has Been Changed

    ''' <summary>
    ''' Base property set shared with Set_Base_Props and Get_Base_Props; its PB, TB, PBUS and TBUS
    ''' fill the second conditions while CK_BASE is checked, and it sits at a fixed place in the
    ''' file, written by Write_GP and read by Read_GP_GC60.
    ''' </summary>
    Private GP As FNCT_PROP.BASE_PROP ' *** GP Data Structure - Holds Gas Property Variables

    ''' <summary>
    ''' Written as the first line of every saved file; File_Router compares a file's header with
    ''' this string and with the older GC60_BASEX and GC50_BASEX strings to pick a reader.
    ''' </summary>
    Private Const VER_NO As String = "GC61_BASEX"   ' Defines The File Version
    ''' <summary>
    ''' Index of this form in APPFORM and the number passed to Place_Form, Save_Form and
    ''' Ck_Shared_Form; Deactivate writes it into SHARED_FORMNO.
    ''' </summary>
    Private Const FORMNO As Short = 66              ' Defines The Form Index Number
    Private Const FORM_TITLE As String = "Base Conditions Conversion"   ' Defines The Calculation Name
    ''' <summary>
    ''' Extension passed to Get_File and File_IO for the open and save dialogs.
    ''' </summary>
    Private Const FILE_EXT As String = "bcc"        ' Defines The Calculation File Extension

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Once the designer controls exist, the form attaches itself as a child of the main
        ' LantaNia MDI window and shows that window, so every instance, including duplicates made
        ' through MENU_OPEN_DUP, opens inside it.
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    ''' <summary>
    ''' Reads all six inputs, scales them to common units, rejects bad known values, solves for the
    ''' CALC_ITEM unknown and shows the result. A nonzero VERBOSE shows a message and moves focus to
    ''' the offending box, while zero returns silently. Every failure path exits before CALC_DONE is
    ''' set, so the form keeps its uncalculated state.
    ''' </summary>
    Private Sub Calculate(ByRef VERBOSE As Short)

        ' *******************************************************
        '
        '   Perform Calculation
        '   String CALC_VAR - (In) Holds The Variable String
        '
        '   Variables Needed:
        '   P1 - First Base Pressure
        '   Q1 - First Base Volume
        '   T1 - First Base Temperature
        '   P2 - Second Base Pressure
        '   Q2 - Second Base Volume
        '   T2 - Second Base Temperature
        '
        ' *******************************************************

        Dim CALC_VAR As String
        ' Pressures and temperatures are Single while volumes are Double, matching the ByRef
        ' parameter types of Calc_PTV.
        Dim P1 As Single
        Dim CF_PB1 As Single
        Dim CF_PB2 As Single
        Dim PB2 As Single
        Dim Q1 As Double
        Dim Q2 As Double
        Dim CF_Q1 As Single
        Dim CF_Q2 As Single
        Dim CF_T1 As Single
        Dim CF_T2 As Single
        Dim VOLUS1 As String
        Dim VOLUS2 As String

        ' *** Get The First Pressure Value
        CF_PB1 = Calc_Fact("PUS", UNIT_LST_PUS1.Text, 0#)
        ' Each value is the box text times the factor Calc_Fact gives for the selected unit, so
        ' all later arithmetic uses one pressure unit and one volume unit, whatever the lists
        ' show.
        P1 = CVal(DAT_PB1.Text) * CF_PB1

        VOLUS1 = UNIT_LST_QUS1.Text
        ' CF_Q1 is kept so that a solved Q1 can be divided back into the displayed unit.
        CF_Q1 = Calc_Fact("VOLUS", VOLUS1, 0#)
        ' The temperature on the following lines comes straight from Calc_T as a converted value,
        ' so CF_T1 and CF_T2 hold temperatures rather than factors and are passed to Calc_PTV as
        ' T1 and T2.
        Q1 = CVal(DAT_VB1.Text) * CF_Q1

        ' *** Get The First Temperature Value
        CF_T1 = Calc_T(UNIT_LST_TUS1.Text, "R", CVal(DAT_TB1.Text))

        ' *** Second Pressure Base Conditions
        CF_PB2 = Calc_Fact("PUS", UNIT_LST_PUS2.Text, 0#)
        ' The second conditions are scaled the same way, so both states are in the same units
        ' before Calc_PTV compares them.
        PB2 = CVal(DAT_PB2.Text) * CF_PB2

        VOLUS2 = UNIT_LST_QUS2.Text
        CF_Q2 = Calc_Fact("VOLUS", VOLUS2, 0)
        Q2 = CVal(DAT_VB2.Text) * CF_Q2

        ' *** Get The Second Temperature Value
        CF_T2 = Calc_T(UNIT_LST_TUS2.Text, "R", CVal(DAT_TB2.Text))

        ' *** Check For Errors
        If P1 <= 0 And CALC_ITEM <> 0 Then
            If VERBOSE Then
                MsgBox("Unacceptable First Base Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_PB1.Focus()
            End If
            Exit Sub
        End If

        ' Each check is waived for the item being solved, whose CALC_ITEM value is its label's
        ' Tag, because that box is an output and may be empty; the checks run in screen order and
        ' stop at the first failure.
        If Q1 < 0 And CALC_ITEM <> 1 Then
            If VERBOSE Then
                MsgBox("Unacceptable First Volume Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_VB1.Focus()
            End If
            Exit Sub
        End If

        ' Temperatures are tested after Calc_T, so the limit applies to the converted value; zero
        ' or below is refused because the temperatures serve as divisors in Calc_PTV.
        If CF_T1 <= 0 And CALC_ITEM <> 2 Then
            If VERBOSE Then
                MsgBox("Unacceptable First Base Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_TB1.Focus()
            End If
            Exit Sub
        End If

        If PB2 <= 0 And CALC_ITEM <> 4 Then
            If VERBOSE Then
                MsgBox("Unacceptable Second Base Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_PB2.Focus()
            End If
            Exit Sub
        End If

        If Q2 < 0 And CALC_ITEM <> 5 Then
            If VERBOSE Then
                MsgBox("Unacceptable Second Volume Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_VB2.Focus()
            End If
            Exit Sub
        End If

        If CF_T2 <= 0 And CALC_ITEM <> 6 Then
            If VERBOSE Then
                MsgBox("Unacceptable Second Base Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_TB2.Focus()
            End If
            Exit Sub
        End If

        ' Maps CALC_ITEM to the formula key that Calc_PTV expects; no label carries Tag 3, and any
        ' value outside 0–2 and 4–6 ends here with a message.
        Select Case CALC_ITEM
            Case 0
                CALC_VAR = "P1"
            Case 1
                CALC_VAR = "Q1"
            Case 2
                CALC_VAR = "T1"
            Case 4
                CALC_VAR = "P2"
            Case 5
                CALC_VAR = "Q2"
            Case 6
                CALC_VAR = "T2"
            Case Else
                If VERBOSE Then
                    MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                End If
                Exit Sub
        End Select

        ' *** Perform Calculation
        Calc_PTV(CALC_VAR, P1, CF_T1, Q1, PB2, CF_T2, Q2)

        ' *** Display Results
        If CALC_ITEM = 1 Then DAT_VB1.Text = Format(Q1 / CF_Q1, FNCT_DEC.DEC(16).FORMAT_STR)     ' Return Q1 To Intial Units***
        ' A solved volume or pressure is divided by its unit factor to return it to the unit
        ' selected beside it; a solved temperature goes back from Rankine through Calc_T.
        If CALC_ITEM = 5 Then DAT_VB2.Text = Format(Q2 / CF_Q2, FNCT_DEC.DEC(16).FORMAT_STR)     ' Return Q2 To Intial Units***
        If CALC_ITEM = 0 Then DAT_PB1.Text = Format(P1 / CF_PB1, FNCT_DEC.DEC(10).FORMAT_STR)
        If CALC_ITEM = 4 Then DAT_PB2.Text = Format(PB2 / CF_PB2, FNCT_DEC.DEC(10).FORMAT_STR)
        If CALC_ITEM = 2 Then DAT_TB1.Text = Format(Calc_T("R", UNIT_LST_TUS1.Text, CF_T1), FNCT_DEC.DEC(13).FORMAT_STR)
        If CALC_ITEM = 6 Then DAT_TB2.Text = Format(Calc_T("R", UNIT_LST_TUS2.Text, CF_T2), FNCT_DEC.DEC(13).FORMAT_STR)
        ' The factor is the ratio of the two volumes in common units, so it does not depend on
        ' which volume units are chosen. Example: Q1 = 1000 and Q2 = 1034.48 give a factor of
        ' 1.03448.
        DAT_XFACTOR.Text = Format(Q2 / Q1, FNCT_DEC.DEC(16).FORMAT_STR)

        ' Reached only when every check has passed; it restores the plain caption that Clear_Form
        ' had starred.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

    End Sub

    ''' <summary>
    ''' Makes LBL's item the unknown: all six labels, tips and boxes are first returned to the input
    ''' state and only the chosen pair is then marked, so exactly one item is marked at a time.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Label, ByRef DAT As TextBox)

        ' **************************************
        '
        '   Set The Calculated Item
        '
        '   Label LBL - (In) Holds The Label Control To Set
        '   TextBox DAT - (In) Holds The Data Control To Set
        '
        ' **************************************

        Set_Font_Underline(CALC_LBL_PB1, 0)
        Set_Font_Underline(CALC_LBL_VB1, 0)
        Set_Font_Underline(CALC_LBL_TB1, 0)
        Set_Font_Underline(CALC_LBL_PB2, 0)
        Set_Font_Underline(CALC_LBL_VB2, 0)
        Set_Font_Underline(CALC_LBL_TB2, 0)

        Set_Calc_Tip_(CALC_LBL_PB1, 0, TT)
        Set_Calc_Tip_(CALC_LBL_VB1, 0, TT)
        Set_Calc_Tip_(CALC_LBL_TB1, 0, TT)
        Set_Calc_Tip_(CALC_LBL_PB2, 0, TT)
        Set_Calc_Tip_(CALC_LBL_VB2, 0, TT)
        Set_Calc_Tip_(CALC_LBL_TB2, 0, TT)

        Set_Calc(DAT_PB1, 0, 0, TT)
        Set_Calc(DAT_VB1, 0, 0, TT)
        Set_Calc(DAT_TB1, 0, 0, TT)
        Set_Calc(DAT_PB2, 0, 0, TT)
        Set_Calc(DAT_VB2, 0, 0, TT)
        Set_Calc(DAT_TB2, 0, 0, TT)

        ' The label's Tag string (0, 1 or 2 for the first conditions, 4, 5 or 6 for the second)
        ' becomes CALC_ITEM, which Calculate, Save_Data and Print_Handler read.
        CALC_ITEM = LBL.Tag

        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)

        ' If the chosen box has the focus, focus moves on to the next control, so typing does not
        ' go into the box that will receive the result.
        If DAT.Focused = True Then SelectNextControl(DAT, True, True, True, True)

        ' A shown result was solved for a different item, so it is invalidated.
        Call Clear_Form()

    End Sub

    ''' <summary>
    ''' Each label click passes its own label and data box to Calc_Click.
    ''' </summary>
    Private Sub CALC_LBL_PB1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_PB1.Click
        Call Calc_Click(CALC_LBL_PB1, DAT_PB1)
    End Sub

    Private Sub CALC_LBL_PB2_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_PB2.Click
        Call Calc_Click(CALC_LBL_PB2, DAT_PB2)
    End Sub

    Private Sub CALC_LBL_TB1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_TB1.Click
        Call Calc_Click(CALC_LBL_TB1, DAT_TB1)
    End Sub

    Private Sub CALC_LBL_TB2_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_TB2.Click
        Call Calc_Click(CALC_LBL_TB2, DAT_TB2)
    End Sub

    Private Sub CALC_LBL_VB1_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_VB1.Click
        Call Calc_Click(CALC_LBL_VB1, DAT_VB1)
    End Sub

    Private Sub CALC_LBL_VB2_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CALC_LBL_VB2.Click
        Call Calc_Click(CALC_LBL_VB2, DAT_VB2)
    End Sub

    Private Sub CK_1_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CK_BASE.CheckStateChanged
        ' Returns while FIRST_PAINT is set, from Load until the first Paint finishes.
        If Not (FIRST_PAINT = 0) Then
            Exit Sub
        End If

        If CK_BASE.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            Set_Calc(DAT_PB2, 1, 0, TT)
            ' GP values are shown with up to ten decimal places; the fields and their unit lists
            ' are then disabled, so the stored base conditions cannot be edited on this form.
            DAT_PB2.Text = Format(GP.PB, "0.##########")
            Set_Calc(UNIT_LST_PUS2, 1, 0, TT)
            Set_List(UNIT_LST_PUS2, GP.PBUS)

            Set_Calc(DAT_TB2, 1, 0, TT)
            DAT_TB2.Text = Format(GP.TB, "0.##########")
            Set_Calc(UNIT_LST_TUS2, 1, 0, TT)
            Set_List(UNIT_LST_TUS2, GP.TBUS)

            DAT_PB2.Enabled = False
            DAT_TB2.Enabled = False
            UNIT_LST_PUS2.Enabled = False
            UNIT_LST_TUS2.Enabled = False

        Else
            ' Unchecking re-enables the fields but leaves the GP values in them as a starting
            ' point.
            Set_Calc(DAT_PB2, 0, 0, TT)
            Set_Calc(UNIT_LST_PUS2, 0, 2, TT)
            Set_Calc(DAT_TB2, 0, 0, TT)
            Set_Calc(UNIT_LST_TUS2, 0, 2, TT)

            DAT_PB2.Enabled = True
            DAT_TB2.Enabled = True
            UNIT_LST_PUS2.Enabled = True
            UNIT_LST_TUS2.Enabled = True

        End If

        ' In either branch the inputs changed, so any shown result is invalidated.
        Call Clear_Form()

    End Sub

    Private Sub CK_1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles CK_BASE.KeyPress
        Dim KeyAscii As Short

        ' Form_Key_Press_Clear returns the key code, and 13 (Enter) calls CK_Calc; every input
        ' handler below follows the same pattern.
        KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_BASE.Click

        ' **************************************
        '
        '   Get New Base Conditions
        '
        ' **************************************

        Call Set_Base_Props(0, GP)

        ' *** No Errors Occurred
        If APP_CANCEL = 0 Then
            ' APP_CANCEL is 0 only when the base-condition dialog was accepted; the new values are
            ' then read back into GP, the result is invalidated, and the check handler is rerun so
            ' that a checked CK_BASE refreshes the disabled second-condition fields.
            Call Get_Base_Props(0, GP)
            Call Clear_Form()

            ' *** Check The Current Method
            CK_1_CheckStateChanged(CK_BASE, New System.EventArgs())
        End If

    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CALC.Click

        ' **************************************
        '
        '   Calculate Button
        '
        ' **************************************

        Call Clear_Form()
        ' CALC_OK enables Enter-key recalculation from here until the form is cleared or a file is
        ' loaded; Calculate runs with VERBOSE = 1 so that input errors are reported.
        CALC_OK = 1
        Call Calculate(1)

    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CANCEL.Click
        ' CANCEL_OK makes FormClosed skip the ini save and Deactivate skip sharing.
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CLEAR.Click

        ' **************************************
        '
        '   Clear All The Values From The Screen
        '
        ' **************************************

        Call Clear_All()

    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_CLOSE.Click

        ' ****************************************************
        '
        '  Close & Save The Form
        '
        ' ****************************************************

        If FILENAME <> "" And CHANGED <> 0 Then
            ' The prompt is shown only for a named file while CHANGED is set; a Cancel answer
            ' keeps the form open.
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Call Save_Data(FILENAME)
            End Select

        End If

        ' Clearing CANCEL_OK makes FormClosed write the ini file.
        Me.CANCEL_OK = False
        Me.Close()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_OPEN.Click

        ' ****************************************************
        '
        '  Open A Calculation
        '
        ' ****************************************************

        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            ' A loaded file has not been calculated in this session, so Enter stops recalculating
            ' until Calculate is pressed; Clear_Form blanks the factor, and the caption shows the
            ' lower-cased file name.
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = 0
            Me.Text = "Base Conditions Conversion - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_PRINT.Click

        ' ****************************************************
        '
        '  Print The Calculation
        '
        ' ****************************************************

        ' *** Set Any Printer Properties & Display The Dialog Box
        SetPrint.ShowDialog()
        ' APP_CANCEL is tested after the SetPrint dialog closes, and Print_Calc starts the job
        ' only when the dialog was not cancelled.
        If APP_CANCEL Then Exit Sub

        Call Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CMD_SAVE.Click

        ' **************************************
        '
        '   Save Button
        '
        ' **************************************

        If Not (File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL") Then
            ' File_IO returns CANCEL when the save dialog is dismissed; otherwise the data go to
            ' FILENAME and the caption shows it.
            Call Save_Data(FILENAME)
            Me.Text = "Base Conditions Conversion - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub DAT_PB1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_PB1.Enter
        Call Form_Got_Focus(DAT_PB1)
    End Sub

    Private Sub DAT_PB1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_PB1.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then
            Call CK_Calc()
        End If

    End Sub

    Private Sub DAT_PB2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_PB2.Enter
        Call Form_Got_Focus(DAT_PB2)
    End Sub

    Private Sub DAT_PB2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_PB2.KeyPress
        Dim KeyAscii As Short

        KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()

    End Sub

    Private Sub DAT_TB1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_TB1.Enter
        Call Form_Got_Focus(DAT_TB1)
    End Sub

    Private Sub DAT_TB1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_TB1.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_TB2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_TB2.Enter
        Call Form_Got_Focus(DAT_TB2)
    End Sub

    Private Sub DAT_TB2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_TB2.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_VB1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_VB1.Enter
        Call Form_Got_Focus(DAT_VB1)
    End Sub

    Private Sub DAT_VB1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_VB1.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_VB2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DAT_VB2.Enter
        Call Form_Got_Focus(DAT_VB2)
    End Sub

    Private Sub DAT_VB2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles DAT_VB2.KeyPress
        Dim KeyAscii As Short
        KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    Private Sub CalcQBase_Deactivate(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Deactivate

        ' *** Check If Cancel Button Was Selected
        If CANCEL_OK Then Exit Sub

        ' *** Check The Shared Data Option
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        ' Registers this form as the source of shared data.
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me

        ' Clear_Share receives the STYLE set to 6 in Load before the shared fields are filled.
        Clear_Share(APPFORM(FORMNO).STYLE)
        With SHARED_METER_VOLUME_DATA
            ' Raw box and list text is copied rather than converted values, so a receiving form
            ' gets exactly what this form displays.
            .PB = DAT_PB1.Text
            .PUS = UNIT_LST_PUS1.Text
            .TB = DAT_TB1.Text
            .TUS = UNIT_LST_TUS1.Text
            .QB = DAT_VB1.Text
            .QUS = UNIT_LST_QUS1.Text

            ' The second conditions are shared only while CK_BASE is unchecked, that is, when they
            ' were typed rather than taken from GP.
            If CK_BASE.CheckState = 0 Then
                .PB1 = DAT_PB2.Text
                .PUS1 = UNIT_LST_PUS2.Text
                .TB1 = DAT_TB2.Text
                .TUS1 = UNIT_LST_TUS2.Text
                .QB1 = DAT_VB2.Text
                .QUS1 = UNIT_LST_QUS2.Text
            End If

        End With

    End Sub

    Private Sub CalcQBase_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load

        CALC_OK = 0                 ' *** Set The Calc Flag
        ' BASE_BLOCK stays 1 for the form's lifetime and is cleared in FormClosed.
        BASE_BLOCK = 1              ' *** Block Base Condition Changes

        ' Set before the unit lists are filled below, so their selection events do not reset the
        ' display.
        FORM_LOADING = 1            ' *** Is The Form Loading
        CALC_DONE = 0               ' Set To Not Calculated 
        ' The starred caption marks the form as not calculated; a finished Calculate restores the
        ' plain caption.
        CMD_CALC.Text = "*** Ca&lculate ***"

        ' *** Set The Form Size & Place The Form
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        ' *** Check To See If Help Exists For This Form
        Call Enable_Help_CMD(Me.Name, CMD_HELP)

        ' This STYLE value is the one Deactivate later passes to Clear_Share.
        APPFORM(FORMNO).STYLE = 6

        ' *** Fill Unit Lists
        Call Make_List_Units(UNIT_LST_PUS1, "PUS_ABS", -1)
        Call Make_List_Units(UNIT_LST_QUS1, "VOLUS", -1)
        Call Make_List_Units(UNIT_LST_TUS1, "TUS", -1)
        Call Make_List_Units(UNIT_LST_PUS2, "PUS_ABS", -1)
        Call Make_List_Units(UNIT_LST_QUS2, "VOLUS", -1)
        Call Make_List_Units(UNIT_LST_TUS2, "TUS", -1)

        ' *** Set Up The Form
        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' *** Set The Colors For The Fields
        DAT_XFACTOR.BackColor = Set_VB_Color(&H80FFFF)

        ' FIRST_PAINT is set only after initialization, so the first Paint applies shared data;
        ' from here on, every input change clears the shown result.
        FIRST_PAINT = True
        FORM_LOADING = 0

    End Sub

    Private Sub CalcQBase_Paint(ByVal eventSender As Object, ByVal eventArgs As PaintEventArgs) Handles Me.Paint
        ' Shared data are applied once, on the first paint after Load.
        If FIRST_PAINT <> 0 Then

            ' *** Check The Shared Data Option
            If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                ' The value from Ck_Shared_Form chooses the action: 0 takes nothing, 2 hands the
                ' form to Set_Shared_Form, and any other value copies fields from
                ' SHARED_METER_VOLUME_DATA.
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Call Set_Shared_Form(Me)
                    Case Else
                        With SHARED_METER_VOLUME_DATA
                            ' Each value and its unit are copied only when the shared text is
                            ' non-empty, so missing entries keep this form's own values and units.
                            If .PB <> "" Then
                                DAT_PB1.Text = .PB
                                Set_List(UNIT_LST_PUS1, .PUS)
                            End If

                            If .TB <> "" Then
                                DAT_TB1.Text = .TB
                                Set_List(UNIT_LST_TUS1, .TUS)
                            End If

                            If .QB <> "" Then
                                DAT_VB1.Text = .QB
                                Set_List(UNIT_LST_QUS1, .QUS)
                            End If

                            ' *** Set Up The Second Base Conditions
                            If CK_BASE.CheckState = 0 Then
                                ' Second conditions are copied only while CK_BASE is unchecked;
                                ' while it is checked they come from GP.
                                If .PB1 <> "" Then
                                    DAT_PB2.Text = .PB1
                                    Set_List(UNIT_LST_PUS2, .PUS1)
                                End If

                                If .TB1 <> "" Then
                                    DAT_TB2.Text = .TB1
                                    Set_List(UNIT_LST_TUS2, .TUS1)
                                End If

                                If .QB1 <> "" Then
                                    DAT_VB2.Text = .QB1
                                    Set_List(UNIT_LST_QUS2, .QUS1)
                                End If

                            End If

                        End With
                End Select

            End If

            FIRST_PAINT = 0

            ' The first paint ends by clearing CHANGED, so edits made at start-up and by the
            ' shared-data copy do not count as unsaved changes for CMD_CLOSE.
            CHANGED = 0
        End If

    End Sub

    Private Sub CalcQBase_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed

        ' ****************************************************
        '
        '  Check For Cancel. Save Data & Clean Up Form
        '
        ' ****************************************************

        ' ***  Save & Close The Form
        If Me.CANCEL_OK = 0 Then
            ' Unless cancelled, the current inputs are saved in the calculation-file layout to the
            ' form's ini path, named after the form.
            Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If

        ' *** Save The Form
        Call Save_Form(Me, FORMNO, 0, 1)
        ' Releases the base-condition block set in Load.
        BASE_BLOCK = False

    End Sub

    ''' <summary>
    ''' Writes the calculation as a sequential text file that Get_GC60 reads back step for step; any
    ''' change to the order here must be made in the readers as well.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)

        ' *******************************************************
        '
        '   Save Data
        '   String FILE - (In) File Path
        '
        ' *******************************************************

        Dim RST As Short
        ' Any I/O error jumps to Save_Err, which shows a message, closes the file and leaves.
        On Error GoTo Save_Err

        ' FreeFile supplies an unused file number for the Visual Basic file functions.
        RST = FreeFile()
        FileOpen(RST, FILE, OpenMode.Output)

        ' *** Write The Header Information
        PrintLine(RST, VER_NO)
        ' Second header line; the readers consume it with LineInput and discard it.
        PrintLine(RST, PRGM_VER)

        ' *** Write The Calculated Data
        WriteLine(RST, CVal(DAT_PB1.Text))
        ' Values are passed through CVal and written with WriteLine, so the file holds numbers
        ' rather than the box text, and the readers parse them back into Single with Input.
        WriteLine(RST, CVal(DAT_VB1.Text))
        WriteLine(RST, CVal(DAT_TB1.Text))
        WriteLine(RST, CVal(DAT_PB2.Text))
        WriteLine(RST, CVal(DAT_VB2.Text))
        WriteLine(RST, CVal(DAT_TB2.Text))

        ' *** Write The Units
        PrintLine(RST, UNIT_LST_PUS1.Text)
        ' Units follow in the same order as the values: first pressure, volume and temperature,
        ' then the second set.
        PrintLine(RST, UNIT_LST_QUS1.Text)
        PrintLine(RST, UNIT_LST_TUS1.Text)
        PrintLine(RST, UNIT_LST_PUS2.Text)
        PrintLine(RST, UNIT_LST_QUS2.Text)
        PrintLine(RST, UNIT_LST_TUS2.Text)

        ' *** Write The Quality Methods
        PrintLine(RST, CK_BASE.CheckState)

        ' *** Write The Last Variable Calculated
        PrintLine(RST, CALC_ITEM)

        ' *** Write The Gas Properties
        Call Write_GP(RST, GP)

        ' The title block and notes come last, after the GP block, matching the order in which the
        ' readers read them.
        PrintLine(RST, LOCAL_TITLE)
        PrintLine(RST, LOCAL_PROJECT)
        PrintLine(RST, LOCAL_PREPARED)
        PrintLine(RST, LOCAL_REVIEWED)

        ' *** Write The Note Information
        PrintLine(RST, LOCAL_NOTES)

        FileClose(RST)
        CHANGED = 0

Resume_Save:
        On Error GoTo 0
        Exit Sub

Save_Err:
        MsgBox("Unable To Save Calculation File.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume Save_Close
Save_Close:
        On Error Resume Next
        FileClose(RST)
        GoTo Resume_Save

    End Sub

    Sub Clear_Form()
        ' CHANGED is set even while loading, before the early return; outside loading the factor
        ' is also blanked, CALC_DONE cleared and the Calculate caption starred.
        CHANGED = 1
        If FORM_LOADING Then Exit Sub

        DAT_XFACTOR.Text = ""

        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

    ''' <summary>
    ''' Reads the older GC50 layout, which differs from the GC60 layout by two counts of obsolete
    ''' entries after the name line and by unit names that must pass through Convert_Legacy_Units.
    ''' </summary>
    Sub Get_GC50(ByRef DATAFILE As String)

        ' ******************************************************
        '
        '   Open GC50 File Format
        '   String DATAFILE - (In) Path To Open
        '
        ' ******************************************************

        Dim RST As Short
        Dim I As Short
        Dim TEMP_STR As String
        Dim PB1_TYPE, VB1_TYPE As Short

        TEMP_STR = ""
        ' On Error Resume Next lets the reader continue after a failed read rather than stopping
        ' part way; CALC_OK is cleared because the loaded values have not been calculated.
        On Error Resume Next
        CALC_OK = 0

        ' *** Open The File
        RST = FreeFile()
        FileOpen(RST, DATAFILE, OpenMode.Input)

        ' *** Read The Version String
        Input(RST, TEMP_STR)

        ' *** Read The Calculation Name String
        TEMP_STR = LineInput(RST)

        ' *** Read The Calculated Values
        Dim DAT_VAL As Single
        Input(RST, PB1_TYPE)
        ' The two counts read here size the skip loops that follow: the first skips VB1_TYPE + 1
        ' entries and the second PB1_TYPE − 99, none when PB1_TYPE is below 100. Example: VB1_TYPE
        ' = 2 and PB1_TYPE = 101 skip 3 and then 2 entries.
        Input(RST, VB1_TYPE)

        ' *** Skip The Old Unused Data
        For I = 0 To VB1_TYPE
            Input(RST, TEMP_STR)
        Next

        For I = 100 To PB1_TYPE
            Input(RST, TEMP_STR)
        Next

        ' *** Read The Values & Units
        Input(RST, DAT_VAL)
        ' Values are shown with up to ten decimal places and no trailing zeros.
        DAT_PB1.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_VB1.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_TB1.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_PB2.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_VB2.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_TB2.Text = Format(DAT_VAL, "0.##########")

        ' *** Read The Pressure, Volume & Temperature Units
        Input(RST, TEMP_STR)
        ' Legacy unit names are translated before Set_List selects the matching list entry.
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_PUS1, TEMP_STR)

        Input(RST, TEMP_STR)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_QUS1, TEMP_STR)

        Input(RST, TEMP_STR)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_TUS1, TEMP_STR)

        Input(RST, TEMP_STR)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_PUS2, TEMP_STR)

        Input(RST, TEMP_STR)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_QUS2, TEMP_STR)

        Input(RST, TEMP_STR)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_TUS2, TEMP_STR)

        ' *** Read The Measurement Quality Methods
        Dim QC As Short
        Input(RST, QC)
        ' The stored integer is assigned directly as the CK_BASE check state, just as Save_Data
        ' wrote it.
        CK_BASE.CheckState = QC

        ' *** Read The Last Calculation Performed
        Input(RST, CALC_ITEM)

        ' *** Set The Last Item Calculated
        Select Case CALC_ITEM
            ' Calc_Click re-marks the stored unknown and sets CALC_ITEM again from the label's
            ' Tag; a value outside 0–2 and 4–6 leaves no label marked while CALC_ITEM keeps the
            ' value read.
            Case 0
                Calc_Click(CALC_LBL_PB1, DAT_PB1)
            Case 1
                Calc_Click(CALC_LBL_VB1, DAT_VB1)
            Case 2
                Calc_Click(CALC_LBL_TB1, DAT_TB1)
            Case 4
                Calc_Click(CALC_LBL_PB2, DAT_PB2)
            Case 5
                Calc_Click(CALC_LBL_VB2, DAT_VB2)
            Case 6
                Calc_Click(CALC_LBL_TB2, DAT_TB2)
        End Select

        ' *** Read The Gas Properties
        Call Read_GP_GC60(RST, GP, 0)

        ' *** Enforce The Base Conditions Change
        CK_1_CheckStateChanged(CK_BASE, New System.EventArgs())

        ' *** Read The Title Information
        LOCAL_TITLE = LineInput(RST)
        ' These whole lines follow the GP block, which was read just above and then applied to the
        ' second conditions by rerunning the check handler.
        LOCAL_PROJECT = LineInput(RST)
        LOCAL_PREPARED = LineInput(RST)
        LOCAL_REVIEWED = LineInput(RST)

        ' *** Read The Notes
        LOCAL_NOTES = CalcNotes.Notes_IO(RST)
        FileClose(RST)

        On Error GoTo 0
        ' Clear_Form runs last, after the error trap is off, to mark the form changed and blank
        ' any shown factor.
        Call Clear_Form()

    End Sub


    ''' <summary>
    ''' Solves P1·Q1/T1 = P2·Q2/T2 for the variable named by CALC_VAR, with the gas contents taken
    ''' as equal in both states, and writes the result back through the ByRef parameter; an
    ''' unmatched key changes nothing.
    ''' </summary>
    Sub Calc_PTV(ByRef CALC_VAR As String, ByRef P1 As Single, ByRef T1 As Single, ByRef Q1 As Double, ByRef P2 As Single, ByRef T2 As Single, ByRef Q2 As Double)

        ' *******************************************************
        '
        '   This Calculation Assumes Equal Interval Values
        '
        '   P = Pressure
        '   T = Temperature
        '   N = Contents
        '   R = Gas Constant
        '   Z = Compressibility
        '   1st = Case 1
        '   2nd = Case 2
        '
        '   P1*Q1/(N1*T1) = P2*Q2/(N2*T2)
        '
        '   Known Relaitionships:
        '   (1st)P1*Q1/(N1*T1) = (2nd)P2*Q2/(N2*T2)
        '
        '   Select Case CALC_VAR - (In) Holds The Variable String
        '   P1 - First Base Pressure & Second Base Pressure
        '   T1 - First Base Temperature & Second Base Temperature
        '   Q1 - First Base Volume & Second Base Volume
        '   
        ' *******************************************************

        Select Case CALC_VAR

            ' *** Solve For P1
            Case "P1"
                P1 = T1 / T2 * (Q2 / Q1) * P2

                ' *** Solve For T1
            Case "T1"
                ' Example: P1 = P2 = 15, Q1 = 1000, Q2 = 1100 and T2 = 520 give T1 = 1 × (1000 /
                ' 1100) × 520 ≈ 472.7.
                T1 = P1 / P2 * (Q1 / Q2) * T2

                ' *** Solve For Q1
            Case "Q1"
                ' Example: P1 = 30, P2 = 15, equal temperatures and Q2 = 1000 give Q1 = 0.5 × 1 ×
                ' 1000 = 500.
                Q1 = (P2 / P1) * (T1 / T2) * Q2

                ' *** Solve For P2
            Case "P2"
                P2 = T2 / T1 * (Q1 / Q2) * P1

                ' *** Solve For Q2
            Case "Q2"
                ' Example: P1 = 15, P2 = 14.5, T1 = T2 = 520 and Q1 = 1000 give Q2 = (15 / 14.5) ×
                ' 1 × 1000 ≈ 1034.48, a larger volume at the lower second pressure.
                Q2 = P1 / P2 * (T2 / T1) * Q1

                ' *** Solve For T2
            Case "T2"
                T2 = P2 / P1 * (Q2 / Q1) * T1

        End Select

    End Sub

    ''' <summary>
    ''' Draws the whole report on a single page: the title block, the file name, both sets of
    ''' conditions with their unit text, the factor, a note naming the solved item, the reference
    ''' and the notes; HasMorePages is set to False at the end.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' **************************************************
        '   Get Into Form For Printing
        ' **************************************************

        ' *** Start The Print Job
        Dim ERR_INDEX As Short

        ' *** Initialize The Global Variables
        APP_CANCEL = False
        ERR_INDEX = 0
        Dim FIRST_PAGE As Short = 1

        SKIP_DATE = False
        ' PRINT_EVENT passes the page arguments to the shared Do_Print helpers, and PRINT_Y is
        ' moved on by PRINT_LSPACE here to leave a blank line between sections.
        PRINT_EVENT = e
        On Error GoTo PrintErr

        ' *** Set Page Margins & Line Spacing
        Call Calc_Line_Height(PRINT_EVENT)

        ' *** Do The Title Section
        Call Do_Print_Title("Base Conditions Conversion Calculation", LOCAL_TITLE, FIRST_PAGE)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, FIRST_PAGE)

        ' *** Print The File Path
        Call Do_Print_Filename(FILENAME, FIRST_PAGE)

        ' *** Print The Input Values
        Call Do_Print_Calc_Title(False, FIRST_PAGE, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("First Base Conditions...", 0.0!, FIRST_PAGE, 0)

        ' The printed values are the box text as shown, in the selected units, not the converted
        ' values used by Calculate.
        Call Do_One_Line("  Pressure", DAT_PB1.Text & " " & UNIT_LST_PUS1.Text, FIRST_PAGE, False)
        Call Do_One_Line("  Temperature", DAT_TB1.Text & " " & UNIT_LST_TUS1.Text, FIRST_PAGE, False)
        Call Do_One_Line("  Volume", DAT_VB1.Text & " " & UNIT_LST_QUS1.Text, FIRST_PAGE, False)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Second Base Conditions...", 0.0!, FIRST_PAGE, 0)

        Call Do_One_Line("  Pressure", DAT_PB2.Text & " " & UNIT_LST_PUS2.Text, FIRST_PAGE, False)
        Call Do_One_Line("  Temperature", DAT_TB2.Text & " " & UNIT_LST_TUS2.Text, FIRST_PAGE, False)
        Call Do_One_Line("  Volume", DAT_VB2.Text & " " & UNIT_LST_QUS2.Text, FIRST_PAGE, False)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", 0.0!, FIRST_PAGE, 0)

        ' *** Print The Results
        Call Do_One_Line("  Volume Conversion Factor", DAT_XFACTOR.Text, FIRST_PAGE, False)

        ' *** Print The Notes Header
        Call Do_Print_Notes_Title(FIRST_PAGE)

        ' *** Check For A Calculation
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' CALC_DONE is cleared by any edit through Clear_Form, so a report printed after an input
        ' changes says that the calculation was not completed.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case 0
                    Call Do_Print_Notes("The Base Pressure value for the First Conditions was calculated.", 0.0!, FIRST_PAGE, 0)
                Case 1
                    Call Do_Print_Notes("The Volume value for the First Base Conditions was calculated.", 0.0!, FIRST_PAGE, 0)
                Case 2
                    Call Do_Print_Notes("The Base Temperature value for the First Conditions was calculated.", 0.0!, FIRST_PAGE, 0)
                Case 4
                    Call Do_Print_Notes("The Base Pressure value for the Second Conditions was calculated.", 0.0!, FIRST_PAGE, 0)
                Case 5
                    Call Do_Print_Notes("The Volume value for the Second Base Conditions was calculated.", 0.0!, FIRST_PAGE, 0)
                Case 6
                    Call Do_Print_Notes("The Base Temperature value for the Second Conditions was calculated.", 0.0!, FIRST_PAGE, 0)
            End Select
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0.0!, FIRST_PAGE, 0)
        End If

        ' *** References
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0.0!, FIRST_PAGE, 0)
        Call Do_Print_Notes("Calculation Method - American Gas Association, GEOP Series, Measurement, Book M-1, 1993.", 0.1!, FIRST_PAGE, 0)

        ' *** Print The Notes
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0.0!, FIRST_PAGE, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1!, FIRST_PAGE, 0)

        ' *** Print The Program Header
        Call Do_Print_Prgm(-FIRST_PAGE)

        System.Windows.Forms.Application.DoEvents()

PrintExit:
        ' A cancel raised during printing is reported to Do_Print_Msg as -2, an abandoned error as
        ' -3 and a normal finish as 0.
        If APP_CANCEL = True Then
            ERR_INDEX = -2
        End If

PRINT_CLEAN:
        PRINT_EVENT.HasMorePages = False
        ' Every path out of the handler reaches this cleanup, which ends the page, closes the
        ' SetPrint dialog and clears the wait state.
        SetPrint.Close()

        On Error GoTo 0
        Call Set_App_Wait(False)
        Call Do_Print_Msg(ERR_INDEX)
        Exit Sub

PrintErr:
        ' Retry resumes at the statement that failed; Cancel jumps to the cleanup.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = True
            ERR_INDEX = -3
            Resume PRINT_CLEAN
        End If
        Resume

    End Sub

    ''' <summary>
    ''' Returns the form to a blank, unnamed calculation: inputs, CK_BASE, the title block and the
    ''' notes are emptied, while the unit selections and the marked unknown are kept.
    ''' </summary>
    Sub Clear_All()

        ' *******************************************************
        '
        '   Clear The Data Fields
        '
        ' *******************************************************

        CALC_OK = 0

        DAT_PB1.Text = ""
        DAT_VB1.Text = ""
        DAT_TB1.Text = ""
        DAT_PB2.Text = ""
        DAT_VB2.Text = ""
        DAT_TB2.Text = ""
        ' If CK_BASE was checked, unchecking it runs CK_1_CheckStateChanged, which re-enables the
        ' second pressure and temperature fields.
        CK_BASE.CheckState = System.Windows.Forms.CheckState.Unchecked

        ' *** Clear The Local Variables
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Call Clear_Form()

        ' FILENAME is emptied after Clear_Form, so a later Close has no file to offer a save to.
        FILENAME = ""
        Me.Text = "Base Conditions Conversion..."

    End Sub

    ''' <summary>
    ''' Enter-key path: once CALC_OK is set it recalculates through the button handler, otherwise it
    ''' only invalidates the result.
    ''' </summary>
    Sub CK_Calc()

        ' *********************************************
        '   Check For Calculate Button
        '********************************************

        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If
    End Sub

    ''' <summary>
    ''' Any unit change invalidates the shown result; during Load, Clear_Form only marks the form
    ''' changed.
    ''' </summary>
    Private Sub UNIT_LST_PUS1_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_PUS1.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS2_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_PUS2.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS1_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_TUS1.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_TUS1.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS2_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_TUS2.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_TUS2.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_QUS1_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_QUS1.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_QUS1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_QUS1.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_QUS2_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UNIT_LST_QUS2.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_QUS2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles UNIT_LST_QUS2.KeyPress
        Dim result As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If result = 13 Then Call CK_Calc()
    End Sub


    ''' <summary>
    ''' Reads the layout written by Save_Data in the same order; verno selects the GP block format,
    ''' 61 for current files and 60 for GC60_BASEX files.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        ' ******************************************************
        '
        '   Open GC60 File Format
        '   String DATAFILE - (In) Path To Open
        '
        ' ******************************************************

        Dim RST As Short
        Dim RST_STR As String
        Dim DAT_VAL As Single

        RST_STR = ""
        ' As in Get_GC50, failed reads do not stop the routine, and CALC_OK is cleared for the
        ' loaded values.
        On Error Resume Next
        CALC_OK = 0

        ' *** Open The File
        RST = FreeFile()
        FileOpen(RST, DATAFILE, OpenMode.Input)

        ' *** Read The Version String
        Input(RST, RST_STR)

        ' *** Read The Calculation Name String
        RST_STR = LineInput(RST)

        ' *** Read The Values
        Input(RST, DAT_VAL)
        DAT_PB1.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_VB1.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_TB1.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_PB2.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_VB2.Text = Format(DAT_VAL, "0.##########")
        Input(RST, DAT_VAL)
        DAT_TB2.Text = Format(DAT_VAL, "0.##########")

        ' *** Read The Units List
        Input(RST, RST_STR)
        ' Unit names are used as stored, with no legacy translation.
        Set_List(UNIT_LST_PUS1, RST_STR)
        Input(RST, RST_STR)
        Set_List(UNIT_LST_QUS1, RST_STR)
        Input(RST, RST_STR)
        Set_List(UNIT_LST_TUS1, RST_STR)

        Input(RST, RST_STR)
        Set_List(UNIT_LST_PUS2, RST_STR)
        Input(RST, RST_STR)
        Set_List(UNIT_LST_QUS2, RST_STR)
        Input(RST, RST_STR)
        Set_List(UNIT_LST_TUS2, RST_STR)

        ' *** Read The Method Code
        Dim QC As Short
        Input(RST, QC)
        CK_BASE.CheckState = QC

        ' *** Read The Selected Item
        Input(RST, CALC_ITEM)

        ' Re-marks the stored unknown through Calc_Click, which also resets CALC_ITEM from the
        ' label's Tag.
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_PB1, DAT_PB1)
            Case 1
                Calc_Click(CALC_LBL_VB1, DAT_VB1)
            Case 2
                Calc_Click(CALC_LBL_TB1, DAT_TB1)
            Case 4
                Calc_Click(CALC_LBL_PB2, DAT_PB2)
            Case 5
                Calc_Click(CALC_LBL_VB2, DAT_VB2)
            Case 6
                Calc_Click(CALC_LBL_TB2, DAT_TB2)
        End Select


        ' *** Read The Gas Properties
        If verno > 60 Then
            ' *** 6.1 Version
            Call Read_GP_GC60(RST, GP, 1)
        Else
            ' *** 6.0 Version
            Call Read_GP_GC60(RST, GP, 0)
        End If

        ' *** Enforce The Base Conditions Change
        CK_1_CheckStateChanged(CK_BASE, New System.EventArgs())

        ' The title-block lines follow the GP block, read just above in its 6.1 or 6.0 form
        ' according to verno.
        LOCAL_TITLE = LineInput(RST)
        LOCAL_PROJECT = LineInput(RST)
        LOCAL_PREPARED = LineInput(RST)
        LOCAL_REVIEWED = LineInput(RST)

        ' *** Read The Notes
        LOCAL_NOTES = CalcNotes.Notes_IO(RST)
        FileClose(RST)

        On Error GoTo 0
        Call Clear_Form()

    End Sub

    Private Sub CalcQBase_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' **************************************
        '
        '   Actions To Be Performed Once The Form Is Shown
        '
        ' **************************************

        If DAT_PB1.ReadOnly Then
            ' Focus goes to the first temperature when the first pressure box is read-only, and to
            ' the first pressure otherwise.
            DAT_TB1.Focus()
        Else
            DAT_PB1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Returns 1 when a reader handled the file, 0 for the CANCEL string and -1 for an unrecognized
    ''' header.
    ''' </summary>
    Function File_Router(file_path As String, ByVal ver_str As String) As Short

        ' *******************************************************
        '
        '   Route To The Proper Prior Version File
        '
        ' *******************************************************


        Dim iRes As Short = 0

        Select Case ver_str
            ' The current header and the GC60 header share the Get_GC60 reader and differ only in
            ' the GP block version passed to it.
            Case VER_NO
                Call Get_GC60(file_path, 61)
                iRes = 1

            Case "GC60_BASEX"
                Call Get_GC60(file_path, 60)
                iRes = 1

            Case "GC50_BASEX"
                Call Get_GC50(file_path)
                iRes = 1

            ' CANCEL leaves iRes at 0, which callers can tell apart from the -1 of an unknown
            ' header.
            Case "CANCEL"

            Case Else
                iRes = -1
        End Select

        Return iRes

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        ' *** Display The Context Menu
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click

        ' ************************************************
        '   Open A Duplicate Calculation
        ' ************************************************

        Dim NewMDIChild As New CalcQBase()
        ' The new instance's constructor has already attached it to the MDI parent;
        ' Open_Duplicate_Form receives both the source form and the new copy.
        Call Open_Duplicate_Form(Me, NewMDIChild)

    End Sub

End Class
