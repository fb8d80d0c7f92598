Partial Friend Class CalcBendStress
    Inherits System.Windows.Forms.Form
    'LOCAL VARIABLES TO HOLD FORM ELEMENTS THAT ARE USED TO GET VALUES

    'LOCAL FORM NOTES VARIABLE

    'HOLDS CALCULATION TITLE

    'FAILSAFE THAT PRINTS ERROR MESSAGE IF CALCULATION FAILS

    'VARIABLES TO HOLD THE TITLE BLOCK

    'LOCAL USER DEFINDED NUMBER VARIABLES
    'USED TO DETERMINE IF ANY HAVE BEEN CHANGED AND WHAT 0 DEFAULT IS USED

    'VARIABLE TO HOLD INI DRIVE AND PATH

    '-*** FOLLOWING VARIABLES CAN CHANGE OR MUST BE CHECKED FOR EACH NEW PROGRAM ***-
    'PROGRAM VERSION NUMBER

    'PROGRAM FORM CAPTION

    'CONST OF PROGRAM FILE EXTENSION
    'USER ADDED CODE
    'END USER ADDED CODE
    '-*** OR ADDITIONAL VARIABLES CAN BE INSERTED BELOW HERE ***-
    '(ENTER YOUR CODE BELOW)
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)

        ' The label's Tag picks the group. Tags 2 to 4 and 10 set CALC_ITEM, tags 9 and 11 set
        ' CALC_ITEM_2, and bending stress (10) belongs to the second group whenever CALC_ITEM_2 is
        ' 10. Each branch first clears the underline, tip and select state on every label in its
        ' group, then marks the clicked one. That way only one item per group is highlighted. Any
        ' other tag changes no highlighting but still moves focus and clears results.
        Dim NO As Short

        'CAPTURE CSI TO MOVE FOCUS TO CORRECT TEXT BOX WHEN CALCULATE IS SELECTED
        NO = CShort(LBL.Tag)

        Select Case NO
            Case 2 To 4, 10
                'CLEAR UNDERLINE AND SET SELECT FOR ALL BEFORE HIGHLIGHTING SELECTION
                Set_Font_Underline(CALC_LBL_L, 0)
                Set_Font_Underline(CALC_LBL_LOAD, 0)
                Set_Font_Underline(CALC_LBL_PTLD, 0)
                Set_Calc_Tip_(CALC_LBL_L, 0, TT)
                Set_Calc_Tip_(CALC_LBL_LOAD, 0, TT)
                Set_Calc_Tip_(CALC_LBL_PTLD, 0, TT)
                Set_Calc(DAT_L, 0, 0, TT)
                Set_Calc(DAT_LOAD, 0, 0, TT)
                Set_Calc(DAT_PTLD, 0, 0, TT)
                ' When the second group owns bending stress, its highlight is left alone so the
                ' first group cannot unmark it.
                If CALC_ITEM_2 <> 10 Then
                    Set_Font_Underline(CALC_LBL_BSTRESS, 0)
                    Set_Calc_Tip_(CALC_LBL_BSTRESS, 0, TT)
                    Set_Calc(DAT_BSTRESS, 0, 0, TT)
                End If
                CALC_ITEM = NO
                Set_Font_Underline(LBL, 1)
                Set_Calc_Tip_(LBL, 1, TT)
                Set_Calc(DAT, 1, 0, TT)
            Case 9, 11
                'CLEAR UNDERLINE AND SET SELECT FOR ALL BEFORE HIGHLIGHTING SELECTION
                Set_Font_Underline(CALC_LBL_PSMYS, 0)
                Set_Font_Underline(CALC_LBL_SMYS, 0)
                Set_Calc_Tip_(CALC_LBL_SMYS, 0, TT)
                Set_Calc_Tip_(CALC_LBL_PSMYS, 0, TT)
                Set_Calc(DAT_SMYS, 0, 3, TT)
                Set_Calc(DAT_PSMYS, 0, 0, TT)
                'SET CALC IF NOT SELECT ALREADY
                If NO <> CALC_ITEM_2 Then
                    CALC_ITEM_2 = NO
                    If CALC_ITEM <> 10 Then
                        Set_Font_Underline(CALC_LBL_BSTRESS, 0)
                        Set_Calc_Tip_(CALC_LBL_BSTRESS, 0, TT)
                        Set_Calc(DAT_BSTRESS, 0, 0, TT)
                    End If
                    ' The SMYS select button is disabled only while item 9 is the second unknown.
                    If CALC_ITEM_2 <> 9 Then
                        CMD_SEL_SMYS.Enabled = True
                    Else
                        CMD_SEL_SMYS.Enabled = False
                    End If
                    Set_Font_Underline(LBL, 1)
                    Set_Calc_Tip_(LBL, 1, TT)
                    Set_Calc(DAT, 1, 0, TT)
                    ' The stress label colour set here is restored to &H80000012 in the toggle-off
                    ' branch, so the colour follows whether CALC_ITEM_2 holds 9 or 11 rather than
                    ' 10.
                    CALC_LBL_BSTRESS.ForeColor = Set_VB_Color(&HFFS)
                Else
                    ' Example: CALC_ITEM is 3 and CALC_ITEM_2 is 11. Clicking the label tagged 11
                    ' again sets CALC_ITEM_2 to 10, and since CALC_ITEM is not 10, bending stress
                    ' is highlighted as the second unknown.
                    CALC_ITEM_2 = 10
                    Set_Font_Underline(CALC_LBL_BSTRESS, 0)
                    CALC_LBL_BSTRESS.ForeColor = Set_VB_Color(&H80000012)
                    If CALC_ITEM <> 10 Then
                        Set_Calc_Tip_(CALC_LBL_BSTRESS, 1, TT)
                        Set_Calc(DAT_BSTRESS, 1, 0, TT)
                    Else 'SWITCH BACK TO CALC LENGTH
                        ' If the first group was already on bending stress, both groups would
                        ' target the same box, so the first group falls back to length, tag 2.
                        ' Example: CALC_ITEM is 10 and CALC_ITEM_2 is 9. Clicking 9 again leaves
                        ' CALC_ITEM_2 at 10 and CALC_ITEM at 2.
                        CALC_ITEM = 2
                        Set_Font_Underline(CALC_LBL_L, 1)
                        Set_Calc_Tip_(CALC_LBL_L, 1, TT)
                        Set_Calc(DAT_L, 1, 0, TT)
                    End If
                End If
        End Select

        'MOVE ON FROM SELECTION TEXT BOX IF IT HAS FOCUS
        If DAT.Focused Then _
    Me.SelectNextControl(DAT, True, True, True, True)

        'CLEAR OLD CALC RESULTS
        Clear_Form()

    End Sub
    Public Sub CALC_LBL_BSTRESS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_BSTRESS.Click

        ' While the second group uses bending stress, clicking its label is ignored. It can only
        ' be released by clicking the selected tag 9 or 11 label again.
        If CALC_ITEM_2 <> 10 Then Calc_Click(CALC_LBL_BSTRESS, DAT_BSTRESS)

    End Sub
    Private Sub CALC_LBL_L_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_L.Click

        Calc_Click(CALC_LBL_L, DAT_L)

    End Sub
    Private Sub CALC_LBL_PSMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PSMYS.Click

        Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS)

    End Sub
    Private Sub CALC_LBL_PTLD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PTLD.Click

        Calc_Click(CALC_LBL_PTLD, DAT_PTLD)

    End Sub
    Private Sub CALC_LBL_SMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_SMYS.Click

        Calc_Click(CALC_LBL_SMYS, DAT_SMYS)

    End Sub
    Private Sub CALC_LBL_LOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_LOAD.Click

        Calc_Click(CALC_LBL_LOAD, DAT_LOAD)

    End Sub
    ''' <summary>
    ''' Clear_Form runs before CALC_OK is set to 1, so old answers are gone before Calculate fills
    ''' in the new ones.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click

        'CLEAR OLD ANSWERS
        Clear_Form()

        'SET FAIL SAFE
        CALC_OK = 1

        'CALC ANSWER
        Calculate()

    End Sub
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click

        'RESET BEND OPEN VARIABLE IF OPENED FOR WALL THICKNESS DATA
        If CMD_CLOSE.Text = "&Apply..." Then BEND_OPEN = 0

        'MAKE SURE SAVE DOES NOT OCCUR WHEN DEACTIVATED EVENT CALLED ON EXIT
        CANCEL_OK = 1

        ' Close raises FormClosed, which sees CANCEL_OK = 1 and skips the auto-save, while
        ' Save_Form still runs.
        Me.Close()


    End Sub
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

        Clear_All()

    End Sub
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        ' Only asks when a file name exists and CHANGED is nonzero. A Cancel result returns
        ' without closing.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "LantaNia Message...")
                Case MsgBoxResult.Cancel 'DO NOT STORE DATA OR CLOSE FORM
                    'STAY IN FORM
                    Exit Sub
                Case MsgBoxResult.Yes 'STORE DATA AND CLOSE FORM
                    Save_Data(FILENAME)
                Case Else  'DO NOT STORE DATA IF NO OR CLOSE UNCHANGED FORM
                    'DO NOTHING
            End Select
        End If


        'SAVE NEW VALUES IF APPLY USED
        If CMD_CLOSE.Text = "&Apply..." Then
            ' Apply mode: the shown bending stress is multiplied by Calc_Fact for its "PUS" unit
            ' name and stored in DESIGN_P, and BEND_OPEN returns to 0 as in Cancel.
            DESIGN_P = CVal(DAT_BSTRESS.Text) * Calc_Fact("PUS", UNITS_BSTRESS.Text, 0)
            BEND_OPEN = 0
        End If

        ' CANCEL_OK is left at 0 so FormClosed auto-saves the inputs.
        CANCEL_OK = 0

        Me.Close()

    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

        ' Help is looked up by the form's Name.
        Show_Help_PDF(Me.Name)

    End Sub
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

        ' The title block and notes exist only in these locals, and they are handed to Show_Notes
        ' together.
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

    End Sub
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        ' Get_File returns True only when a file was loaded. The fail-safe is then reset and old
        ' results are cleared, since they no longer match the loaded inputs.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            'CLEAR FORM
            Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If

    End Sub
    Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click

        Dim q As Short

        'GET PIPE GROUP
        q = Get_Pipe_Idx(DAT_LST_OD.Text)

        ' Get_Pipe_Idx returns -1 when the size code has no pipe group, so the details window
        ' opens only for a known group.
        If q <> -1 Then
            Show_Device(0, 0, q, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "LantaNia Warning...")
        End If

    End Sub
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        ' SetPrint reports a cancel through the shared APP_CANCEL flag, which is checked right
        ' after the dialog closes.
        SetPrint.ShowDialog()

        'EXIT SUB IF CANCELLED
        If APP_CANCEL <> 0 Then Exit Sub

        'PRINT DATA
        Print_Calc(Me)

    End Sub
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

        Dim ANS As String

        'FIRST GET NAME
        ANS = File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1)

        ' File_IO returns "CANCEL" when no name was chosen. Otherwise the data is written to
        ' FILENAME and the title updated.
        If ANS <> "CANCEL" Then
            Save_Data(FILENAME)
            CHANGED = 0
            'CHANGE FORM TITLE
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If

    End Sub
    Private Sub CMD_SEL_DEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_DEN.Click

        ' SelectData is driven through the SET_SELECT_ globals. The current value and unit go in,
        ' and the style number picks the list. On return, the chosen value and unit are read back.
        ' The MOE and SMYS buttons follow the same pattern with styles 3 and 2.
        SET_SELECT_VAL = DAT_DEN.Text
        SET_SELECT_UNIT = UNIT_LST_DENUS.Text
        SET_SELECT_STYLE = 5 'DENSITY
        SelectData.ShowDialog()

        'EXIT IF CANCEL IS PRESSED
        If APP_CANCEL <> 0 Then Exit Sub

        ' Written back only when APP_CANCEL is 0, and CK_Calc then decides whether to recalculate.
        DAT_DEN.Text = SET_SELECT_VAL
        Set_List(UNIT_LST_DENUS, SET_SELECT_UNIT)

        'CHECK FOR AUTO CALC
        CK_Calc()

    End Sub
    Private Sub CMD_SEL_MOD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_MOD.Click

        SET_SELECT_VAL = DAT_MOD.Text
        SET_SELECT_UNIT = UNIT_LST_MUS.Text
        SET_SELECT_STYLE = 3 'MOE
        SelectData.ShowDialog()

        'EXIT IF CANCEL IS PRESSED
        If APP_CANCEL <> 0 Then Exit Sub

        DAT_MOD.Text = SET_SELECT_VAL
        Set_List(UNIT_LST_MUS, SET_SELECT_UNIT)

        'CHECK FOR AUTO CALC
        CK_Calc()

    End Sub
    Private Sub CMD_SEL_SMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_SMYS.Click

        SET_SELECT_VAL = DAT_SMYS.Text
        SET_SELECT_UNIT = UNIT_LST_SUS.Text
        SET_SELECT_STYLE = 2 'SMYS
        SelectData.ShowDialog()

        'EXIT IF CANCEL IS PRESSED
        If APP_CANCEL <> 0 Then Exit Sub

        DAT_SMYS.Text = SET_SELECT_VAL
        Set_List(UNIT_LST_SUS, SET_SELECT_UNIT)

        'CHECK FOR AUTO CALC
        CK_Calc()

    End Sub
    Private Sub Form_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LOC.Enter, DAT_PTLD.Enter, DAT_LOAD.Enter, DAT_SMYS.Enter, DAT_MOD.Enter, DAT_PSMYS.Enter, DAT_BSTRESS.Enter, DAT_DEN.Enter, DAT_THICK.Enter, DAT_L.Enter

        'Set focus and highlight text
        Form_Got_Focus(eventSender)

    End Sub
    ''' <summary>
    ''' Form_Key_Press_Clear returns 13, the Enter key code, when Enter was pressed. Only then is
    ''' CK_Calc called, so other keys never start a calculation.
    ''' </summary>
    Private Sub Form_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_MAXUS.KeyPress, DAT_LST_ENDB.KeyPress, DAT_LST_ENDA.KeyPress, DAT_LOC.KeyPress, UNIT_LST_WTLUS.KeyPress, DAT_PTLD.KeyPress, DAT_LOAD.KeyPress, DAT_SMYS.KeyPress, DAT_MOD.KeyPress, UNIT_LST_MUS.KeyPress, DAT_PSMYS.KeyPress, UNIT_LST_SUS.KeyPress, DAT_BSTRESS.KeyPress, DAT_DEN.KeyPress, UNIT_LST_DENUS.KeyPress, DAT_THICK.KeyPress, UNIT_LST_DUS.KeyPress, DAT_LST_OD.KeyPress, DAT_L.KeyPress, UNIT_LST_LUS.KeyPress, LST_CONTENT.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            'VERIFY DATA BEFORE CALC
            CK_Calc()
        End If

    End Sub
    ''' <summary>
    ''' Both restraint lists share this handler. A new end condition drops the fail-safe and clears
    ''' results, so moments and reactions for the old restraints are not left on screen.
    ''' </summary>
    Private Sub DAT_LST_ENDA_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_ENDB.SelectedIndexChanged, DAT_LST_ENDA.SelectedIndexChanged

        'CLEAR OLD CALC RESULTS
        CALC_OK = 0

        Clear_Form()

    End Sub
    Private Sub DAT_LST_OD_SelectedIndexChanged_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim D, T, DI, R, E, SMYS As Single

        If Find_D(DAT_LST_OD.Text, D, T, DI, R, E, SMYS) = True Then
            DAT_THICK.Text = Format(T / Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), DEC(1).FORMAT_STR)
        End If

        'SET DEFAULT WALL THICKNESS
        Set_Wall_T()

        'CLEAR OLD CALC RESULTS
        Clear_Form()

    End Sub
    ''' <summary>
    ''' The size list also runs the shared key handler above. Here, any key other than Enter calls
    ''' Set_Calc on the wall thickness box with both flags 0.
    ''' </summary>
    Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress

        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
            'VERIFY DATA BEFORE CALC
            CK_Calc()
        Else
            Set_Calc(DAT_THICK, 0, 0, TT)
        End If

    End Sub
    ''' <summary>
    ''' Copies this form's inputs into SHARED_PIPE_DATA each time the form loses activation, so
    ''' another form can load them. It is skipped after Cancel and when PREF(2) is 0. Values and
    ''' unit names are copied as text, FORMNO marks the source, and Clear_Share runs before
    ''' any field is written.
    ''' </summary>
    Private Sub CalcBendStress_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

        'SHARE ANY CHANGES IN CASE LOAD BUTTON IS CLICKED
        If CANCEL_OK <> 0 Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)
        With SHARED_PIPE_DATA
            .CODE = DAT_LST_OD.Text
            .THICK = DAT_THICK.Text
            .DUS = UNIT_LST_DUS.Text
            .L = DAT_L.Text
            .LUS = UNIT_LST_LUS.Text
            .MOE = DAT_MOD.Text
            .MUS = UNIT_LST_MUS.Text
            .SMYS = DAT_SMYS.Text
            .SUS = UNIT_LST_SUS.Text
            .PSMYS = DAT_PSMYS.Text
            .MTRL_WT = DAT_DEN.Text
            .MTRL_WT_US = UNIT_LST_DENUS.Text
        End With

    End Sub
    Private Sub CalcBendStress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' CALC_OK and CALC_DONE start at 0, and the calculate button caption is marked with
        ' asterisks.
        CALC_OK = 0

        'SET FORM LOADING VARIABLE VALUE - FOR USE IN CK_CALC() SUB
        FORM_LOADING = 1

        'SET CALC FALSE
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

        ' Place_Form runs before APPFORM(FORMNO).STYLE is set, and lists and decimal formats are all
        ' set up before Form_Initialize reads the ini settings.
        Place_Form(Me, FORMNO, 0.5F, 0.5F, 1, 0)
        Enable_Help_CMD(Me.Name, CMD_HELP)

        'IMPORTANT: SET FORM PROPERTY SO CALC HEIGHT IS MAINTAINED ON SMALLER SCREEN RESOLUTION - 600 X 800
        APPFORM(FORMNO).STYLE = 1


        'ADD ALL ENTRIES TO THE CLOCULATION LISTS
        'PIPE OD LIST
        Make_List_Prop(DAT_LST_OD, "PIPE", -1)
        'PIPE DIAMETER UNITS
        Make_List_Units(UNIT_LST_DUS, "DUS", -1)
        'PIPE LENGTH UNITS
        Make_List_Units(UNIT_LST_LUS, "LUS", -1)
        'PIPE WEIGHT PER UNIT LENGTH
        Make_List_Units(UNIT_LST_WTLUS, "WT/LUS", -1)
        'PIPE MATERIAL MODULUS OF ELASTICITY
        Make_List_Units(UNIT_LST_MUS, "PUS", -1)
        'SMYS
        Make_List_Units(UNIT_LST_SUS, "PUS", -1)
        'DENSITY UNITS
        Make_List_Units(UNIT_LST_DENUS, "DENSITY_WT", -1)
        'MAXIMUM DEFLECTION UNITS
        Make_List_Units(UNIT_LST_MAXUS, "DUS", -1)

        'END A RESTRAINTS
        With DAT_LST_ENDA
            ' Item values 0, 1 and 2 are the restraint codes, and the end B list below repeats
            ' them in the same order.
            .Items.Add(New LISTITEM("Fixed - Anchored With No Movement", 0))
            .Items.Add(New LISTITEM("Free - No Restraint", 1))
            .Items.Add(New LISTITEM("Pinned - No Movement With Rotation", 2))
        End With
        'END B RESTRAINTS
        With DAT_LST_ENDB
            .Items.Add(New LISTITEM("Fixed - Anchored With No Movement", 0))
            .Items.Add(New LISTITEM("Free - No Restraint", 1))
            .Items.Add(New LISTITEM("Pinned - No Movement With Rotation", 2))
        End With
        'CONTENTS LIST
        With LST_CONTENT
            ' The contents choice carries value 0 for gas and 1 for water.
            .Items.Add(New LISTITEM("Gas", 0))
            .Items.Add(New LISTITEM("Water", 1))
        End With

        '*SET DECIMAL PLACES FOR FORM*
        'DISPLACEMENT AND DEFLECTION
        DEC(33).FORMAT_STR = Set_Dec(0)
        'FORCE AND MOMENT
        DEC(50).FORMAT_STR = Set_Dec(1)
        'PIPE SIZING NUMBERS
        DEC(35).FORMAT_STR = Set_Dec(2)

        '*GET INI SETTINGS*
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' All nine output boxes get the same back colour.
        DAT_MA.BackColor = Set_VB_Color(&H80FFFF)
        DAT_MAXDEF.BackColor = Set_VB_Color(&H80FFFF)
        DAT_MAXMOM.BackColor = Set_VB_Color(&H80FFFF)
        DAT_MAXS.BackColor = Set_VB_Color(&H80FFFF)
        DAT_MB.BackColor = Set_VB_Color(&H80FFFF)
        DAT_PIPEWT.BackColor = Set_VB_Color(&H80FFFF)
        DAT_RA.BackColor = Set_VB_Color(&H80FFFF)
        DAT_RB.BackColor = Set_VB_Color(&H80FFFF)
        DAT_CONTWT.BackColor = Set_VB_Color(&H80FFFF)

        '*SET FIRST PAINT*
        FIRST_PAINT = True

        ' Cleared last, so CK_Calc sees the loading flag only while lists and ini values are being
        ' set.
        FORM_LOADING = 0

    End Sub
    Private Sub CalcBendStress_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        Dim D As Single

        If FIRST_PAINT Then
            'CHECK FOR SHARED DATA
            If PREF(PREF_IDX_SHARE_DATA) Then

                ' Ck_Shared_Form(FORMNO) returns 0 when there is nothing to take, and 2 to copy the
                ' whole shared form through Set_Shared_Form. Any other value means pipe data is
                ' taken field by field, each only when its shared text is not empty.
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Set_Shared_Form(Me)
                    Case Else
                        With SHARED_PIPE_DATA
                            'SET DIAMETER
                            If MakeStr(.CODE) <> "" Then
                                ' A code that Find_D recognises is selected from the list. An
                                ' unknown code is typed in as text together with its shared wall
                                ' thickness.
                                If Find_D(.CODE, D, D, D, D, 0, 0) = True Then
                                    Set_List(DAT_LST_OD, .CODE)
                                Else
                                    DAT_LST_OD.Text = .CODE
                                    DAT_THICK.Text = .THICK
                                End If
                                Set_List(UNIT_LST_DUS, .DUS)
                                ' The unit-change handlers are called directly after Set_List, so
                                ' whatever they do for a new unit also runs for shared units.
                                ' Length and SMYS do the same below, while modulus and density
                                ' units are set without it.
                                UNIT_LST_DUS_SelectedIndexChanged(UNIT_LST_DUS, New System.EventArgs())
                            End If
                            'SET LENGTH
                            If .L <> "" Then
                                DAT_L.Text = .L
                                Set_List(UNIT_LST_LUS, .LUS)
                                UNIT_LST_LUS_SelectedIndexChanged(UNIT_LST_LUS, New System.EventArgs())
                            End If
                            'SET MODULUS
                            If .MOE <> "" Then
                                DAT_MOD.Text = .MOE
                                Set_List(UNIT_LST_MUS, .MUS)
                            End If
                            'SET SMYS
                            If .SMYS <> "" Then
                                DAT_SMYS.Text = .SMYS
                                Set_List(UNIT_LST_SUS, .SUS)
                                UNIT_LST_SUS_SelectedIndexChanged(UNIT_LST_SUS, New System.EventArgs())
                            End If
                            'SET PERCENT SMYS
                            If .PSMYS <> "" Then
                                DAT_PSMYS.Text = .PSMYS
                            End If
                            If .MTRL_WT <> "" Then
                                DAT_DEN.Text = .MTRL_WT
                                Set_List(UNIT_LST_DENUS, .MTRL_WT_US)
                            End If
                        End With
                End Select
            End If 'SHARED

            '*SET FIRST PAINT FALSE*
            FIRST_PAINT = False

            ' CHANGED goes back to 0 on the first paint only (and after opening or saving a file).
            CHANGED = 0
        End If

    End Sub
    Private Sub CalcBendStress_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim SAVE_FILE As String

        'AUTO SAVE DATA UNLESS USER CANCEL OR ERROR...FILE NAME BASED ON FORMS EXE NAME...SAVED IN INI_DATA PATH SET IN GLOBAL DECLARATION AND DEFINED IN GLOBAL FORM LOAD ROUTINE
        If CANCEL_OK = 0 Then
            ' The auto-save file is FRM_INI_PATH plus the form Name plus ".ini", written only when
            ' CANCEL_OK is 0. Save_Form runs in both cases.
            SAVE_FILE = FRM_INI_PATH & Me.Name & ".ini"
            Save_Data(SAVE_FILE)
        End If
        Save_Form(Me, FORMNO, 0, 1)


    End Sub
End Class
