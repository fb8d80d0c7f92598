Imports VB = Microsoft.VisualBasic
''' <summary>
''' Solves the steel pipe design formula for one unknown: outside diameter, wall thickness, SMYS or
''' design pressure. Clicking one of the red labels makes its field the unknown (Calc_Click stores
''' the label's Tag in CALC_ITEM). The method list picks which tables fill the location, exception,
''' joint and temperature lists, and their handlers write factors into the read-only boxes that
''' Calculate multiplies into the overall design factor. Almost every edit goes through Clear_Form,
''' and the Enter key goes through CK_Calc, which only recalculates once Calculate has been pressed.
''' Save_Data writes a line-based file; File_Router picks a reader by the file's header line;
''' closing writes an ini file and deactivating publishes the pipe data to other screens.
''' </summary>
Friend Class CalcSDesign
    ''' <summary>
    ''' Index of the unknown: 0 outside diameter, 1 wall thickness, 2 SMYS, 3 pressure. These are
    ''' the Tag strings of the CALC_LBL labels and the cases in Calculate and the file readers. As a
    ''' class field it starts at 0, so diameter is the unknown until a label is clicked or a file
    ''' sets it.
    ''' </summary>
    Dim CALC_ITEM As Short
    ''' <summary>
    ''' Path of the current calculation file, or empty when none has been opened or saved. Close
    ''' only offers to save when this is set and CHANGED is nonzero.
    ''' </summary>
    Dim FILENAME As String
    ''' <summary>
    ''' Load sets this to -1 so that the first Paint pulls in shared pipe data exactly once; Paint
    ''' then sets it to 0.
    ''' </summary>
    Dim FIRST_PAINT As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    ''' <summary>
    ''' Nonzero once the user has pressed Calculate. CK_Calc reads it to decide whether Enter or a
    ''' checked exception recalculates or only invalidates the result. Opening, clearing, changing
    ''' the method and every file reader set it back to 0, so loading data never raises validation
    ''' messages.
    ''' </summary>
    Dim CALC_OK As Short
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    ''' <summary>
    ''' Set to 1 only at the end of a successful Calculate and reset by Clear_Form. The printout
    ''' uses it to choose between naming the calculated value and printing "Calculation Not
    ''' Completed".
    ''' </summary>
    Dim CALC_DONE As Short
    ''' <summary>
    ''' Set to 1 by Cancel so that FormClosed skips writing the ini file and Deactivate skips
    ''' publishing shared data. Close sets it back to 0.
    ''' </summary>
    Dim CANCEL_OK As Short
    ''' <summary>
    ''' Folder filled in by Form_Initialize; FormClosed writes the form's state to this path
    ''' followed by the form name and ".ini".
    ''' </summary>
    Dim FRM_INI_PATH As String
    ''' <summary>
    ''' Nonzero only while Load runs. During that time Clear_Form marks the data changed but leaves
    ''' the result and the Calculate caption alone, because list handlers fire while lists are being
    ''' filled.
    ''' </summary>
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' Set to 1 by every Clear_Form and back to 0 by the first Paint, an open and a save. Close
    ''' offers to save only when it is nonzero.
    ''' </summary>
    Dim CHANGED As Short

#Region "Private Constants"
    ''' <summary>
    ''' Header written as the first line of every saved file. File_Router sends files with this
    ''' header to Get_GC60, so Save_Data and Get_GC60 must keep the same field order.
    ''' </summary>
    Private Const VER_NO As String = "GC60_SPD"
    ''' <summary>
    ''' Index of this form in APPFORM and in the shared-form bookkeeping (Ck_Shared_Form,
    ''' SHARED_FORMNO).
    ''' </summary>
    Private Const FORMNO As Short = 16
    Private Const FORM_TITLE As String = "Steel Pipe Design Formula"
    ''' <summary>
    ''' Extension passed to the open and save dialogs.
    ''' </summary>
    Private Const FILE_EXT As String = "spd"
#End Region

#Region "version 5 variables"
    ''' <summary>
    ''' Item data of the selected LST_METHOD entry, as set in Load: 0 US DOT 192.105, 1 ASME B31.8,
    ''' 2 CSA Z662, 3 US DOT alternative design factor. It chooses the list builders, the factor
    ''' tables in Get_Loc_Exception and Set_Loc_Factor, the temperature rule, and the 0.8 joint
    ''' factor for CSA.
    ''' </summary>
    Dim METHOD As Short

    ' Variable used to determine the class location
    Dim CLASS_LOC As Short

    ' Variable used to determine whether the pipe was installed prior to December 22, 2008
    Dim ALT_DATE As Short

    ' Variable used to determine whether the pipe was subjected to cold 
    ' expansion and then heated, in accordance with § 192.105(b)
    Dim COLD_EXP As Short

#End Region

#Region "Calculation Subroutines"
    ''' <summary>
    ''' Converts the three known inputs into the units the formula works in, rejects non-positive
    ''' ones, builds the overall design factor from the factor boxes, and calls
    ''' FNCT_HOOP.Calc_SDesign. It then writes the unknown back in the unit the user selected. Each
    ''' unit factor is multiplied into an input and divided out of an output, so one number serves
    ''' both directions.
    ''' </summary>
    Private Sub Calculate()

        ' Declare local variables
        Dim CODE As String
        Dim OD As Single
        Dim ID As Single
        Dim DUS As String
        Dim CALCDFD As Single
        Dim DESIGN_FACT As Single
        Dim CALCDFS As Single
        Dim SUS As String
        Dim SMYS As Single
        Dim CALCDFP As Single
        Dim PUS As String
        Dim P As Single
        Dim T As Single
        Dim ROUGH As Single
        Dim EJ As Single
        Dim EELV As Single

        '***** Calculate the diameter conversion factor 
        DUS = "DUS"
        ' PUS briefly holds the selected diameter unit. The factor from Calc_Fact scales both the
        ' diameter and the wall thickness, which is why UNITS_THICK always shows the diameter
        ' unit.
        PUS = UNIT_LST_DUS.Text
        CALCDFD = CSng(FNCT_CALCFACT.Calc_Fact(DUS, PUS, 0))

        '***** Find the associated thickness and set the OD and/or ID
        CODE = DAT_LST_OD.Text
        ' When the OD text is a pipe code that Find_D recognises, the diameter and thickness come
        ' from that pipe's data and anything typed in DAT_THICK is not used. Otherwise the text is
        ' parsed as a number and the typed thickness is used. ID is derived as OD minus twice the
        ' wall; for example, 8.625 and 0.25 give 8.125.
        If FNCT_PROP.Find_D(CODE, OD, T, ID, ROUGH, 0, 0) = False Then
            OD = FNCT_CVAL.CVal(CODE) * CALCDFD
            T = FNCT_CVAL.CVal(CStr(DAT_THICK.Text)) * CALCDFD
            ID = OD - (2.0# * T)
        End If

        '***** Calculate the SMYS 
        PUS = "PUS"
        SUS = UNIT_LST_SUS.Text
        CALCDFS = CSng(FNCT_CALCFACT.Calc_Fact(PUS, SUS, 0))
        SMYS = FNCT_CVAL.CVal(CStr(DAT_SMYS.Text)) * CALCDFS

        '***** Calculate the Design Pressure 
        PUS = "PUS"
        SUS = UNIT_LST_PUS.Text
        CALCDFP = CSng(FNCT_CALCFACT.Calc_Fact(PUS, SUS, 0))
        P = FNCT_CVAL.CVal(CStr(DAT_P.Text)) * CALCDFP

        '***** Check for error conditions
        If OD <= 0.0# And CALC_ITEM <> 0 Then
            MsgBox("Unacceptable Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Sub
        ElseIf P <= 0.0# And CALC_ITEM <> 3 Then
            MsgBox("Unacceptable Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub
        ElseIf SMYS <= 0.0# And CALC_ITEM <> 2 Then
            MsgBox("Unacceptable SMYS Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_SMYS.Focus()
            Exit Sub
        ElseIf T <= 0.0# And CALC_ITEM <> 1 Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Sub
        End If

        '***** Calculate the unknown value
        '***** Apply the design factor
        Select Case CALC_ITEM
            ' The letter tells Calc_SDesign which argument to solve for. Case Else catches a
            ' CALC_ITEM outside 0 to 3, such as one read from a damaged file.
            Case 0
                CODE = "D"
            Case 1
                CODE = "T"
            Case 2
                CODE = "S"
            Case 3
                CODE = "P"
            Case Else
                '***** No item selected for calculation
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
        End Select

        ' Set CSA joint factor
        Select Case METHOD
            ' Only the CSA method carries this extra 0.8 factor; every other method multiplies by
            ' 1.
            Case 2
                EJ = 0.8
            Case Else
                EJ = 1.0
        End Select

        ' Product of the three displayed factors and EJ, read back from the text boxes, so the
        ' result depends on what their handlers last wrote. Example for CSA: location 0.900 ×
        ' joint 1.000 × temperature 1.000 × 0.8 = 0.72. Example for DOT: 0.600 × 1.000 × 0.967 × 1
        ' = 0.5802.
        EELV = FNCT_CVAL.CVal(DAT_EXCEP.Text) * FNCT_CVAL.CVal(DAT_JOINT.Text) * FNCT_CVAL.CVal(DAT_TEMP.Text) * EJ

        ' Get Design factor
        DESIGN_FACT = EELV

        ' After this call the code reads OD, T, SMYS, P and DESIGN_FACT back from the same
        ' variables. The solved value therefore has to return through the argument that CODE
        ' names, and the other inputs are expected to come back as they went in.
        FNCT_HOOP.Calc_SDesign(CODE, OD, T, SMYS, P, DESIGN_FACT)

        '***** Put the results back into the form
        Select Case CALC_ITEM
            Case 0
                ' Dividing by the factor used on input returns the result to the selected unit.
                ' Lengths use format DEC(1), SMYS uses DEC(33) and pressure uses DEC(10); Load
                ' sets DEC(33) and DEC(39) for this form.
                DAT_LST_OD.Text = Format$(OD / CALCDFD, FNCT_DEC.DEC(1).FORMAT_STR)
            Case 1
                DAT_THICK.Text = Format$(T / CALCDFD, FNCT_DEC.DEC(1).FORMAT_STR)
            Case 2
                DAT_SMYS.Text = Format$(SMYS / CALCDFS, FNCT_DEC.DEC(33).FORMAT_STR)
            Case 3
                DAT_P.Text = Format$(P / CALCDFP, FNCT_DEC.DEC(10).FORMAT_STR)
        End Select

        ' Shows the overall design factor actually used, so the printout's "Overall Design Factor"
        ' line matches the result.
        DAT_DF.Text = Format$(DESIGN_FACT, FNCT_DEC.DEC(39).FORMAT_STR)

        ' Marks the result as current and takes the asterisks off the Calculate caption; the next
        ' Clear_Form puts them back.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"
    End Sub


#End Region

#Region "Command Button Subroutines"
    '*********************************************************************************************
    'SUBPROGRAM:
    '       Calc_Click
    'USE:
    '       Mark the selected item as the calculated item.
    '*********************************************************************************************
    Public Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As Object)


        ' Clears the underline and the calculated-item tips on all four labels, and resets three
        ' of the fields before marking the chosen label and field. DAT_THICK is not reset here;
        ' Set_Wall_T at the end decides its state for the new unknown.
        FNCT_FORMS.Set_Font_Underline(CALC_LBL_OD, 0)
        FNCT_FORMS.Set_Font_Underline(CALC_LBL_THICK, 0)
        FNCT_FORMS.Set_Font_Underline(CALC_LBL_SMYS, 0)
        FNCT_FORMS.Set_Font_Underline(CALC_LBL_P, 0)

        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_OD, 0, TT)
        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_THICK, 0, TT)
        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_SMYS, 0, TT)
        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_P, 0, TT)

        FNCT_FORMS.Set_Calc(DAT_LST_OD, 0, 4, TT)
        FNCT_FORMS.Set_Calc(DAT_SMYS, 0, 3, TT)
        FNCT_FORMS.Set_Calc(DAT_P, 0, 0, TT)

        ' The Tag strings "0" to "3" set in the designer become CALC_ITEM, so a label's Tag must
        ' match the case numbers used in Calculate.
        CALC_ITEM = CShort(LBL.Tag)

        FNCT_FORMS.Set_Font_Underline(LBL, 1)
        FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
        FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)

        ' The selection buttons for the field being solved are disabled. A solved diameter
        ' disables the pipe chooser and pipe info buttons; a solved SMYS disables the SMYS
        ' chooser.
        Select Case CALC_ITEM
            Case 0
                ' OD
                CMD_PIPE.Enabled = False
                CMD_INFO.Enabled = False
                CMD_SMYS.Enabled = True
            Case 2
                ' SMYS
                CMD_PIPE.Enabled = True
                CMD_INFO.Enabled = True
                CMD_SMYS.Enabled = False
            Case Else
                CMD_PIPE.Enabled = True
                CMD_INFO.Enabled = True
                CMD_SMYS.Enabled = True
        End Select

        ' If the field that just became the output has focus, focus moves to the next control so
        ' the user is not left typing into a calculated field.
        If DAT.Focused Then SelectNextControl(DAT, True, True, True, True)
        ' Refreshes the thickness field for the new unknown, then invalidates any previous result.
        Set_Wall_T()
        Clear_Form()

        Exit Sub

    End Sub

    Private Sub CALC_LBL_OD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_OD.Click
        ' Each label handler passes its label with the field it controls; Calc_Click relies on
        ' that pairing.
        Calc_Click(CALC_LBL_OD, DAT_LST_OD)
    End Sub

    Sub CALC_LBL_P_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P.Click
        ' Pairs the pressure label with the pressure field.
        Calc_Click(CALC_LBL_P, DAT_P)
    End Sub

    Private Sub CALC_LBL_SMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_SMYS.Click
        ' Pairs the SMYS label with the SMYS field.
        Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
    End Sub

    Private Sub CALC_LBL_THICK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_THICK.Click
        ' Pairs the wall thickness label with the thickness field.
        Calc_Click(CALC_LBL_THICK, DAT_THICK)
    End Sub


    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_Calc
    'USE:
    '       Confirm requested access and proceed.
    '*********************************************************************************************
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        '*****Clear the form values
        Clear_Form()
        '*****Set the global variable to indicate that calculations may be done by the user
        CALC_OK = 1
        '*****Call the subroutine to check and verify data and perform calculations
        Calculate()
    End Sub

    '*********************************************************************************************
    '   cmd_Cancel_Click - PROCEDURE
    '*********************************************************************************************
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        'Exits the form using the cancel routine
        CANCEL_OK = 1
        ' CANCEL_OK is set before closing so that both Deactivate and FormClosed, which run during
        ' the close, see it and skip sharing and saving.
        Me.Close()
    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_Clear
    'USE:
    '       Clear form data values.
    '*********************************************************************************************
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

        ' Clear_All resets the values and notes but keeps the method, units and class location.
        Clear_All()

    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_Close
    'USE:
    '       Exit this form.
    '*********************************************************************************************
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        Dim MSG As Short


        ' Prompts only when a file is open and something has changed since the first paint or the
        ' last open or save. Cancel keeps the form open; Yes saves to the current file before
        ' closing continues.
        If FILENAME <> "" And CHANGED <> 0 Then
            MSG = MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "LantaNia Message...")
            Select Case MSG
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If

        ' When the Close button reads "&Apply...", the pressure is handed back through DESIGN_P
        ' and DESIGN_PUS and DESIGN_P_OPEN is cleared. The value is the number typed in the
        ' pressure box together with its unit text; it is not converted.
        If CMD_CLOSE.Text = "&Apply..." Then
            DESIGN_P = FNCT_CVAL.CVal(DAT_P.Text)
            DESIGN_PUS = UNIT_LST_PUS.Text
            DESIGN_P_OPEN = 0
        End If

        ' Reset so that FormClosed saves the ini file even if an earlier Cancel set the flag.
        CANCEL_OK = 0
        Me.Close()

    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_Help
    'USE:
    '       Display online help.
    '*********************************************************************************************
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        'Shows the help file containing information about the form
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_Info
    'USE:
    '       Present pipe info To the user.
    '*********************************************************************************************
    Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO.Click
        ' Gets the index number of a pipe size from the pipe property file
        Dim POINT As Short
        Dim VALUE As String

        ' The raw OD text is used, so only a pipe code found by Get_Pipe_Idx can show device data.
        ' A typed numeric diameter returns -1 and gives the warning.
        VALUE = DAT_LST_OD.Text

        POINT = FNCT_PROP.Get_Pipe_Idx(VALUE)
        If POINT <> -1 Then
            ' Uses the index of the pipe to show the device information
            FNCT_APP.Show_Device(0, 0, POINT, "", "", "", "", "")
        Else
            ' Shown whenever the OD text is not a known size/type code, including when the field
            ' is blank.
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "LantaNia Warning...")
        End If
    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_Notes
    'USE:
    '       Edit project information.
    '*********************************************************************************************
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        ' The five strings are passed for editing. They are saved with the file and printed as the
        ' title, project block and calculation notes.
        FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_Open
    'USE:
    '       Open an existing file.
    '*********************************************************************************************
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' Runs only when Get_File reports success. CALC_OK is cleared so the new values do not
        ' trigger a recalculation, the result is invalidated, and the caption shows the file name
        ' in lower case.
        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = True Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = "Steel Pipe Design Formula - " & LCase$(FILENAME) & "..."
        End If

        Exit Sub

    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_SetOD_Click
    'USE:
    '       Present To the user a Set screen to select user values.
    '*********************************************************************************************
    Private Sub CMD_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE.Click
        ' PIPE_SELECT_LAST_CODE carries the current code into SelectPipe and brings the chosen
        ' code back. A nonzero APP_CANCEL means the dialog was cancelled, and the field is left
        ' unchanged.
        PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub

        FNCT_LIST.Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)
        Exit Sub

    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_Print
    'USE:
    '       Print form data.
    '*********************************************************************************************
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        ' Printing starts only if the print setup dialog was not cancelled.
        SetPrint.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub
        FNCT_PRINT.Print_Calc(Me)
        Exit Sub
    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_Save
    'USE:
    '       Save the current data to a file.
    '*********************************************************************************************
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

        ' Any result other than "CANCEL" saves the data under FILENAME and shows that name in the
        ' caption.
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = "Steel Pipe Design Formula - " & LCase$(FILENAME) & "..."
        End If

    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Cmd_SMYS_Click
    'USE:
    '       Present To the user a Set screen to select user values.
    '*********************************************************************************************
    Private Sub CMD_SMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SMYS.Click

        ' These globals hand the current SMYS text and unit to SelectData; style 2 is the value
        ' this form always passes. On return, both are copied back and CK_Calc recalculates only
        ' if Calculate has already been pressed.
        SET_SELECT_VAL = DAT_SMYS.Text
        SET_SELECT_UNIT = UNIT_LST_SUS.Text
        SET_SELECT_STYLE = 2

        SelectData.ShowDialog()
        If APP_CANCEL <> 0 Then Exit Sub

        DAT_SMYS.Text = SET_SELECT_VAL
        FNCT_LIST.Set_List(UNIT_LST_SUS, SET_SELECT_UNIT)
        CK_Calc()

        Exit Sub

    End Sub

    '**********************************************************************************************
    'FORM CONTROL SUBROUTINES
    'DAT_LST_OD
    '**********************************************************************************************
    Private Sub DAT_LST_OD_SelectedIndexChanged_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Does nothing to the thickness while thickness is the unknown. Otherwise a known pipe
        ' code fills DAT_THICK in the selected diameter unit and marks it as calculated, and an
        ' unknown code unmarks it so the user can type one.
        If CALC_ITEM = 1 Then

        Else
            Dim CODE As String
            Dim OD As Single
            Dim T As Single
            Dim ID As Single
            Dim ROUGH As Single
            Dim EFF As Single
            Dim SMYS As Single
            '*****Look for a list index value
            CODE = DAT_LST_OD.Text
            If FNCT_PROP.Find_D(CODE, OD, T, ID, ROUGH, EFF, SMYS) Then
                '*****Found
                DAT_THICK.Text = Format$(CDbl(T) / FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), FNCT_DEC.DEC(1).FORMAT_STR)
                FNCT_FORMS.Set_Calc(DAT_THICK, 1, 0, TT)
            Else
                '*****Not found
                FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
            End If
        End If

        Clear_Form()

    End Sub

    ''' <summary>
    ''' Typing in the OD box may turn it from a catalog code into a custom diameter, so the
    ''' thickness field is unmarked for entry unless thickness is the unknown. Form_Key_Press_Clear
    ''' returns the key pressed; Return goes to CK_Calc.
    ''' </summary>
    Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress
        'Clear the thickness value and turn off the calc button
        If CALC_ITEM = 1 Then

        Else
            FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
        End If
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub

    '**********************************************************************************************
    'FORM CONTROL SUBROUTINES
    'DAT_P
    '**********************************************************************************************
    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        ' Shared focus handling for entry fields, done through Form_Got_Focus.
        FNCT_FORMS.Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        ' Return recalculates only through CK_Calc, so before the first Calculate it just
        ' invalidates the result.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub

    '**********************************************************************************************
    'Form Control Subroutines
    'DAT_SMYS
    '**********************************************************************************************
    Private Sub DAT_SMYS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SMYS.Enter
        ' Same focus handling as the pressure box.
        FNCT_FORMS.Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_SMYS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SMYS.KeyPress
        ' Return recalculates only through CK_Calc, as in the pressure box.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub

    '**********************************************************************************************
    'Form Control Subroutines
    'DAT_THICK
    '**********************************************************************************************
    Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter
        ' Same focus handling as the other entry boxes.
        FNCT_FORMS.Form_Got_Focus(eventSender)
    End Sub

    Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THICK.KeyPress
        ' Return recalculates only through CK_Calc, as in the other entry boxes.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub

#End Region

#Region "Form Level Subroutines"
    '**********************************************************************************************
    'Form Level Subroutines
    'CalcSDesign_Deactivate
    '**********************************************************************************************
    Private Sub CalcSDesign_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate

        ' Nothing is published while the form closes through Cancel or when PREF(2) is zero.
        If CANCEL_OK <> 0 Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        ' Records this form as the shared one and copies the raw pipe, SMYS and pressure texts
        ' with their units into SHARED_PIPE_DATA. Paint on another form can then pick them up; the
        ' values are not converted.
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)
        With SHARED_PIPE_DATA
            .CODE = DAT_LST_OD.Text
            .THICK = DAT_THICK.Text
            .DUS = UNIT_LST_DUS.Text
            .SMYS = DAT_SMYS.Text
            .SUS = UNIT_LST_SUS.Text
            .P1 = DAT_P.Text
            .PUS = UNIT_LST_PUS.Text
        End With

        Exit Sub
    End Sub
    '**********************************************************************************************
    'Form Level Subroutines
    'CalcSDesign_Load
    '**********************************************************************************************
    Private Sub CalcSDesign_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        ' CALC_OK 0 keeps list handlers and Enter from recalculating until the user presses
        ' Calculate. FORM_LOADING 1 keeps Clear_Form from touching the result while the lists
        ' fill.
        CALC_OK = 0
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        ALT_DATE = 0
        COLD_EXP = 0
        '*****Display the form on the screen
        FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        '*****Enable the help selector
        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
        '*****Turn on the form selector window (set the forms variables' style
        FNCT_FORMS.APPFORM(FORMNO).STYLE = 1

        ' Diameter uses the "DUS" unit family; SMYS and pressure share "PUS", as Calculate
        ' expects.
        FNCT_LIST.Make_List_Units(UNIT_LST_DUS, "DUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_SUS, "PUS", -1)
        FNCT_LIST.Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        FNCT_LIST.Make_List_Prop(DAT_LST_OD, "PIPE", -1)
        ' The item data of each entry is the METHOD code, which is not its position: the DOT entry
        ' is third but has code 0. Selections are restored by item data, so the order can change
        ' but the codes cannot.
        With LST_METHOD
            .Items.Clear()
            .Items.Add((New FNCT_LIST.LISTITEM("ASME B31.8.841.11 - 2007", 1)))
            .Items.Add((New FNCT_LIST.LISTITEM("CSA Z662-19 4.3.5 - 2019", 2)))
            .Items.Add((New FNCT_LIST.LISTITEM("US DOT 192.105 - 2011", 0)))
            .Items.Add((New FNCT_LIST.LISTITEM("US DOT 192.105 - Alternative Design Factor - 2020", 3)))
        End With
        ' Set before any factor is formatted: DEC(33) formats calculated SMYS and DEC(39) formats
        ' every design factor box.
        FNCT_DEC.DEC(33).FORMAT_STR = FNCT_DEC.Set_Dec(0)
        FNCT_DEC.DEC(39).FORMAT_STR = FNCT_DEC.Set_Dec(3)
        ' Form_Initialize fills FRM_INI_PATH. Set_Loc_Factor(0, 1) then fills DAT_EXCEP from the
        ' current method and class, leaving out index 0, which is " None" in every exception list.
        FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        Set_Loc_Factor(0, 1)

        ' The four factor boxes are read-only outputs and get the same pale yellow background.
        DAT_DF.BackColor = FNCT_COLOR.Set_VB_Color(RGB(255, 255, 128))
        DAT_EXCEP.BackColor = FNCT_COLOR.Set_VB_Color(RGB(255, 255, 128))
        DAT_JOINT.BackColor = FNCT_COLOR.Set_VB_Color(RGB(255, 255, 128))
        DAT_TEMP.BackColor = FNCT_COLOR.Set_VB_Color(RGB(255, 255, 128))


        ' Arms the one-time shared-data load in Paint. Clearing FORM_LOADING lets later edits
        ' invalidate the result again.
        FIRST_PAINT = -1
        FORM_LOADING = 0
        Exit Sub

    End Sub

    '**********************************************************************************************
    'Form Level Subroutines
    'CalcSDesign_Paint
    '**********************************************************************************************
    Private Sub CalcSDesign_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        ' Runs the shared-data load only on the first paint and only when PREF(2) is nonzero.
        ' Ck_Shared_Form returning 0 does nothing, 2 registers this form as the shared one, and
        ' any other value copies the last shared pipe into the fields.
        If FIRST_PAINT <> 0 Then
            If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                        '***** Setting not found.
                    Case SHARE_FORMNO.SAME
                        '***** Set the shared form to this form.
                        Set_Shared_Form(Me)
                    Case Else
                        '*****Put up last pipe.
                        With SHARED_PIPE_DATA
                            Dim D As Single
                            Dim T As Single
                            Dim ID As Single
                            Dim ROUGH As Single
                            If FNCT_APP.MakeStr(.CODE) <> "" Then
                                ' Get_Pipe_Idx is negative for a custom code, so the shared
                                ' thickness text is used as it is. For a catalog code the
                                ' thickness comes from Find_D instead, written with CStr and
                                ' without a unit conversion.
                                If Get_Pipe_Idx(.CODE) < 0 Then
                                    DAT_LST_OD.Text = .CODE
                                    '*****find thickness
                                    If .THICK <> "" Then DAT_THICK.Text = .THICK
                                Else
                                    '*****set the form values To the pipe
                                    DAT_LST_OD.Text = .CODE
                                    '*****find thickness
                                    FNCT_PROP.Find_D(.CODE, D, T, ID, ROUGH, 0, 0)
                                    DAT_THICK.Text = CStr(T)

                                End If
                                ' The unit is selected first and its change handler is then called
                                ' directly, so the thickness label and the thickness field follow
                                ' the restored unit.
                                FNCT_LIST.Set_List(UNIT_LST_DUS, .DUS)
                                UNIT_LST_DUS_SelectedIndexChanged(UNIT_LST_DUS, New System.EventArgs())
                            End If

                            ' SMYS and pressure are restored only when shared text exists, each
                            ' with its own unit.
                            If .SMYS <> "" Then
                                DAT_SMYS.Text = .SMYS
                                FNCT_LIST.Set_List(UNIT_LST_SUS, .SUS)
                            End If

                            If .P1 <> "" Then
                                DAT_P.Text = .P1
                                FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                            End If
                        End With
                End Select
            End If
            ' Cleared so that later repaints skip the shared-data load.
            FIRST_PAINT = 0
            CHANGED = 0
        End If

        Exit Sub

    End Sub

    '**********************************************************************************************
    'Form Level Subroutines
    'CalcSDesign_Unload
    '**********************************************************************************************
    Private Sub CalcSDesign_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Unless the form was cancelled, the current state is written to "<FRM_INI_PATH><form
        ' name>.ini" in the same format as a saved file. Save_Form runs in both cases.
        If CANCEL_OK = 0 Then
            Dim POINT As String
            POINT = FRM_INI_PATH & Me.Name & ".ini"
            Save_Data(POINT)
        End If
        FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)

        Exit Sub

    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Save_Data
    'USE:
    '       Save the locally stored data to a datafile.
    '*********************************************************************************************
    Public Sub Save_Data(ByRef FILE As String)
        ' On Error Resume Next means a failed open or write is skipped and the remaining writes are
        ' still attempted; the failure is reported once the file is closed. The field order here
        ' must match Get_GC60 line for line.
        On Error Resume Next
        Dim POINT As Short
        Dim SKIP_RC As Short

        ' FreeFile supplies an unused file number for the VB file functions.
        POINT = FreeFile()
        VB.FileOpen(POINT, FILE, OpenMode.Output)

        '*****Write the version header
        PrintLine(POINT, VER_NO)

        '*****Write the program version
        PrintLine(POINT, PRGM_VER)

        '*****Write the data fields
        WriteLine(POINT, FNCT_CVAL.CVal(DAT_THICK.Text))
        ' Thickness, SMYS and pressure are written with WriteLine and read back with Input. The
        ' texts go through CVal first, so a blank field is stored as whatever CVal returns for it.
        WriteLine(POINT, FNCT_CVAL.CVal(DAT_SMYS.Text))
        WriteLine(POINT, FNCT_CVAL.CVal(DAT_P.Text))
        ' The OD text, unit names and list selections are stored as display text. Get_GC60
        ' restores them by matching text, so renaming a list entry breaks old files.
        PrintLine(POINT, DAT_LST_OD.Text)
        PrintLine(POINT, UNIT_LST_DUS.Text)
        PrintLine(POINT, UNIT_LST_SUS.Text)
        PrintLine(POINT, UNIT_LST_PUS.Text)
        ' The method code is written before the lists that depend on it. Get_GC60 sets the method
        ' first, which rebuilds those lists before their selections are restored.
        PrintLine(POINT, METHOD)
        PrintLine(POINT, LST_LOC.Text)
        PrintLine(POINT, LST_JOINT.Text)
        PrintLine(POINT, LST_TEMP.Text)
        ' The exception checks are stored as a count followed by the index of each checked item;
        ' checks on items 2 and 5 write 2, then 2, then 5. The indices refer to the list built for
        ' the saved method, and the DOT list gains an item when METHOD is 3.
        PrintLine(POINT, CK_LST_EXCEP.CheckedItems.Count)
        For SKIP_RC = 0 To CK_LST_EXCEP.Items.Count - 1
            If CK_LST_EXCEP.GetItemChecked(SKIP_RC) = True Then
                PrintLine(POINT, SKIP_RC)
            End If
        Next

        ' The unknown's index is stored so that loading can mark the same item as calculated.
        PrintLine(POINT, CALC_ITEM)
        PrintLine(POINT, LOCAL_TITLE)
        PrintLine(POINT, LOCAL_PROJECT)
        PrintLine(POINT, LOCAL_PREPARED)
        PrintLine(POINT, LOCAL_REVIEWED)
        ' The notes go last; the readers pick them up with CalcNotes.Notes_IO after everything
        ' else.
        PrintLine(POINT, LOCAL_NOTES)

        VB.FileClose(POINT)
        If Err.Number <> 0 Then MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
        CHANGED = 0
        On Error GoTo 0
        Exit Sub

    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Get_GC40
    'USE:
    '       Pick up the GC40 formatted data files.
    '*********************************************************************************************
    Public Sub Get_GC40(ByRef DATAFILE As String)
        ' Reads files whose header is GC40_SPD. That layout has no method, no project fields and a
        ' single exception stored as display text. Errors are skipped by On Error Resume Next, and
        ' CALC_OK 0 keeps the list handlers from recalculating while fields fill.
        On Error Resume Next
        Dim POINT As Short
        Dim F_DROP As Short
        Dim F_LOOP As Short
        Dim INPUT_DROP As String

        INPUT_DROP = ""

        '*****Set the flag to prevent error messages
        CALC_OK = 0

        POINT = FreeFile()
        VB.FileOpen(POINT, DATAFILE, OpenMode.Input)

        '*****Drop the version header
        Input(POINT, INPUT_DROP)

        '*****Pick up the data values

        '*****Drop the Pressure ranges
        Dim INPUT_VALUE As Single
        ' Four leading numeric values are read and discarded.
        For F_DROP = 0 To 3
            Input(POINT, INPUT_VALUE)
        Next F_DROP
        Input(POINT, INPUT_VALUE)
        DAT_THICK.Text = Format$(INPUT_VALUE, "0.##########")
        Input(POINT, INPUT_VALUE)
        DAT_P.Text = Format$(INPUT_VALUE, "0.##########")
        ' Files in this layout are always loaded with method code 1 (ASME B31.8). It is set before
        ' the other lists so that they are rebuilt for that method before their text selections
        ' are matched.
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, 1)
        INPUT_DROP = LineInput(POINT)
        ' Unit names are passed through Convert_Legacy_Units before they are matched against the
        ' unit lists.
        INPUT_DROP = FNCT_UNITS.Convert_Legacy_Units(INPUT_DROP)
        FNCT_LIST.Set_List(UNIT_LST_DUS, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        DAT_LST_OD.Text = INPUT_DROP
        INPUT_DROP = LineInput(POINT)
        INPUT_DROP = FNCT_UNITS.Convert_Legacy_Units(INPUT_DROP)
        FNCT_LIST.Set_List(UNIT_LST_SUS, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        INPUT_DROP = FNCT_UNITS.Convert_Legacy_Units(INPUT_DROP)
        FNCT_LIST.Set_List(UNIT_LST_PUS, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(LST_LOC, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        ' Only the item whose display text exactly equals the stored line, leading space included,
        ' is checked, and every other item is unchecked. Each change runs the ItemCheck handler,
        ' which updates DAT_EXCEP.
        For F_LOOP = 0 To CK_LST_EXCEP.Items.Count - 1
            If CK_LST_EXCEP.Items.Item(F_LOOP).ToString <> INPUT_DROP Then
                CK_LST_EXCEP.SetItemChecked(F_LOOP, False)
            Else
                CK_LST_EXCEP.SetItemChecked(F_LOOP, True)
            End If
        Next
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(LST_JOINT, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(LST_TEMP, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        ' In this layout SMYS is a text line after the temperature, not a numeric field.
        DAT_SMYS.Text = INPUT_DROP
        ' After reading, the stored unknown is re-marked through Calc_Click, the thickness field
        ' is refreshed and the result is invalidated. Nothing is recalculated until the user asks.
        Input(POINT, CALC_ITEM)
        LOCAL_TITLE = LineInput(POINT)
        LOCAL_NOTES = CalcNotes.Notes_IO(POINT)

        VB.FileClose(POINT)
        On Error GoTo 0

        '*****Calculate the selected item
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 3
                Calc_Click(CALC_LBL_P, DAT_P)
        End Select

        Set_Wall_T()
        Clear_Form()
    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Print_Handler
    'USE:
    '       Handles printing a page.
    '*********************************************************************************************
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Draws the whole calculation on one page through the FNCT_PRINT helpers, which advance
        ' PRINT_Y. HasMorePages is always set to False. A print error offers Retry, which resumes
        ' at the failing statement, or Cancel, which jumps to PRINT_FINISHED with LOOP_OK -3.
        Dim PRINT_NOTES As String
        PRINT_NOTES = ""
        Dim F_LOOP As Short
        Dim F_POINT As Short
        Dim F_VAL As Short
        Dim LOOP_OK As Short
        Dim SAVE_COUNT As Short
        Dim ITEM_DATA As Long
        Dim CODE As String

        APP_CANCEL = 0

        LOOP_OK = 0
        F_VAL = 1
        SKIP_DATE = 0
        PRINT_EVENT = e
        On Error GoTo PRINT_ERROR
        FNCT_PRINT.Calc_Line_Height(FNCT_PRINT.PRINT_EVENT)
        FNCT_PRINT.Do_Print_Title("Steel Pipe Design Formula Calculation", LOCAL_TITLE, F_VAL)
        FNCT_PRINT.Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, F_VAL)
        FNCT_PRINT.Do_Print_Filename(FILENAME, F_VAL)
        FNCT_PRINT.Do_Print_Calc_Title(0, F_VAL, "")

        ' The method code is kept to choose the reference line at the end of the page.
        F_POINT = METHOD
        PRINT_Y += PRINT_LSPACE
        FNCT_PRINT.Do_One_Line("Calculation Method", LST_METHOD.Text, F_VAL, 0)
        PRINT_Y += PRINT_LSPACE
        ' The label text of the diameter field becomes the caption passed to Do_Print_Pipe.
        PRINT_NOTES = "  " & FNCT_PRINT.Get_Print_Lbl(CALC_LBL_OD.Text)

        FNCT_PRINT.Do_Print_Notes("Pipe Data...", 0, F_VAL, 0)
        FNCT_PRINT.Do_Print_Pipe(DAT_LST_OD.Text, "  Pipe Size/Type Code", PRINT_NOTES, UNIT_LST_DUS.Text, 0, 0, PRINT_NOTES, F_VAL)
        FNCT_PRINT.Do_One_Line("  Wall Thickness", DAT_THICK.Text & " " & UNIT_LST_DUS.Text, F_VAL, 0)
        PRINT_Y += PRINT_LSPACE
        FNCT_PRINT.Do_One_Line("  Specified Minimum Yield Strength", DAT_SMYS.Text & " " & UNIT_LST_SUS.Text, F_VAL, 0)
        FNCT_PRINT.Do_One_Line("  Design Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, F_VAL, 0)
        PRINT_Y += PRINT_LSPACE
        FNCT_PRINT.Do_Print_Notes("Design Factors For " & LST_LOC.Text & " Locations...", 0, F_VAL, 0)
        FNCT_PRINT.Do_One_Line(" Location Exceptions", " ", F_VAL, 0)
        SAVE_COUNT = 0
        ' Each checked exception is printed with its own factor from Get_Loc_Exception. The
        ' cold-expansion item (item data -2) instead points to the comment printed further down
        ' when COLD_EXP is set. "Value Used" then shows DAT_EXCEP, the minimum after any 0.75
        ' multiplier.
        For F_LOOP = 0 To CK_LST_EXCEP.Items.Count - 1
            If CK_LST_EXCEP.GetItemChecked(F_LOOP) = True Then
                SAVE_COUNT = 1
                ITEM_DATA = FNCT_LIST.Get_List_ItemData_Idx(CK_LST_EXCEP, F_LOOP)
                If ITEM_DATA <> -2 Then
                    CODE = Format$(Get_Loc_Exception(F_LOOP), FNCT_DEC.DEC(39).FORMAT_STR)
                Else
                    CODE = "See Comments Below."
                End If
                FNCT_PRINT.Do_One_Line(CK_LST_EXCEP.Items.Item(F_LOOP).ToString, CODE, F_VAL, 0)
            End If
        Next F_LOOP

        FNCT_PRINT.Do_One_Line(" Value Used", DAT_EXCEP.Text, F_VAL, 0)
        PRINT_Y += PRINT_LSPACE
        FNCT_PRINT.Do_One_Line(" Longitudinal Joint", LST_JOINT.Text & " = " & DAT_JOINT.Text, F_VAL, 0)
        FNCT_PRINT.Do_One_Line(" Operating Temperature", LST_TEMP.Text & " = " & DAT_TEMP.Text, F_VAL, 0)
        FNCT_PRINT.Do_One_Line(" Overall Design Factor", DAT_DF.Text, F_VAL, 0)

        '*****Print the notes
        FNCT_PRINT.Do_Print_Notes_Title(F_VAL)

        '*****Put up the calculation section
        PRINT_Y += PRINT_LSPACE
        ' The calculated item is named only while the result is current; after any edit the page
        ' says the calculation was not completed.
        If CALC_DONE <> 0 Then
            Select Case CALC_ITEM
                Case 0
                    FNCT_PRINT.Do_Print_Notes("The Outside Diameter value was calculated.", 0, F_VAL, 0)
                Case 1
                    FNCT_PRINT.Do_Print_Notes("The Wall Thickness value was calculated.", 0, F_VAL, 0)
                Case 2
                    FNCT_PRINT.Do_Print_Notes("The Specified Minimum Yield Strength value was calculated.", 0, F_VAL, 0)
                Case 3
                    FNCT_PRINT.Do_Print_Notes("The Design Pressure value was calculated.", 0, F_VAL, 0)
            End Select
            ' This comment explains why "Value Used" can be lower than every listed exception
            ' factor: Set_Loc_Factor has multiplied it by 0.75.
            If COLD_EXP <> 0 Then
                PRINT_Y += PRINT_LSPACE
                FNCT_PRINT.Do_Print_Notes("Comments:", 0, F_VAL, 0)
                FNCT_PRINT.Do_Print_Notes("The Location Exception factor was multiplied by 0.75 to account for the Design Pressure limit of 192.105(b).", 0.1, F_VAL, 0)
            End If
        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0, F_VAL, 0)
        End If
        PRINT_Y += PRINT_LSPACE
        Do_Print_Notes("References:", 0, F_VAL, 0)
        ' The reference line follows the METHOD code kept earlier, not the list position.
        Select Case F_POINT
            Case 0
                Do_Print_Notes("Calulation Method - US Department of Transportation, Pipeline Safety Regulations, Part 192, June 2011.", 0.1, F_VAL, 0)
            Case 1
                Do_Print_Notes("Calulation Method - American Society of Mechanical Engineers, ASME B31.8-2007.", 0.1, F_VAL, 0)
            Case 2
                Do_Print_Notes("Calulation Method - Canadian Standards Assocation, Oil And Gas Pipeline Systems, CSA Z662-19, 2019.", 0.1, F_VAL, 0)
            Case 3
                Do_Print_Notes("Calulation Method - US Department of Transportation, Pipeline Safety Regulations, Part 192, July 2020.", 0.1, F_VAL, 0)
        End Select


        PRINT_Y += PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, F_VAL, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, F_VAL, 0)

        '*****Print the program information
        Do_Print_Prgm(-F_VAL)

        ' DoEvents lets a cancel request register. APP_CANCEL -1 turns into LOOP_OK -2, which
        ' Do_Print_Msg reports.
        Application.DoEvents()
        If APP_CANCEL = -1 Then
            LOOP_OK = -2
        End If
' Every path ends here: the page is marked as the last one, the print setup form is closed, the
' wait state is cleared and the outcome is reported.
PRINT_FINISHED:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0
        Set_App_Wait(0)
        Do_Print_Msg(LOOP_OK)
        Exit Sub


PRINT_ERROR:
        ' Cancel sets APP_CANCEL and LOOP_OK -3 and finishes normally; Retry resumes at the
        ' statement that failed.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            LOOP_OK = -3
            Resume PRINT_FINISHED
        End If
        Resume

    End Sub

    ''' <summary>
    ''' Called after nearly every edit. It always marks the data changed. Outside Load it blanks the
    ''' overall design factor, resets CALC_DONE and adds asterisks to the Calculate caption to show
    ''' the displayed answer is stale. The calculated field itself is left as it was.
    ''' </summary>
    Sub Clear_Form()

        CHANGED = 1
        If FORM_LOADING <> 0 Then Exit Sub

        DAT_DF.Text = ""

        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub

    '*********************************************************************************************
    'SUBPROGRAM:
    '       Get_GC50
    'USE:
    '       Pick up the GC50 formatted data files.
    '*********************************************************************************************
    Public Sub Get_GC50(ByRef DATAFILE As String)
        ' Reads files whose header is GC50_SPD. It skips two blocks of selector values, reads the
        ' numbers and the method, then a single exception as display text, then the project fields
        ' and notes. Errors are skipped, and CALC_OK 0 keeps the handlers quiet.
        On Error Resume Next
        Dim POINT As Short
        Dim F_DROP As Short
        Dim F_LOOP As Short
        Dim INPUT_DROP As String

        INPUT_DROP = ""

        '*****Set the local flag to prevent error messages
        CALC_OK = 0

        POINT = FreeFile()
        VB.FileOpen(POINT, DATAFILE, OpenMode.Input)

        '*****Drop the version header
        Input(POINT, INPUT_DROP)

        '*****Drop the program version header
        INPUT_DROP = LineInput(POINT)
        '*****Pick up the data values
        Dim INPUT_VALUE As Single
        Dim MAX_SELECT As Short
        Dim PREV_SELECT As Short


        ' Two counts say how many values to skip. MAX_SELECT 3 drops 4 values (0 to 3).
        ' PREV_SELECT 102 drops 3 more (100 to 102); a PREV_SELECT below 100 drops none.
        Input(POINT, PREV_SELECT)
        Input(POINT, MAX_SELECT)
        For F_DROP = 0 To MAX_SELECT
            Input(POINT, INPUT_DROP)
        Next F_DROP
        For F_DROP = 100 To PREV_SELECT
            Input(POINT, INPUT_DROP)
        Next F_DROP
        Input(POINT, INPUT_VALUE)
        DAT_THICK.Text = Format$(INPUT_VALUE, "0.##########")
        Input(POINT, INPUT_VALUE)
        DAT_SMYS.Text = Format$(INPUT_VALUE, "0.##########")
        Input(POINT, INPUT_VALUE)
        DAT_P.Text = Format$(INPUT_VALUE, "0.##########")
        INPUT_DROP = LineInput(POINT)
        DAT_LST_OD.Text = INPUT_DROP
        INPUT_DROP = LineInput(POINT)
        ' Unit names go through Convert_Legacy_Units, as in Get_GC40.
        INPUT_DROP = FNCT_UNITS.Convert_Legacy_Units(INPUT_DROP)
        FNCT_LIST.Set_List(UNIT_LST_DUS, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        INPUT_DROP = FNCT_UNITS.Convert_Legacy_Units(INPUT_DROP)
        FNCT_LIST.Set_List(UNIT_LST_SUS, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        INPUT_DROP = FNCT_UNITS.Convert_Legacy_Units(INPUT_DROP)
        FNCT_LIST.Set_List(UNIT_LST_PUS, INPUT_DROP)
        ' The method is read as a number and selected by item data before the location, exception,
        ' joint and temperature lists are restored, so those lists are rebuilt first.
        Input(POINT, INPUT_VALUE)
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, CShort(INPUT_VALUE))
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(LST_LOC, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        ' Only the item whose display text matches the stored line exactly is checked; every other
        ' item is cleared.
        For F_LOOP = 0 To CK_LST_EXCEP.Items.Count - 1
            If CK_LST_EXCEP.Items.Item(F_LOOP).ToString <> INPUT_DROP Then
                CK_LST_EXCEP.SetItemChecked(F_LOOP, False)
            Else
                CK_LST_EXCEP.SetItemChecked(F_LOOP, True)
            End If
        Next
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(LST_JOINT, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(LST_TEMP, INPUT_DROP)
        ' The unknown is restored by re-marking its label, then the thickness field is refreshed
        ' and the result is invalidated.
        Input(POINT, CALC_ITEM)
        LOCAL_TITLE = LineInput(POINT)
        LOCAL_PROJECT = LineInput(POINT)
        LOCAL_PREPARED = LineInput(POINT)
        LOCAL_REVIEWED = LineInput(POINT)
        LOCAL_NOTES = CalcNotes.Notes_IO(POINT)

        VB.FileClose(POINT)
        On Error GoTo 0

        '*****Calculate the selected item
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 3
                Calc_Click(CALC_LBL_P, DAT_P)
        End Select

        Set_Wall_T()
        Clear_Form()

    End Sub

    Private Sub LST_JOINT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_JOINT.SelectedIndexChanged
        ' The joint item data is in hundredths, so 100 shows 1.000 and 60 shows 0.600. The DOT and
        ' B31.8 joint lists come from Make_List_Pipe, so their values are whatever that list
        ' holds.
        DAT_JOINT.Text = Format$(FNCT_LIST.Get_List_Itemdata(LST_JOINT) / 100, FNCT_DEC.DEC(39).FORMAT_STR)
        Clear_Form()
    End Sub

    Private Sub LST_JOINT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_JOINT.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub

    Private Sub LST_LOC_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_LOC.SelectedIndexChanged
        ' CLASS_LOC is the item data of the location entry. Its meaning depends on the method: for
        ' B31.8, "Class 2" has data 3. Set_Loc_Factor then recomputes DAT_EXCEP with the
        ' exceptions still checked.
        CLASS_LOC = CShort(FNCT_LIST.Get_List_Itemdata(LST_LOC))
        Set_Loc_Factor(0, 1)
        Clear_Form()
    End Sub

    Private Sub LST_LOC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_LOC.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub

    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        ' Methods 0 and 3 share the DOT builder, which varies its lists by METHOD. Rebuilding
        ' changes the location, joint and temperature selections, so their handlers refresh
        ' CLASS_LOC and the factor boxes. CALC_OK is then cleared, so nothing recalculates until
        ' Calculate is pressed again.
        METHOD = CShort(FNCT_LIST.Get_List_Itemdata(LST_METHOD))

        Select Case METHOD
            Case 0, 3
                Make_DOT_Lists()
            Case 1
                Make_B318_2007_List()
            Case 2
                Make_CSA_Lists()
        End Select

        CALC_OK = 0

        Clear_Form()
    End Sub

    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub

    Private Sub LST_TEMP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_TEMP.SelectedIndexChanged
        Dim TEMP_FACT As Single

        ' CSA reads a temperature in degrees from the editable text and interpolates with
        ' Calc_T_CSA. The other methods use item data in thousandths; for example, 967 gives
        ' 0.967.
        Select Case METHOD
            Case 2
                TEMP_FACT = Calc_T_CSA(CSng(FNCT_CVAL.CVal(LST_TEMP.Text)))
            Case Else
                TEMP_FACT = CSng(FNCT_LIST.Get_List_Itemdata(LST_TEMP)) / 1000
        End Select


        DAT_TEMP.Text = Format$(TEMP_FACT, FNCT_DEC.DEC(39).FORMAT_STR)
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Return recalculates only through CK_Calc.
    ''' </summary>
    Private Sub LST_TEMP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_TEMP.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub

    '*********************************************************************************************
    'FUNCTION:
    '       Make_DOT_Lists - SUBROUTINE
    'USE:
    '       Populate the list boxes for this form.
    '*********************************************************************************************
    Sub Make_DOT_Lists()
        ' The item data is the exception code that Get_Loc_Exception matches, so items with the
        ' same code share a factor (the four hard-surface crossings all use 2). The -1 item exists
        ' only for METHOD 3 and shifts every later index by one. The -2 item sets COLD_EXP instead
        ' of giving its own factor.
        With CK_LST_EXCEP
            .Items.Clear()
            .Items.Add((New LISTITEM(" None", 0)))
            If METHOD = 3 Then
                .Items.Add((New LISTITEM(" Installed Prior To December 22, 2008", -1)))
            End If
            .Items.Add((New LISTITEM(" Uncased Crossing - Unimproved Public Road", 1)))
            .Items.Add((New LISTITEM(" Uncased Crossing - Hard Surfaced Road", 2)))
            .Items.Add((New LISTITEM(" Uncased Crossing - Hard Surfaced Highway", 2)))
            .Items.Add((New LISTITEM(" Uncased Crossing - Hard Surfaced Public Street", 2)))
            .Items.Add((New LISTITEM(" Uncased Crossing - Railroad", 2)))
            .Items.Add((New LISTITEM(" Uncased Parallel Encroachment - Hard Surfaced Road", 3)))
            .Items.Add((New LISTITEM(" Uncased Parallel Encroachment - Hard Surfaced Highway", 3)))
            .Items.Add((New LISTITEM(" Uncased Parallel Encroachment - Hard Surfaced Public Street", 3)))
            .Items.Add((New LISTITEM(" Uncased Parallel Encroachment - Railroad", 3)))
            .Items.Add((New LISTITEM(" Supported By A Bridge Structure", 4)))
            .Items.Add((New LISTITEM(" Part Of Or Near A Fabricated Assembly", 5)))
            .Items.Add((New LISTITEM(" Compressor, Regulator, Meter Station Piping", 6)))
            .Items.Add((New LISTITEM(" Located Offshore Or Navigable Waters", 7)))
            .Items.Add((New LISTITEM(" Subjected To Cold Expansion And Heated Per 192.105(b)", -2)))
        End With

        ' The rebuilt list has nothing checked, so both flags are reset to match it.
        ALT_DATE = 0
        COLD_EXP = 0

        With LST_LOC
            .Items.Clear()
            .Items.Add((New LISTITEM("Class 1", 1)))
            .Items.Add((New LISTITEM("Class 2", 2)))
            .Items.Add((New LISTITEM("Class 3", 3)))
            ' Class 4 except for the alternative design factor method
            If METHOD <> 3 Then
                .Items.Add((New LISTITEM("Class 4", 4)))
            End If

        End With
        ' The default class is the last one offered: Class 4 for DOT, Class 3 for the alternative
        ' method.
        If METHOD <> 3 Then
            FNCT_LIST.Set_List_Itemdata(LST_LOC, 4)
        Else
            FNCT_LIST.Set_List_Itemdata(LST_LOC, 3)
        End If

        ' The joint entries come from the "PIPE SPEC DOT" data, and the first one is selected so
        ' that DAT_JOINT gets a value.
        FNCT_LIST.Make_List_Pipe(LST_JOINT, "PIPE SPEC DOT", -1)
        LST_JOINT.SelectedIndex = 0

        With LST_TEMP
            .Items.Clear()
            .DropDownStyle = ComboBoxStyle.DropDownList
            ' Item data is the temperature derating in thousandths, read by
            ' LST_TEMP_SelectedIndexChanged for all non-CSA methods.
            .Items.Add((New LISTITEM("250 F (121 C) or less", 1000)))
            .Items.Add((New LISTITEM("251 F (122 C) to 300 F (149 C)", 967)))
            .Items.Add((New LISTITEM("301 F (150 C) to 350 F (177 C)", 933)))
            .Items.Add((New LISTITEM("351 F (177 C) to 400 F (204 C)", 900)))
            .Items.Add((New LISTITEM("401 F (205 C) to 450 F (232 C)", 867)))
        End With
        ' Starts at the 1000 entry, a factor of 1.000.
        FNCT_LIST.Set_List_Itemdata(LST_TEMP, 1000)
        Exit Sub
    End Sub

    '*********************************************************************************************
    'FUNCTION:
    '       Make_B318_2007_List - SUBROUTINE
    'USE:
    '       Populate the list boxes for this form.
    '*********************************************************************************************
    Sub Make_B318_2007_List()
        ' Five classes with item data 1 to 5. These match the B31.8 cases in Get_Loc_Exception and
        ' Set_Loc_Factor, where 1 gives 0.8 and 5 gives 0.4. The default is data 5.
        With LST_LOC
            .Items.Clear()
            .Items.Add((New LISTITEM("Class 1, Division 1", 1)))
            .Items.Add((New LISTITEM("Class 1, Division 2", 2)))
            .Items.Add((New LISTITEM("Class 2", 3)))
            .Items.Add((New LISTITEM("Class 3", 4)))
            .Items.Add((New LISTITEM("Class 4", 5)))
        End With
        FNCT_LIST.Set_List_Itemdata(LST_LOC, 5)

        With CK_LST_EXCEP
            .Items.Clear()
            .Items.Add((New LISTITEM(" None", 0)))
            ' Each exception has its own code here, from 0 to 15, and Get_Loc_Exception groups
            ' them by class.
            .Items.Add((New LISTITEM(" Pipelines, Mains, and Service Lines", 1)))
            .Items.Add((New LISTITEM(" Uncased Crossing - Private Road", 2)))
            .Items.Add((New LISTITEM(" Uncased Crossing - Unimproved Public Road", 3)))
            .Items.Add((New LISTITEM(" Uncased Crossing - Hard Surface Road Or Railroad", 4)))
            .Items.Add((New LISTITEM(" Cased Crossing - Private Road", 5)))
            .Items.Add((New LISTITEM(" Cased Crossing - Unimproved Public Road", 6)))
            .Items.Add((New LISTITEM(" Cased Crossing - Hard Surface Road Or Railroad", 7)))
            .Items.Add((New LISTITEM(" Parallel Encroachment - Private Road", 8)))
            .Items.Add((New LISTITEM(" Parallel Encroachment - Unimproved Public Road", 9)))
            .Items.Add((New LISTITEM(" Parallel Encroachment - Hard Surface Road Or Railroad", 10)))
            .Items.Add((New LISTITEM(" Fabricated Assemblies", 11)))
            .Items.Add((New LISTITEM(" Pipelines On Bridges", 12)))
            .Items.Add((New LISTITEM(" Pressure/Flow Control and Metering Stations", 13)))
            .Items.Add((New LISTITEM(" Compressor Station Piping", 14)))
            .Items.Add((New LISTITEM(" Class 1 & 2 Locations Near Concentrations Of People", 15)))
        End With
        ' The rebuilt exception list has nothing checked, so both flags are reset.
        ALT_DATE = 0
        COLD_EXP = 0

        ' The joint entries come from the "PIPE SPEC B318" data, and the first one is selected.
        FNCT_LIST.Make_List_Pipe(LST_JOINT, "PIPE SPEC B318", -1)
        LST_JOINT.SelectedIndex = 0

        With LST_TEMP
            .Items.Clear()
            .DropDownStyle = ComboBoxStyle.DropDownList
            ' The same thousandths table as DOT, read with the same division by 1000.
            .Items.Add((New LISTITEM("250 F (121 C) or less", 1000)))
            .Items.Add((New LISTITEM("251 F (122 C) to 300 F (149 C)", 967)))
            .Items.Add((New LISTITEM("301 F (150 C) to 350 F (176 C)", 933)))
            .Items.Add((New LISTITEM("351 F (177 C) to 400 F (204 C)", 900)))
            .Items.Add((New LISTITEM("401 F (205 C) to 450 F (232 C)", 867)))
        End With
        ' Starts at a temperature factor of 1.000.
        FNCT_LIST.Set_List_Itemdata(LST_TEMP, 1000)

        Exit Sub
    End Sub
    ''' <summary>
    ''' Blanks the four values, unchecks every exception and empties the notes. Method, units, class
    ''' location, joint and temperature are kept.
    ''' </summary>
    Sub Clear_All()
        Dim LOOP_FOR As Short


        '*****Set the local flag to prevent unwanted recalculations.
        CALC_OK = 0

        '*****Clear the list boxes, sets values, and edit boxes
        DAT_LST_OD.Text = ""
        DAT_THICK.Text = ""
        DAT_SMYS.Text = ""
        DAT_P.Text = ""

        With CK_LST_EXCEP
            For LOOP_FOR = 0 To CK_LST_EXCEP.Items.Count - 1
                CK_LST_EXCEP.SetItemChecked(LOOP_FOR, False)
            Next
        End With

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        '*****Clear the answer box
        Clear_Form()

        '*****Set file name variable
        FILENAME = ""
        Me.Text = "Steel Pipe Design Formula..."

        Exit Sub
    End Sub


    ''' <summary>
    ''' The single gate for Enter keys, selection dialogs and exception checks. It runs a full
    ''' Calculate only after the user has pressed Calculate once; otherwise it just marks the result
    ''' stale.
    ''' </summary>
    Sub CK_Calc()
        ' Checks to see if a calculation is allowed
        If CALC_OK <> 0 Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If

    End Sub
#End Region

#Region "UNIT_SET"
    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged

        ' The thickness unit label always mirrors the diameter unit because Calculate converts
        ' both with the same factor. The thickness is then refreshed for the new unit.
        UNITS_THICK.Text = UNIT_LST_DUS.Text
        Set_Wall_T()
        Clear_Form()

        Exit Sub

    End Sub

    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        ' Return recalculates only through CK_Calc.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        ' Changing the unit does not convert the number already typed; the same text is now read
        ' in the new unit, so only the result is invalidated.
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub

    Private Sub UNIT_LST_SUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_SUS.SelectedIndexChanged
        ' As with pressure, the SMYS text is kept and reinterpreted in the new unit.
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_SUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_SUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
            Exit Sub
        End If
    End Sub
#End Region

#Region "Get Version 6.0"
    ''' <summary>
    ''' Reads files whose header is VER_NO, the layout Save_Data writes, in the same order. Unit
    ''' names are matched as stored, with no Convert_Legacy_Units. Errors are skipped, and CALC_OK 0
    ''' keeps the list and check handlers from recalculating.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String)
        On Error Resume Next
        Dim POINT As Short
        Dim F_LOOP As Short
        Dim INPUT_DROP As String
        INPUT_DROP = ""
        ' Set local flag to prevent error messages
        CALC_OK = 0
        POINT = FreeFile()

        VB.FileOpen(POINT, DATAFILE, OpenMode.Input)

        ' Drop the version header
        Input(POINT, INPUT_DROP)

        ' Drop the program version header
        INPUT_DROP = LineInput(POINT)

        ' Pick up the data values
        Dim INPUT_VALUE As Single
        Dim MAX_SELECT As Short
        Dim PREV_SELECT As Short

        Input(POINT, INPUT_VALUE)
        DAT_THICK.Text = Format(INPUT_VALUE, "0.##########")
        Input(POINT, INPUT_VALUE)
        DAT_SMYS.Text = Format(INPUT_VALUE, "0.##########")
        Input(POINT, INPUT_VALUE)
        DAT_P.Text = Format(INPUT_VALUE, "0.##########")
        INPUT_DROP = LineInput(POINT)
        DAT_LST_OD.Text = INPUT_DROP
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(UNIT_LST_DUS, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(UNIT_LST_SUS, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(UNIT_LST_PUS, INPUT_DROP)
        Input(POINT, INPUT_VALUE)
        ' The method is selected before the location, joint, temperature and exception restores.
        ' The lists are rebuilt for that method first, and the stored exception indices then point
        ' into the right list.
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, CShort(INPUT_VALUE))
        LST_METHOD_SelectedIndexChanged(LST_METHOD, New System.EventArgs())
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(LST_LOC, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(LST_JOINT, INPUT_DROP)
        INPUT_DROP = LineInput(POINT)
        FNCT_LIST.Set_List(LST_TEMP, INPUT_DROP)

        ' Reads the count, then that many item indices, checking each one. Each check runs the
        ' ItemCheck handler, which updates flags and DAT_EXCEP. An index beyond the list raises an
        ' error that On Error Resume Next skips.
        Input(POINT, MAX_SELECT)
        For F_LOOP = 1 To MAX_SELECT
            Input(POINT, PREV_SELECT)
            CK_LST_EXCEP.SetItemChecked(PREV_SELECT, True)
        Next F_LOOP
        Input(POINT, CALC_ITEM)
        LOCAL_TITLE = LineInput(POINT)
        LOCAL_PROJECT = LineInput(POINT)
        LOCAL_PREPARED = LineInput(POINT)
        LOCAL_REVIEWED = LineInput(POINT)
        LOCAL_NOTES = CalcNotes.Notes_IO(POINT)

        VB.FileClose(POINT)
        On Error GoTo 0

        ' Calculate the selected item
        Select Case CALC_ITEM
            ' The stored unknown is re-marked through Calc_Click; Calculate is not run.
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 3
                Calc_Click(CALC_LBL_P, DAT_P)
        End Select
        Set_Wall_T()
        Clear_Form()

        Exit Sub
    End Sub
#End Region

#Region "Location Factor Subroutines"
    '*********************************************************************************************
    'FUNCTION:
    '       Get_Loc_Exception - FUNCTION
    'USE:
    '       Get the location exception information.
    '*********************************************************************************************
    Public Function Get_Loc_Exception(ByVal IDX As Short) As Single
        ' Returns the location factor for one exception item under the current METHOD and
        ' CLASS_LOC, keyed by the item's data code. A METHOD, class or code with no matching case
        ' leaves 1.0. Example: DOT Class 1 with code 6 gives 0.5; B31.8 with CLASS_LOC 3 and code
        ' 4 gives 0.5.
        Dim F_POINT As Short
        Dim LOC_EX As Single

        On Error Resume Next
        LOC_EX = 1.0#
        ' ItemData is read late-bound from the list item.
        F_POINT = CK_LST_EXCEP.Items.Item(IDX).ItemData
        Select Case METHOD

            ' Codes -1 and -2 fall to Case Else and get the factor for no exception, so they never
            ' lower the minimum on their own.
            Case 0
                Select Case CLASS_LOC
                    Case 1
                        Select Case F_POINT
                            Case 1, 2, 3, 4, 5
                                LOC_EX = 0.6
                            Case 6, 7
                                LOC_EX = 0.5
                            ' Codes 0 and any code without its own case give the plain Class 1
                            ' factor of 0.72.
                            Case Else
                                LOC_EX = 0.72
                        End Select
                    Case 2
                        Select Case F_POINT
                            Case 2
                                LOC_EX = 0.5
                            Case 6, 7
                                LOC_EX = 0.5
                            Case Else
                                LOC_EX = 0.6
                        End Select
                    Case 3
                        LOC_EX = 0.5
                    Case 4
                        LOC_EX = 0.4
                End Select
            Case 1
                Select Case CLASS_LOC
                    Case 1
                        Select Case F_POINT
                            Case 3, 4, 10, 11, 12, 13
                                LOC_EX = 0.6
                            Case 14, 15
                                LOC_EX = 0.5
                            Case 6, 7
                                LOC_EX = 0.72
                            Case Else
                                LOC_EX = 0.8
                        End Select
                    Case 2
                        Select Case F_POINT
                            Case 3, 4, 10, 11, 12, 13
                                LOC_EX = 0.6
                            Case 14, 15
                                LOC_EX = 0.5
                            Case Else
                                LOC_EX = 0.72
                        End Select
                    Case 3
                        Select Case F_POINT
                            Case 4, 14, 15
                                LOC_EX = 0.5
                            Case Else
                                LOC_EX = 0.6
                        End Select
                    Case 4
                        LOC_EX = 0.5
                    Case 5
                        LOC_EX = 0.4
                End Select
            ' CSA codes, which several list entries share: in Class 1, code 2 (sour general or
            ' cased crossing) gives 0.9 and code 4 gives 0.625. In Classes 3 and 4, only codes 0
            ' and 1 keep the class factor.
            Case 2
                Select Case CLASS_LOC
                    Case 1
                        Select Case F_POINT
                            Case 4
                                LOC_EX = 0.625
                            Case 3, 5
                                LOC_EX = 0.75
                            Case 2
                                LOC_EX = 0.9
                            Case Else
                                LOC_EX = 1.0
                        End Select
                    Case 2
                        Select Case F_POINT
                            Case 3, 4
                                LOC_EX = 0.625
                            Case 2, 5
                                LOC_EX = 0.75
                            Case Else
                                LOC_EX = 0.9
                        End Select
                    Case 3
                        Select Case F_POINT
                            Case 0, 1
                                LOC_EX = 0.7
                            Case Else
                                LOC_EX = 0.625
                        End Select
                    Case 4
                        Select Case F_POINT
                            Case 0, 1
                                LOC_EX = 0.55
                            Case Else
                                LOC_EX = 0.5
                        End Select
                End Select
            ' Under the alternative method, ALT_DATE raises the crossing factors: 0.5 becomes 0.56
            ' and 0.6 becomes 0.67. Class 3 is 0.56 whatever is checked.
            Case 3
                Select Case CLASS_LOC
                    Case 1
                        Select Case F_POINT
                            Case 0              ' None
                                LOC_EX = 0.8
                            Case 6, 7
                                If ALT_DATE <> 0 Then
                                    LOC_EX = 0.56
                                Else
                                    LOC_EX = 0.5
                                End If
                            Case 1 To 5
                                If ALT_DATE <> 0 Then
                                    LOC_EX = 0.67
                                Else
                                    LOC_EX = 0.6
                                End If
                            Case Else
                                LOC_EX = 0.8
                        End Select
                    Case 2
                        Select Case F_POINT
                            Case 0              ' None
                                LOC_EX = 0.67
                            Case 2, 6, 7
                                If ALT_DATE <> 0 Then
                                    LOC_EX = 0.56
                                Else
                                    LOC_EX = 0.5
                                End If
                            ' Any other code in Class 2 gives 0.6, or 0.67 when ALT_DATE is set.
                            Case Else
                                LOC_EX = 0.6
                                If ALT_DATE <> 0 Then
                                    LOC_EX = 0.67
                                Else
                                    LOC_EX = 0.6
                                End If
                        End Select
                    Case 3
                        LOC_EX = 0.56
                End Select
        End Select
        On Error GoTo 0
        Get_Loc_Exception = LOC_EX
        Exit Function
    End Function

    '*********************************************************************************************
    'FUNCTION:
    '       Set_Loc_Factor - SUBROUTINE
    'USE:
    '       Set the location exceptions factor based on the selected location and exceptions.
    '*********************************************************************************************
    Sub Set_Loc_Factor(ByRef IDX As Short, ByVal SKIP_IDX As Short)
        ' Starts from the class factor with no exception and keeps the smallest factor among the
        ' checked exceptions. IDX and SKIP_IDX handle the item whose check is changing: inside
        ' ItemCheck, GetItemChecked still reports its old state. SKIP_IDX 0 includes IDX and 1
        ' leaves it out. Example: B31.8 "Class 2" (CLASS_LOC 3) starts at 0.6, and checking code 4
        ' lowers it to 0.5.
        Dim I_LOOP As Short
        Dim LINE_DATA As Single
        Dim LOC_EX As Single

        LOC_EX = 1.0#
        Select Case METHOD
            Case 0
                Select Case CLASS_LOC
                    Case 1
                        LOC_EX = 0.72
                    Case 2
                        LOC_EX = 0.6
                    Case 3
                        LOC_EX = 0.5
                    Case 4
                        LOC_EX = 0.4
                End Select
            Case 1
                Select Case CLASS_LOC
                    Case 1
                        LOC_EX = 0.8
                    Case 2
                        LOC_EX = 0.72
                    Case 3
                        LOC_EX = 0.6
                    Case 4
                        LOC_EX = 0.5
                    Case 5
                        LOC_EX = 0.4
                End Select
            Case 2
                Select Case CLASS_LOC
                    Case 1
                        LOC_EX = 1.0
                    Case 2
                        LOC_EX = 0.9
                    Case 3
                        LOC_EX = 0.7
                    Case 4
                        LOC_EX = 0.55
                End Select
            Case 3
                Select Case CLASS_LOC
                    Case 1
                        LOC_EX = 0.8
                    Case 2
                        LOC_EX = 0.67
                    Case 3
                        LOC_EX = 0.56
                End Select
        End Select

        ' Each checked item other than IDX is compared against the running minimum.
        For I_LOOP = 0 To CK_LST_EXCEP.Items.Count - 1
            ' Skip the item being set if the skip flag is true
            If I_LOOP <> IDX Then
                If CK_LST_EXCEP.GetItemChecked(I_LOOP) = True Then
                    LINE_DATA = Get_Loc_Exception(I_LOOP)
                    If LINE_DATA < LOC_EX Then LOC_EX = LINE_DATA
                End If
            Else
                ' IDX counts only when the caller says it is being checked.
                If SKIP_IDX < 1 Then
                    LINE_DATA = Get_Loc_Exception(IDX)
                    If LINE_DATA < LOC_EX Then LOC_EX = LINE_DATA
                End If
            End If
        Next I_LOOP

        ' With the cold-expansion item checked, the minimum is multiplied by 0.75; for example,
        ' 0.5 becomes 0.375. The printout's comment refers to this step.
        If COLD_EXP <> 0 Then
            LOC_EX = LOC_EX * 0.75
        End If
        ' DAT_EXCEP is the value Calculate reads, formatted with DEC(39).
        DAT_EXCEP.Text = Format$(LOC_EX, FNCT_DEC.DEC(39).FORMAT_STR)

    End Sub
#End Region

#Region "Handle CSA List"
    ''' <summary>
    ''' Runs before the check state changes, so e.NewValue gives the new state (1 when checked) and
    ''' GetItemChecked still gives the old one. Code -2 drives COLD_EXP and code -1 drives ALT_DATE.
    ''' These flags are set before Set_Loc_Factor runs so the new factor uses them.
    ''' </summary>
    Private Sub LST_CKEXCEP_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CK_LST_EXCEP.ItemCheck
        Dim IDX As Short
        Dim NEWVAL As Short
        Dim I_LOOP As Short
        Dim LOCEXVALUE As Single
        Dim F_POINT As Short

        IDX = e.Index
        NEWVAL = e.NewValue
        F_POINT = CShort(FNCT_LIST.Get_List_ItemData_Idx(CK_LST_EXCEP, IDX))
        LOCEXVALUE = CSng(FNCT_CVAL.CVal(DAT_EXCEP.Text))

        Select Case F_POINT
            ' The flag item is left out of the minimum (SKIP_IDX 1) because its own factor is the
            ' plain class factor. Checking it unchecks " None".
            Case -2
                If NEWVAL = 1 Then
                    COLD_EXP = 1
                    CK_LST_EXCEP.SetItemChecked(0, False)
                Else
                    COLD_EXP = 0
                End If
                Set_Loc_Factor(IDX, 1)
            ' ALT_DATE changes the crossing factors, so the minimum is recomputed with the new
            ' flag.
            Case -1
                If NEWVAL = 1 Then
                    ALT_DATE = 1
                    CK_LST_EXCEP.SetItemChecked(0, False)
                Else
                    ALT_DATE = 0
                End If
                Set_Loc_Factor(IDX, 1)
            Case Else
                ' Checking a real exception unchecks " None" (index 0); checking " None" unchecks
                ' every other item. Each of those nested changes re-enters this handler and
                ' updates the factor first. The outer Set_Loc_Factor(IDX, 0) then includes the
                ' newly checked item.
                If NEWVAL = 1 Then
                    ' none not checked (unchecking none has not yet happened)
                    If F_POINT <> 0 Then
                        CK_LST_EXCEP.SetItemChecked(0, False)
                    Else
                        For I_LOOP = 1 To CK_LST_EXCEP.Items.Count - 1
                            CK_LST_EXCEP.SetItemChecked(I_LOOP, False)
                        Next I_LOOP
                    End If
                    Set_Loc_Factor(IDX, 0)
                Else
                    ' An item being unchecked is left out of the minimum.
                    Set_Loc_Factor(IDX, 1)
                End If
        End Select
        ' Recalculates only if Calculate has been pressed; otherwise it just invalidates the
        ' result.
        CK_Calc()

    End Sub
    Private Sub CalcSDesign_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus starts on the method list, since the method decides every other list.
        LST_METHOD.Focus()
    End Sub

    ''' <summary>
    ''' Builds the CSA lists. Location item data 1 to 4 match the CSA cases in Get_Loc_Exception and
    ''' Set_Loc_Factor (1.0, 0.9, 0.7, 0.55), and the default is Class 4. Several exceptions share a
    ''' code and so share a factor.
    ''' </summary>
    Sub Make_CSA_Lists()
        With LST_LOC
            .Items.Clear()
            .Items.Add((New LISTITEM("Class 1", 1)))
            .Items.Add((New LISTITEM("Class 2", 2)))
            .Items.Add((New LISTITEM("Class 3", 3)))
            .Items.Add((New LISTITEM("Class 4", 4)))
        End With
        FNCT_LIST.Set_List_Itemdata(LST_LOC, 4)

        With CK_LST_EXCEP
            .Items.Clear()
            .Items.Add((New LISTITEM(" None", 0)))
            .Items.Add((New LISTITEM(" Gas - General", 1)))
            .Items.Add((New LISTITEM(" Gas - Cased Crossing", 1)))
            .Items.Add((New LISTITEM(" Gas - Uncased Road Crossing", 3)))
            .Items.Add((New LISTITEM(" Gas - Uncased Railway Crossing", 4)))
            .Items.Add((New LISTITEM(" Gas - Station", 4)))
            .Items.Add((New LISTITEM(" Gas - Other", 5)))
            .Items.Add((New LISTITEM(" Sour Service - General", 2)))
            .Items.Add((New LISTITEM(" Sour Service - Cased Crossing", 2)))
            .Items.Add((New LISTITEM(" Sour Service - Uncased Road Crossing", 3)))
            .Items.Add((New LISTITEM(" Sour Service - Uncased Railway Crossing", 4)))
            .Items.Add((New LISTITEM(" Sour Service - Station", 4)))
            .Items.Add((New LISTITEM(" Sour Service - Other", 5)))
        End With
        ALT_DATE = 0
        COLD_EXP = 0

        ' Joint item data in hundredths: 100 gives 1.000 and continuous welded 60 gives 0.600.
        ' Calculate then applies the further CSA factor of 0.8.
        With LST_JOINT
            .Items.Clear()
            .Items.Add((New LISTITEM("Seamless", 100)))
            .Items.Add((New LISTITEM("Electric Welded", 100)))
            .Items.Add((New LISTITEM("Submerged Arc Welded", 100)))
            .Items.Add((New LISTITEM("Continuous Welded", 60)))
        End With
        LST_JOINT.SelectedIndex = 0

        ' The temperature box becomes editable so any temperature can be typed. Texts such as "150
        ' C" are parsed with CVal and passed to Calc_T_CSA; the item data is not used for CSA.
        With LST_TEMP
            .Items.Clear()
            .DropDownStyle = ComboBoxStyle.DropDown
            .Items.Add((New LISTITEM("120 C", 1000)))
            .Items.Add((New LISTITEM("150 C", 970)))
            .Items.Add((New LISTITEM("180 C", 930)))
            .Items.Add((New LISTITEM("200 C", 910)))
            .Items.Add((New LISTITEM("230 C", 870)))
        End With
        FNCT_LIST.Set_List_Itemdata(LST_TEMP, 1000)
    End Sub
    ''' <summary>
    ''' Temperature factor by segments: up to 120 gives 1.0, and each higher range interpolates
    ''' between its end points (120→1.0, 150→0.97, 180→0.93, 200→0.91, 230→0.87). Anything above
    ''' 200, including above 230, goes to the last segment.
    ''' </summary>
    Public Function Calc_T_CSA(ByVal T As Single) As Single
        Calc_T_CSA = 0.0#
        Select Case T
            Case Is <= 120
                Calc_T_CSA = 1.0#
            Case Is <= 150
                Calc_T_CSA = FNCT_CALC.Calc_Interpolate(T, 120, 150, 1, 0.97)
            Case Is <= 180
                Calc_T_CSA = FNCT_CALC.Calc_Interpolate(T, 150, 180, 0.97, 0.93)
            Case Is <= 200
                Calc_T_CSA = FNCT_CALC.Calc_Interpolate(T, 180, 200, 0.93, 0.91)
            Case Else
                Calc_T_CSA = FNCT_CALC.Calc_Interpolate(T, 200, 230, 0.91, 0.87)
        End Select
    End Function
#End Region
    Private Sub LST_TEMP_TextChanged(sender As Object, e As EventArgs) Handles LST_TEMP.TextChanged
        ' Forwards text edits to the selection handler so a typed CSA temperature updates DAT_TEMP
        ' as it is typed.
        LST_TEMP_SelectedIndexChanged(LST_TEMP, New EventArgs)
    End Sub

#Region "Diameter List Changed"
    Private Sub DAT_LST_OD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
        ' A new diameter selection refreshes the thickness for the current unknown and invalidates
        ' the result.
        Set_Wall_T()
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Thickness as the unknown is left alone. Diameter as the unknown unmarks the thickness so it
    ''' can be typed. Otherwise Set_Dat_Lst_OD looks up the OD text and fills the thickness in the
    ''' selected diameter unit.
    ''' </summary>
    Public Sub Set_Wall_T()
        Select Case CALC_ITEM
            Case 1
            Case 0
                FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
            Case Else
                FNCT_LIST.Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
        End Select
    End Sub
#End Region

#Region "File Routing"
    '*********************************************************************************************
    'FUNCTION:
    '       File_Router - FUNCTION
    'USE:
    '       Read a data file with the reader for its version header.
    '*********************************************************************************************
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        ' Returns 1 after reading with the reader for the header, 0 when the header text is
        ' "CANCEL", and -1 for an unknown header.
        File_Router = 0
        Select Case ver_str
            Case "GC40_SPD"
                Get_GC40(filename)
            Case "GC50_SPD"
                Get_GC50(filename)
            Case VER_NO
                Get_GC60(filename)
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function
        End Select
        File_Router = 1
    End Function
#End Region

#Region "Context Menu"
    Private Sub CMD_CON_MEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        ' The small button opens the context menu holding the duplicate-calculation command.
        FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
        ' Creates a second instance of this form, which its constructor attaches to the main
        ' window as an MDI child, and hands both forms to Open_Duplicate_Form.
        Dim DUP_FORM As New CalcSDesign
        FNCT_FORMS.Open_Duplicate_Form(Me, DUP_FORM)
    End Sub
#End Region

End Class
