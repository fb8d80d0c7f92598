#Region "Imports"
Imports System.IO
Imports System.Drawing.Printing
Imports LantaNia.FNCT_GLOBAL
Imports LantaNia.FNCT_TYPES
#End Region

''' <summary>
''' Form for one diameter calculation. The user picks a method and clicks one label to make outside
''' diameter, wall thickness (or dimension ratio) or inside diameter the calculated item, and
''' Calculate fills that box from the other two. Typed values are in the display unit and are
''' multiplied by the unit factor, while table pipe codes supply their dimensions through Find_D.
''' Inputs are written to a file on Save and to an ini file on a normal close, and can be published
''' as shared pipe data on deactivate.
''' </summary>
Friend Class CalcPId
    Inherits System.Windows.Forms.Form

#Region "Item Globals"
    ''' <summary>
    ''' Which value is calculated: 0 is outside diameter, 1 is thickness or dimension ratio and 2 is
    ''' inside diameter. It is taken from the clicked label's Tag and saved with the file.
    ''' </summary>
    Dim CALC_ITEM As Short
    ''' <summary>
    ''' Current calculation file. It is empty until Open or Save, and Clear_All empties it again,
    ''' which also stops the save prompt on Close.
    ''' </summary>
    Dim FILENAME As String
    ''' <summary>
    ''' Set to -1 at the end of Load so that the first Paint, and only that one, pulls in shared
    ''' pipe data.
    ''' </summary>
    Dim FIRST_PAINT As Short 'Holds If The Form Has Been First Opened
    Dim LOCAL_NOTES As String 'Holds The Local Notes String
    Dim LOCAL_TITLE As String 'Holds The Local Title String
#End Region

#Region "Local Globals"
    ''' <summary>
    ''' Nonzero once Calculate has been clicked. CK_Calc recalculates on Enter or a pipe pick only
    ''' while it is set, and opening, clearing, loading or changing the method resets it.
    ''' </summary>
    Dim CALC_OK As Short
    Dim LOCAL_PROJECT As String 'Holds The Calculation Project Data
    Dim LOCAL_PREPARED As String 'Holds The Calculation Prepared Data
    Dim LOCAL_REVIEWED As String 'Holds The Calculation Reviewed Data
    ''' <summary>
    ''' Nonzero while the shown result matches the inputs. Clear_Form resets it, and while it is 0
    ''' Print_Handler prints a not-completed note instead of saying which value was calculated.
    ''' </summary>
    Dim CALC_DONE As Short
    ''' <summary>
    ''' Set by Cancel so that Deactivate publishes nothing and FormClosed skips the ini save. Close
    ''' sets it back to 0.
    ''' </summary>
    Dim CANCEL_OK As Short
    Dim FRM_INI_PATH As String
    ''' <summary>
    ''' Nonzero only while Load runs. It stops Clear_Form from resetting CALC_DONE and the button
    ''' caption, although CHANGED is still set.
    ''' </summary>
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' Set by every Clear_Form call and reset by the first Paint, Open and Save. Close asks to
    ''' save only when it is nonzero and a file name exists.
    ''' </summary>
    Dim CHANGED As Short
    ''' <summary>
    ''' First line written by Save_Data, and the key File_Router matches to pick the current reader.
    ''' GC50_PID files go to the older reader instead.
    ''' </summary>
    Const VER_NO As String = "GC60_PID"
    ''' <summary>
    ''' Slot of this form in APPFORM, also used for placement and for the shared-form check in
    ''' Paint.
    ''' </summary>
    Const FORMNO As Short = 72
    Const FORM_TITLE As String = "Pipe Hydraulic Diameter"
    Const FILE_EXT As String = "phd"
#End Region


    ''' <summary>
    ''' Each label click makes its paired box the calculated item, and the label's Tag supplies
    ''' CALC_ITEM.
    ''' </summary>
    Private Sub CALC_LBL_ID_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_ID.Click
        Calc_Click(CALC_LBL_ID, DAT_ID)
    End Sub

    Private Sub CALC_LBL_OD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_OD.Click
        Calc_Click(CALC_LBL_OD, DAT_LST_OD)
    End Sub

    Private Sub CALC_LBL_THICK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_THICK.Click
        Calc_Click(CALC_LBL_THICK, DAT_THICK)
    End Sub

    ''' <summary>
    ''' Clear_Form runs first so that a rejected input leaves the starred caption. CALC_OK then
    ''' allows later Enter-key recalculation.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        Clear_Form()
        CALC_OK = 1
        Me.Calculate()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Me.Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        ' The prompt appears only for a calculation that has a file and has been edited since the
        ' last paint. Cancel in the prompt keeps the form open.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.",
                    MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Me.Save_Data(FILENAME)
            End Select
        End If

        ' Clearing CANCEL_OK lets FormClosed write the ini file, unlike the Cancel button.
        CANCEL_OK = 0
        Me.Close()
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO.Click

        ' Get_Pipe_Idx returns -1 for a code not found in the pipe table, typed diameters
        ' included, and only a warning is shown in that case.
        Dim TEMP_CODE As String : TEMP_CODE = DAT_LST_OD.Text
        Dim PIPE_IDX As Short : PIPE_IDX = Get_Pipe_Idx(TEMP_CODE)

        If PIPE_IDX <> -1 Then
            Dim temp1 As Short, temp2 As Short
            Dim temp3 As String, temp4 As String, temp5 As String, temp6 As String, temp7 As String

            temp1 = 0
            temp2 = 0
            temp3 = ""
            temp4 = ""
            temp5 = ""
            temp6 = ""
            temp7 = ""

            ' Only the pipe index carries data; the other arguments go in as zeros and empty
            ' strings.
            Show_Device(temp1, temp2, PIPE_IDX, temp3, temp4, temp5, temp6, temp7)
        Else
            MsgBox("No Data Available For This Size/Type Code.",
                MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        ' After a successful open the result is marked stale, and Enter will not recalculate until
        ' Calculate is clicked. The caption shows the file name in lower case.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = True Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = "Pipe Hydraulic Diameter - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        ' The print setup dialog sets APP_CANCEL to nonzero when the user backs out.
        SetPrint.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub

        Print_Calc((Me))

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

        ' File_IO runs the save dialog. A "CANCEL" reply leaves both the file and the caption
        ' untouched.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then
            Exit Sub
        End If

        Call Save_Data(FILENAME)
        CHANGED = 0
        Me.Text = "Pipe Hydraulic Diameter - " & LCase(FILENAME) & "..."

    End Sub

    Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click

        ' The current code seeds the selector. When a pipe is accepted, the chosen code comes back
        ' in the same global and is selected in the list.
        PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub
        Call Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)

    End Sub

    Private Sub DAT_ID_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_ID.Enter
        Form_Got_Focus(DAT_ID)
    End Sub

    Private Sub DAT_ID_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_ID.KeyPress
        ' Form_Key_Press_Clear handles the key for the form and returns it. Enter leads to
        ' CK_Calc, the same path every input box uses.
        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
    End Sub

    Private Sub DAT_LST_OD_SelectedIndexChanged_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim TEMP_METHOD As Long : TEMP_METHOD = Get_List_Itemdata(LST_METHOD)

        If TEMP_METHOD <> 1 Then
            Dim DEVICE_OD As Single, DEVICE_THICK As Single, DEVICE_ID As Single
            Dim DEVICE_ROUGH As Single, DEVICE_EFF As Single, DEVICE_SMYS As Single

            Dim TEMP_CODE As String : TEMP_CODE = DAT_LST_OD.Text
            If Find_D(TEMP_CODE, DEVICE_OD, DEVICE_THICK, DEVICE_ID, DEVICE_ROUGH, DEVICE_EFF, DEVICE_SMYS) = True Then
                DAT_THICK.Text = Format(DEVICE_THICK / Calc_Fact("DUS", Me.UNIT_LST_DUS.Text, 0), DEC(1).FORMAT_STR)
                Set_Calc(DAT_THICK, 1, 0, Me.TT)
            Else
                Set_Calc(DAT_THICK, 0, 0, Me.TT)
            End If

        End If

        Clear_Form()

    End Sub


    Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress

        ' Typing into the code box first returns the thickness box to its plain input state, then
        ' the key is handled.
        Set_Calc(DAT_THICK, 0, 0, Me.TT)

        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()

    End Sub

    Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter
        Form_Got_Focus(DAT_THICK)
    End Sub

    Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THICK.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
    End Sub


    Private Sub CalcPId_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

        ' Nothing is shared after Cancel or while preference 2 is off.
        If CANCEL_OK <> 0 Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        ' Publishes this form, its pipe code, its thickness text and its unit, so that a form
        ' reading SHARED_PIPE_DATA, as Paint here does, can start from them.
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me

        Call Clear_Share(FNCT_FORMS.APPFORM(FORMNO).STYLE)

        With SHARED_PIPE_DATA
            .CODE = DAT_LST_OD.Text
            .THICK = DAT_THICK.Text
            .DUS = UNIT_LST_DUS.Text
        End With

    End Sub

    Private Sub CalcPId_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        CALC_OK = 0
        FORM_LOADING = 1

        CALC_DONE = 0
        ' The starred caption shows that no current result is displayed; a successful Calculate
        ' removes the stars.
        Me.CMD_CALC.Text = "*** Ca&lculate ***"

        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Call Enable_Help_CMD(Me.Name, CMD_HELP)

        FNCT_FORMS.APPFORM(FORMNO).STYLE = 1

        'Setup The List Boxes
        Call Make_List_Prop(DAT_LST_OD, "PIPE", -1)
        Call Make_List_Units(UNIT_LST_DUS, "DUS", -1)

        ' Item data, not list position, identifies the method: 3 is conservative, 0 customary, 1
        ' dimension ratio and 2 plastics wall thickness. Calculate, the label setup and printing
        ' all key on these numbers, so reordering the items changes nothing but renumbering them
        ' does.
        With LST_METHOD
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Outside Diameter & Wall Thickness - Conservative", 3L))
            .Items.Add(New FNCT_LIST.LISTITEM("Outside Diameter & Wall Thickness - Customary", 0L))
            .Items.Add(New FNCT_LIST.LISTITEM("Plastic Pipe Institute Outside Diameter Controlled Pipe Using DR", 1L))
            .Items.Add(New FNCT_LIST.LISTITEM("Plastic Pipe Institute Outside Diameter Controlled Pipe Using Wall Thickness", 2L))
        End With

        ' FRM_INI_PATH, passed here, is the folder prefix FormClosed uses for this form's ini
        ' file.
        Call Form_Initialize((Me), VER_NO, FRM_INI_PATH)

        ' FIRST_PAINT is armed only after setup is complete, so the first Paint applies shared
        ' data to a fully built form.
        FIRST_PAINT = -1
        FORM_LOADING = 0

    End Sub

    Private Sub CalcPId_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim TEMP_OD As Single, TEMP_THICK As Single, TEMP_ID As Single, TEMP_ROUGH As Single

        ' Shared data is applied once, on the first paint after Load.
        If FIRST_PAINT <> 0 Then
            If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                ' Ck_Shared_Form picks the source. 0 leaves the form as loaded, 2 copies a whole
                ' shared form through Set_Shared_Form, and any other value copies only the shared
                ' pipe fields.
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE

                    Case SHARE_FORMNO.SAME
                        Call Set_Shared_Form(Me)

                    Case Else
                        With SHARED_PIPE_DATA
                            If MakeStr(.CODE) <> "" Then
                                Dim TEMP_EFF As Single, TEMP_SMYS As Single

                                ' A code not in the pipe table is treated as a typed diameter, and
                                ' the shared thickness text is copied as is. A table code instead
                                ' fills thickness and inside diameter from Find_D, divided by the
                                ' factor of the shared unit.
                                If Get_Pipe_Idx(.CODE) < 0 Then
                                    Me.DAT_LST_OD.Text = .CODE
                                    If .THICK <> "" Then Me.DAT_THICK.Text = .THICK
                                Else
                                    Me.DAT_LST_OD.Text = .CODE
                                    TEMP_EFF = 0
                                    TEMP_SMYS = 0
                                    Call Find_D(.CODE, TEMP_OD, TEMP_THICK, TEMP_ID, TEMP_ROUGH, TEMP_EFF, TEMP_SMYS)
                                    DAT_THICK.Text = CStr(TEMP_THICK / Calc_Fact("DUS", .DUS, 0))
                                    DAT_ID.Text = CStr(TEMP_ID / Calc_Fact("DUS", .DUS, 0))
                                End If
                                Call Set_List(Me.UNIT_LST_DUS, .DUS)
                                ' Calling the unit handler directly refreshes the unit labels and
                                ' thickness state even when Set_List leaves the selected index
                                ' unchanged and so raises no event.
                                UNIT_LST_DUS_SelectedIndexChanged(Me.UNIT_LST_DUS, New EventArgs())
                            End If

                        End With

                End Select
            End If
            FIRST_PAINT = 0
            ' The first paint clears CHANGED, and later Clear_Form calls set it again.
            CHANGED = 0
        End If

    End Sub

    Private Sub CalcPId_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim FILE As String

        ' A normal close saves the inputs to FRM_INI_PATH plus the form name with an ini
        ' extension, in the same layout as a calculation file. Cancel skips this.
        If CANCEL_OK = 0 Then
            FILE = FRM_INI_PATH & Me.Name & ".ini"
            Call Save_Data(FILE)
        End If

        Call Save_Form(Me, FORMNO, 0, 1)

    End Sub


    'Returns The Current Global Variables To The Project File
    '   filename    The Name Of The File To Save
    Public Sub Save_Data(ByRef FILE As String)

        ' A failed open or write closes the file and shows the program's error message.
        On Error GoTo SAVE_ERR

        Dim FILENO As Short : FILENO = FreeFile()
        'Open The File
        FileOpen(FILENO, FILE, OpenMode.Output)

        ' Field order must match Get_GC60: version, program version, thickness, inside diameter,
        ' method text, pipe code, unit, CALC_ITEM, then title, project, prepared, reviewed and
        ' notes. WriteLine quotes its values, while PrintLine writes raw lines for the free-text
        ' fields that are read back with LineInput.
        PrintLine(FILENO, VER_NO)
        PrintLine(FILENO, PRGM_VER)
        ' The boxes are stored as numbers in the display unit, not scaled by the unit factor.
        WriteLine(FILENO, CVal(Me.DAT_THICK.Text))
        WriteLine(FILENO, CVal(Me.DAT_ID.Text))
        WriteLine(FILENO, Me.LST_METHOD.Text)

        Dim LIST_IDX As Short = Get_List_Itemdata(LST_METHOD)

        If LIST_IDX < 0 Then LIST_IDX = 0
        WriteLine(FILENO, MakeStr(DAT_LST_OD.Text))

        WriteLine(FILENO, Me.UNIT_LST_DUS.Text)
        PrintLine(FILENO, CALC_ITEM)
        PrintLine(FILENO, LOCAL_TITLE)
        PrintLine(FILENO, LOCAL_PROJECT)
        PrintLine(FILENO, LOCAL_PREPARED)
        PrintLine(FILENO, LOCAL_REVIEWED)
        PrintLine(FILENO, LOCAL_NOTES)

        'Close The File
        FileClose(FILENO)

        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(FILENO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Sub

    Public Sub Clear_Form()
        ' Any input change lands here. The form is marked changed, and outside Load the result is
        ' marked stale by resetting CALC_DONE and starring the button caption.
        CHANGED = 1
        If FORM_LOADING <> 0 Then Exit Sub
        CALC_DONE = 0
        Me.CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub

    'Retrieves A DataFile From The Project File
    Public Sub Get_GC50(ByRef DATAFILE As String)

        ' Reads a GC50_PID file as routed by File_Router. Its layout differs from the current one
        ' by a block of version fields and by older unit names.
        Dim TEMP_STR As String : TEMP_STR = ""

        On Error Resume Next

        'INITIALIZE VARIABLES
        CALC_OK = 0

        Dim FILENO As Short : FILENO = FreeFile()
        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        ' Skips the version tag and the rest of the program-version line.
        Input(FILENO, TEMP_STR)
        TEMP_STR = LineInput(FILENO)

        Dim TEMP_WT As Single

        'Get The Version Number
        Dim DATA_VER_MAJ As Short, DATA_VER_MIN As Short
        Dim LIST_IDX As Short
        ' The major and minor numbers decide how many extra fields follow and must be skipped.
        Input(FILENO, DATA_VER_MAJ) 'Get The MAJOR Program Verson No
        Input(FILENO, DATA_VER_MIN) 'Get The MINOR Program Verson No
        'Place The Values
        Dim TEMP_CNT As Short
        ' Skips DATA_VER_MIN + 1 fields; for example, minor 2 skips three.
        For TEMP_CNT = 0 To DATA_VER_MIN
            Input(FILENO, TEMP_STR)
        Next TEMP_CNT

        ' Skips one field for each major number from 100 up, so a major below 100 skips none and
        ' 102 skips three.
        For TEMP_CNT = 100 To DATA_VER_MAJ
            Input(FILENO, TEMP_STR)
        Next TEMP_CNT

        Input(FILENO, TEMP_WT) : Me.DAT_THICK.Text = Format(TEMP_WT, "0.##########")
        Input(FILENO, TEMP_WT) : Me.DAT_ID.Text = Format(TEMP_WT, "0.##########")

        Input(FILENO, TEMP_STR) : Call Set_List(Me.LST_METHOD, TEMP_STR)

        LIST_IDX = Get_List_Itemdata(LST_METHOD)
        Input(FILENO, TEMP_STR) : Me.DAT_LST_OD.Text = TEMP_STR
        ' Convert_Legacy_Units maps the stored unit name to a current list entry before it is
        ' selected.
        Input(FILENO, TEMP_STR) : TEMP_STR = Convert_Legacy_Units(TEMP_STR) : Call Set_List(Me.UNIT_LST_DUS, TEMP_STR)
        Input(FILENO, CALC_ITEM)
        ' Replaying the matching label click restores the underline, the output box and the
        ' pipe-button state. A value outside 0 to 2 leaves them as they were.
        Select Case CALC_ITEM
            Case 0 : Call Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1 : Call Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2 : Call Calc_Click(CALC_LBL_ID, DAT_ID)
        End Select
        LOCAL_TITLE = LineInput(FILENO)
        LOCAL_PROJECT = LineInput(FILENO)
        LOCAL_PREPARED = LineInput(FILENO)
        LOCAL_REVIEWED = LineInput(FILENO)
        ' The notes are read last, from the still-open file, by CalcNotes.Notes_IO.
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)
        FileClose(FILENO)

        On Error GoTo 0

        ' Thickness state and the stale marker are refreshed after everything is loaded, so opened
        ' values must be recalculated before CALC_DONE is set.
        Call Set_Wall_T()
        Call Clear_Form()

    End Sub

    Private Function Calculate_PPI_DR() As Short

        ' Dimension-ratio method. The thickness box holds a ratio, so only the diameters are
        ' scaled by the unit factor. It returns 1 on success and 0 after a message.
        Dim TEMP_FACT As Single
        TEMP_FACT = Calc_Fact("DUS", Me.UNIT_LST_DUS.Text, 0)

        Dim TEMP_CODE As String : TEMP_CODE = DAT_LST_OD.Text
        Dim OD As Single, DR As Single, ID As Single
        Dim ROUGH As Single, EFF As Single, SMYS As Single
        ' A table code supplies the outside diameter; otherwise the code text is read as a
        ' diameter in the display unit. The table thickness lands in DR but is replaced on the
        ' next line.
        If Find_D(TEMP_CODE, OD, DR, ID, ROUGH, EFF, SMYS) = False Then OD = CVal(TEMP_CODE) * TEMP_FACT

        DR = CVal(DAT_THICK.Text)
        ' The checks below require each input to be positive unless it is the calculated item.
        ' When the ratio is calculated, the outside diameter must also exceed the inside one. The
        ' first failure focuses its box and returns 0.
        ID = CVal(DAT_ID.Text) * TEMP_FACT

        'Perform The Calculation
        If OD <= 0.0# And CALC_ITEM <> 0 Then
            MsgBox("Unacceptable Outside Diameter Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Function
        ElseIf DR <= 0.0# And CALC_ITEM <> 1 Then
            MsgBox("Unacceptable Dimension Ratio Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Function
        ElseIf ID <= 0.0# And CALC_ITEM <> 2 Then
            MsgBox("Unacceptable Inside Diameter Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ID.Focus()
            Exit Function
        ElseIf (OD - ID) <= 0.0# And CALC_ITEM = 1 Then
            MsgBox("Unacceptable Outside Or Inside Diameter Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ID.Focus()
            Exit Function
        Else
            Select Case CALC_ITEM
                Case 0
                    ' Example: ID 10 and DR 11 give 10 / (1 - 2.12 / 11) = 10 / 0.8073, about
                    ' 12.39. A DR below 2.12 makes the divisor negative, and the result is then
                    ' clamped to 0.
                    OD = ID / (1.0# - (2.12 / DR))
                    If OD < 0.0# Then OD = 0.0#
                Case 1
                    ' Example: OD 12 and ID 10 give 2.12 / (1 - 10 / 12) = 2.12 / 0.1667, about
                    ' 12.72.
                    DR = 2.12 / (1.0! - (ID / OD))
                    If DR < 0.0# Then DR = 0.0#
                Case 2
                    ' Example: OD 12 and DR 11 give 12 × 0.8073, about 9.69.
                    ID = OD * (1.0# - (2.12 / DR))
                    If ID < 0.0# Then ID = 0.0#
                Case Else
                    MsgBox("No Item Selected For Calculation.",
                        MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Function
            End Select
            Select Case CALC_ITEM
                Case 0
                    ' Diameters are divided by the unit factor to return to the display unit,
                    ' while the ratio is shown as computed.
                    DAT_LST_OD.Text = Format(OD / TEMP_FACT, DEC(1).FORMAT_STR)
                Case 1
                    DAT_THICK.ForeColor = Set_VB_Color(Set_Calc_Color(0.0#, DR, 1))
                    DAT_THICK.Text = Format(DR, DEC(1).FORMAT_STR)
                Case 2
                    DAT_ID.ForeColor = Set_VB_Color(Set_Calc_Color(0.0#, ID, 1))
                    DAT_ID.Text = Format(ID / TEMP_FACT, DEC(1).FORMAT_STR)
            End Select
            Calculate_PPI_DR = 1
        End If

    End Function


    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged

        CALC_OK = 0
        Dim TEMP_IDX As Long : TEMP_IDX = Get_List_Itemdata(LST_METHOD)

        ' Labels follow the method. The ratio method hides the thickness unit because that box
        ' then holds a unitless ratio.
        Select Case TEMP_IDX
            Case 0
                CALC_LBL_OD.Text = "Outside Diameter:"
                CALC_LBL_THICK.Text = "Wall Thickness:"
                UNITS_THICK.Visible = True
            Case 1
                CALC_LBL_OD.Text = "Average Outside Diameter:"
                CALC_LBL_THICK.Text = "Dimension Ratio:"
                UNITS_THICK.Visible = False
                Set_Calc(DAT_THICK, 0, 0, Me.TT)
            Case 2
                CALC_LBL_OD.Text = "Average Outside Diameter:"
                CALC_LBL_THICK.Text = "Minimum Wall Thickness:"
                UNITS_THICK.Visible = True
            Case 3
                CALC_LBL_OD.Text = "Minimum Outside Diameter:"
                CALC_LBL_THICK.Text = "Maximum Wall Thickness:"
                UNITS_THICK.Visible = True
        End Select

        ' A relabel changes what the thickness box means, so its state is refreshed and the result
        ' is marked stale.
        Call Set_Wall_T()
        Call Clear_Form()

    End Sub


    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()

    End Sub

    'Select And Perform The Appropriate Calculation
    Public Sub Calculate()

        ' Item data of the chosen method; -1 means nothing usable is selected.
        Dim IDX As Short : IDX = Get_List_Itemdata(LST_METHOD)

        If IDX < 0 Then
            MsgBox("Unacceptable Calculation Method.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If

        Dim CALC_RESULT As Short

        ' Methods 0 and 3 share the plain wall-thickness formula and differ only in their labels.
        ' Each calculator returns 0 when it rejects an input.
        Select Case IDX
            Case 0, 3
                CALC_RESULT = Calculate_DT()
            Case 1
                CALC_RESULT = Calculate_PPI_DR()
            Case 2
                CALC_RESULT = Calculate_PPI_DT()
        End Select

        ' Only a successful calculation removes the stars and sets CALC_DONE for printing.
        If CALC_RESULT <> 0 Then
            CALC_DONE = 1
            CMD_CALC.Text = "Ca&lculate"
        End If
    End Sub

#Region "Printing"
    Public Sub Print_Handler(sender As Object, e As PrintPageEventArgs)

        Dim TEMP_STR As String, TEMP_BOOL As Short, TEMP_ERR As Short

        ' TEMP_BOOL is handed to every print helper. APP_CANCEL and TEMP_ERR start clear so that
        ' Do_Print_Msg reports only this run. PRINT_Y moves down by PRINT_LSPACE wherever a blank
        ' line is wanted.
        APP_CANCEL = 0 : TEMP_ERR = 0 : TEMP_BOOL = 1 : SKIP_DATE = 0
        PRINT_EVENT = e
        'Set up Error Handling
        On Error GoTo PRINTERR

        Call Calc_Line_Height(PRINT_EVENT)

        'Print The Prefix Data
        Dim TEMP_LBL_STR As String

        Call Do_Print_Title("Pipe Hydraulic Diameter Calculation", LOCAL_TITLE, TEMP_BOOL)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, TEMP_BOOL)
        Call Do_Print_Filename(FILENAME, TEMP_BOOL)

        'Print The Calculation's Main Data
        Call Do_Print_Calc_Title(0, TEMP_BOOL, "")

        'Print The Calculation Type Data
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Dim IDX As Short : IDX = Get_List_Itemdata(LST_METHOD)
        Call Do_One_Line("Calculation Method", Me.LST_METHOD.Text, TEMP_BOOL, 0)

        'Print The Given Data
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Below, the ratio method prints its thickness line without a unit. An outside diameter
        ' given as input prints through Do_Print_Pipe with the pipe code label, while a calculated
        ' one prints as a single value with its unit.
        Call Do_Print_Notes("Pipe Data...", 0, TEMP_BOOL, 0)

        'Line 1
        If IDX = 1 Then
            If CALC_ITEM <> 0 Then
                TEMP_LBL_STR = "  " & Get_Print_Lbl(CALC_LBL_OD.Text)
                Call Do_Print_Pipe(DAT_LST_OD.Text, "  Pipe Size/Type Code", TEMP_LBL_STR, UNIT_LST_DUS.Text, 0, 0, "  " & Get_Print_Lbl(CALC_LBL_OD.Text), TEMP_BOOL)
            Else
                TEMP_LBL_STR = "  " & Get_Print_Lbl(CALC_LBL_OD.Text)
                Call Do_One_Line(TEMP_LBL_STR, DAT_LST_OD.Text & " " & UNIT_LST_DUS.Text, TEMP_BOOL, 0)
            End If
            Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_THICK.Text), DAT_THICK.Text, TEMP_BOOL, 0)
            Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_ID.Text), DAT_ID.Text & " " & UNIT_LST_DUS.Text, TEMP_BOOL, 0)
        Else
            If CALC_ITEM <> 0 Then
                TEMP_LBL_STR = "  " & Get_Print_Lbl(CALC_LBL_OD.Text)
                Call Do_Print_Pipe(DAT_LST_OD.Text, "  Pipe Size/Type Code", Get_Print_Lbl(CALC_LBL_OD.Text), UNIT_LST_DUS.Text, 0, 0, "  " & Get_Print_Lbl(CALC_LBL_OD.Text), TEMP_BOOL)
            Else
                TEMP_LBL_STR = "  " & Get_Print_Lbl(CALC_LBL_OD.Text)
                Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_OD.Text), DAT_LST_OD.Text & " " & UNIT_LST_DUS.Text, TEMP_BOOL, 0)
            End If
            Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_THICK.Text), DAT_THICK.Text & " " & UNIT_LST_DUS.Text, TEMP_BOOL, 0)
            Call Do_One_Line("  " & Get_Print_Lbl(CALC_LBL_ID.Text), DAT_ID.Text & " " & UNIT_LST_DUS.Text, TEMP_BOOL, 0)
        End If

        'Print The Calculation Notes
        Call Do_Print_Notes_Title(TEMP_BOOL)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Which value was calculated is reported only while CALC_DONE shows a current result.
        If CALC_DONE <> 0 Then
            Select Case CALC_ITEM
                Case 0
                    TEMP_STR = Get_Print_Lbl(CALC_LBL_OD.Text)
                Case 1
                    TEMP_STR = Get_Print_Lbl(CALC_LBL_THICK.Text)
                Case 2
                    TEMP_STR = Get_Print_Lbl(CALC_LBL_ID.Text)
            End Select
            Call Do_Print_Notes("The " & TEMP_STR & " value was calculated.", 0, TEMP_BOOL, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Comments:", 0, TEMP_BOOL, 0)
            Call Do_Print_Notes("These calculations are only valid for circular pipe.", 0.1, TEMP_BOOL, 0)
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, TEMP_BOOL, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, TEMP_BOOL, 0)
        Select Case IDX
            Case 1, 2
                Call Do_Print_Notes("Calculation Method - Plastics Pipe Institute, Handbook of Polyethylene Pipe, Second Edition, 2008.", 0.1, TEMP_BOOL, 0)
            Case Else
                Call Do_Print_Notes("Derived. See the Calculation Reference for documentation.", 0.1, TEMP_BOOL, 0)
        End Select
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0, TEMP_BOOL, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, TEMP_BOOL, 0)

        'Print The FNCT Program Version Code
        Call Do_Print_Prgm(-TEMP_BOOL)
        Application.DoEvents()

        ' A cancel noticed during DoEvents is reported as code -2.
        If APP_CANCEL = -1 Then
            TEMP_ERR = -2
        End If
PRINTEXIT:
        ' The single page ends here on every path, including after the error handler stops.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0
        Call Set_App_Wait(0)
        Call Do_Print_Msg(TEMP_ERR)
        Exit Sub

PRINTERR: 'Error Handler
        ' Cancel in the error box stops printing with code -3; any other answer retries the
        ' failing statement through Resume.
        If MsgBox("Unknown Print Error.", MsgBoxStyle.OkCancel Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            TEMP_ERR = -3
            Resume PRINTEXIT
        End If
        Resume

    End Sub
#End Region


    Private Function Calculate_DT() As Short

        ' Plain wall-thickness method used for the customary and conservative choices. It returns
        ' 1 on success and 0 after a message.
        Dim TEMP_FACT As Single
        TEMP_FACT = Calc_Fact("DUS", Me.UNIT_LST_DUS.Text, 0)

        Dim TEMP_CODE As String : TEMP_CODE = DAT_LST_OD.Text

        'GET THE DIMENSION DATA
        Dim DEVICE_OD As Single, DEVICE_WT As Single, DEVICE_ID As Single, DEVICE_ROUGH As Single
        Dim DEVICE_EFF As Single, DEVICE_SMYS As Single
        ' For a table code, outside diameter and wall come from Find_D unscaled, and the typed
        ' thickness is ignored. Otherwise both are read from the boxes and multiplied by the unit
        ' factor.
        If Find_D(TEMP_CODE, DEVICE_OD, DEVICE_WT, DEVICE_ID, DEVICE_ROUGH, DEVICE_EFF, DEVICE_SMYS) = False Then
            DEVICE_OD = CVal(TEMP_CODE) * TEMP_FACT
            DEVICE_WT = CVal(DAT_THICK.Text) * TEMP_FACT
        End If
        ' Inside diameter always comes from its box. The same positive-value and OD-above-ID
        ' checks as the other methods follow.
        DEVICE_ID = CVal(DAT_ID.Text) * TEMP_FACT


        'Check The Values
        If DEVICE_OD <= 0.0# And CALC_ITEM <> 0 Then
            MsgBox("Unacceptable Outside Diameter Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Function
        ElseIf DEVICE_WT <= 0.0# And CALC_ITEM <> 1 Then
            MsgBox("Unacceptable Wall Thickness Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Function
        ElseIf DEVICE_ID <= 0.0# And CALC_ITEM <> 2 Then
            MsgBox("Unacceptable Inside Diameter Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ID.Focus()
            Exit Function
        ElseIf (DEVICE_OD - DEVICE_ID) <= 0.0# And CALC_ITEM = 1 Then
            MsgBox("Unacceptable Outside Or Inside Diameter Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ID.Focus()
            Exit Function
        Else
            Select Case CALC_ITEM
                Case 0
                    ' Example: ID 4.0 and wall 0.25 give an OD of 4.0 + 0.5 = 4.5, and OD 4.5 with
                    ' ID 4.0 gives a wall of 0.25. A negative wall or inside diameter is clamped
                    ' to 0.
                    DEVICE_OD = DEVICE_ID + (2.0! * DEVICE_WT)
                Case 1
                    DEVICE_WT = (DEVICE_OD - DEVICE_ID) / 2.0!
                    If DEVICE_WT < 0.0# Then DEVICE_WT = 0.0#
                Case 2
                    DEVICE_ID = DEVICE_OD - (2.0! * DEVICE_WT)
                    If DEVICE_ID < 0.0# Then DEVICE_ID = 0.0#
                Case Else
                    MsgBox("No Item Selected For Calculation.",
                        MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Function
            End Select
            Select Case CALC_ITEM
                Case 0
                    DAT_LST_OD.Text = Format(DEVICE_OD / TEMP_FACT, DEC(1).FORMAT_STR)
                Case 1
                    ' Set_Calc_Color picks the box colour by checking the result against 0.
                    DAT_THICK.ForeColor = Set_VB_Color(Set_Calc_Color(0.0#, DEVICE_WT, 1))
                    DAT_THICK.Text = Format(DEVICE_WT / TEMP_FACT, DEC(1).FORMAT_STR)
                Case 2
                    DAT_ID.ForeColor = Set_VB_Color(Set_Calc_Color(0.0#, DEVICE_ID, 1))
                    DAT_ID.Text = Format(DEVICE_ID / TEMP_FACT, DEC(1).FORMAT_STR)
            End Select
            Calculate_DT = 1
        End If

    End Function


    'Clear The Form Data To Prepare For The Next Problem
    Public Sub Clear_All()
        ' Resets the inputs, notes and file name, then makes inside diameter the calculated item
        ' through its label handler. The method and unit choices are kept.
        CALC_OK = 0
        Me.DAT_LST_OD.Text = ""
        Me.DAT_THICK.Text = ""
        Me.DAT_ID.Text = ""
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        Clear_Form()
        Call CALC_LBL_ID_Click(CALC_LBL_ID, New System.EventArgs())
        FILENAME = "" : Me.Text = "Pipe Hydraulic Diameter..."
    End Sub

    Private Function Calculate_PPI_DT() As Short


        ' Plastics wall-thickness method. It makes the same checks as Calculate_DT but uses 2.12
        ' times the wall in place of twice the wall.
        Dim TEMP_FACT As Single
        TEMP_FACT = Calc_Fact("DUS", Me.UNIT_LST_DUS.Text, 0)

        Dim TEMP_CODE As String : TEMP_CODE = DAT_LST_OD.Text

        'GET THE DIMENSION DATA
        Dim OD As Single, DT As Single, ID As Single
        Dim ROUGH As Single, EFF As Single, SMYS As Single
        ' Only the outside diameter comes from the table. The table thickness is overwritten by
        ' the typed one, scaled by the unit factor.
        If Find_D(TEMP_CODE, OD, DT, ID, ROUGH, EFF, SMYS) = False Then OD = CVal(TEMP_CODE) * TEMP_FACT
        DT = CVal(DAT_THICK.Text) * TEMP_FACT
        ID = CVal(DAT_ID.Text) * TEMP_FACT

        'Check The Values
        If OD <= 0.0# And CALC_ITEM <> 0 Then
            MsgBox("Unacceptable Outside Diameter Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Function
        ElseIf DT <= 0.0# And CALC_ITEM <> 1 Then
            MsgBox("Unacceptable Wall Thickness Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Function
        ElseIf ID <= 0.0# And CALC_ITEM <> 2 Then
            MsgBox("Unacceptable Inside Diameter Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ID.Focus()
            Exit Function
        ElseIf (OD - ID) <= 0.0# And CALC_ITEM = 1 Then
            MsgBox("Unacceptable Outside Or Inside Diameter Value.",
                MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_ID.Focus()
            Exit Function
        Else
            Select Case CALC_ITEM
                Case 0
                    ' Example: ID 4.0 and wall 0.25 give an OD of 4.0 + 0.53 = 4.53, and OD 4.5
                    ' with ID 4.0 gives a wall of 0.5 / 2.12, about 0.236.
                    OD = ID + (2.12 * DT)
                Case 1
                    DT = (OD - ID) / 2.12
                    If DT < 0.0# Then DT = 0.0#
                Case 2
                    ID = OD - (2.12 * DT)
                    If ID < 0.0# Then ID = 0.0#
                Case Else
                    MsgBox("No Item Selected For Calculation.",
                        MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Function
            End Select
            Select Case CALC_ITEM
                Case 0
                    DAT_LST_OD.Text = Format(OD / TEMP_FACT, DEC(1).FORMAT_STR)
                Case 1
                    DAT_THICK.ForeColor = Set_VB_Color(Set_Calc_Color(0.0#, DT, 1))
                    DAT_THICK.Text = Format(DT / TEMP_FACT, DEC(1).FORMAT_STR)
                Case 2
                    DAT_ID.ForeColor = Set_VB_Color(Set_Calc_Color(0.0#, ID, 1))
                    DAT_ID.Text = Format(ID / TEMP_FACT, DEC(1).FORMAT_STR)
            End Select
            Calculate_PPI_DT = 1
        End If

    End Function


    'Check To See If The Data Is Ready To Perform A Calculation
    Public Sub CK_Calc()

        ' Enter and pipe selections recalculate only after Calculate has been clicked once; before
        ' that they just mark the result stale.
        If CALC_OK <> 0 Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub

    'Set The Selected Calculation Item
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)

        'Set The Label Fonts And Tips
        Call Set_Font_Underline(CALC_LBL_OD, 0)
        ' Every label's underline and tip are cleared, then every box's state, so exactly one item
        ' is marked once the chosen one is set below.
        Call Set_Font_Underline(CALC_LBL_THICK, 0)
        Call Set_Font_Underline(CALC_LBL_ID, 0)

        Call Set_Calc_Tip_(CALC_LBL_OD, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_THICK, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_ID, 0, TT)

        'Set The Data Boxes
        Call Set_Calc(DAT_LST_OD, 0, 0, Me.TT)
        Call Set_Calc(DAT_THICK, 0, 0, Me.TT)
        Call Set_Calc(DAT_ID, 0, 0, Me.TT)


        'Find The Calculation Item
        CALC_ITEM = CShort(LBL.Tag)
        ' CALC_ITEM now holds the label's Tag, 0 to 2. The chosen label is underlined and its box
        ' is set as the output.
        Call Set_Font_Underline(LBL, 1)
        Call Set_Calc_Tip_(LBL, 1, TT)
        Call Set_Calc(DAT, 1, 0, Me.TT)
        ' The pipe selector and info buttons work on the code in the outside-diameter box, so they
        ' are disabled while that box is the output.
        If CALC_ITEM <> 0 Then
            CMD_SEL_PIPE.Enabled = True
            CMD_INFO.Enabled = True
        Else
            CMD_SEL_PIPE.Enabled = False
            CMD_INFO.Enabled = False
        End If

        ' Thickness state depends on the new CALC_ITEM, so it is refreshed before the result is
        ' marked stale.
        Call Set_Wall_T()
        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        ' Both unit labels follow the chosen unit, and the thickness state is refreshed for the
        ' new unit.
        UNITS_THICK.Text = UNIT_LST_DUS.Text
        UNITS_ID.Text = UNIT_LST_DUS.Text

        Call Set_Wall_T()
        Call Clear_Form()

    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Enter Then CK_Calc()
    End Sub


    Public Sub Get_GC60(ByRef DATAFILE As String)

        ' Reads the current layout written by Save_Data, field for field. Errors are ignored, so
        ' fields after a damaged one keep their earlier values.
        Dim TEMP_STR As String : TEMP_STR = ""

        On Error Resume Next

        'INITIALIZE VARIABLES
        CALC_OK = 0

        Dim FILENO As Short : FILENO = FreeFile()
        FileOpen(FILENO, DATAFILE, OpenMode.Input)

        ' File_Router has already used the version tag, so this line and the program-version line
        ' are skipped.
        Input(FILENO, TEMP_STR)
        TEMP_STR = LineInput(FILENO)

        Dim TEMP_WT As Single

        'Place The Values
        Input(FILENO, TEMP_WT) : Me.DAT_THICK.Text = Format(TEMP_WT, "0.##########")
        Input(FILENO, TEMP_WT) : Me.DAT_ID.Text = Format(TEMP_WT, "0.##########")

        Dim LIST_IDX As Short
        Input(FILENO, TEMP_STR) : Call Set_List(Me.LST_METHOD, TEMP_STR)
        LIST_IDX = Get_List_Itemdata(LST_METHOD)
        Input(FILENO, TEMP_STR) : Me.DAT_LST_OD.Text = TEMP_STR
        Input(FILENO, TEMP_STR) : Call Set_List(Me.UNIT_LST_DUS, TEMP_STR)
        ' Replaying the matching label click restores the calculated-item display.
        Input(FILENO, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0 : Call Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1 : Call Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2 : Call Calc_Click(CALC_LBL_ID, DAT_ID)
        End Select
        LOCAL_TITLE = LineInput(FILENO)
        LOCAL_PROJECT = LineInput(FILENO)
        LOCAL_PREPARED = LineInput(FILENO)
        LOCAL_REVIEWED = LineInput(FILENO)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENO)
        FileClose(FILENO)

        On Error GoTo 0

        Call Set_Wall_T()
        Call Clear_Form()

    End Sub


    Public Sub Set_Wall_T()

        Dim LIST_IDX As Short : LIST_IDX = Get_List_Itemdata(LST_METHOD)

        ' With thickness as the output nothing changes, and with outside diameter as the output
        ' the thickness box becomes plain input. Otherwise, except under the ratio method,
        ' Set_Dat_Lst_OD receives the pipe code, the unit and the thickness box.
        Select Case CALC_ITEM
            Case 1
            Case 0
                Set_Calc(DAT_THICK, 0, 0, Me.TT)
            Case Else
                If LIST_IDX = 1 Then Exit Sub

                Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
        End Select

    End Sub

    Private Sub CalcPId_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LST_METHOD.Focus()
    End Sub

    Private Sub DAT_LST_OD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
        ' Choosing a pipe from the list refreshes the thickness state, then recalculates if
        ' CALC_OK is set.
        Call Set_Wall_T()
        Call CK_Calc()
    End Sub

    Public Function File_Router(filename As String, ver_str As String) As Short
        'routine to handle different file versions
        'use ver string to support old and new file versions

        'initialize the routine
        File_Router = 0

        ' Returns 1 after loading a known version, 0 when the version string is "CANCEL", and -1
        ' for anything else.
        Select Case ver_str
            Case VER_NO
                Call Get_GC60(filename)
                File_Router = 1
            Case "GC50_PID" '5.0
                Call Get_GC50(filename)
                File_Router = 1
            Case "CANCEL"

            Case Else
                File_Router = -1
        End Select


    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A second instance of this form is created and filled from this one by
        ' Open_Duplicate_Form.
        Dim newform As New CalcPId 'open a new instance of this calculation
        Open_Duplicate_Form(Me, newform) 'load it up
    End Sub
End Class
