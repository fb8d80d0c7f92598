Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcLowering
    Inherits System.Windows.Forms.Form

    'Variables for Print Note

    'Variables for ini File Path

    'Current Version Number

    'Form Title

    'Output File Extension

    'Variable Used to Determine if Form is Loading

    'Variable Used to Determine if Changes Have Been Made

    ''' <summary>
    ''' The five Back buttons all call TB_Back with the index of the tab that is showing now, so
    ''' they behave the same on every page.
    ''' </summary>
    Private Sub CMD_BACK1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK1.Click

        TB_Back((TB.SelectedIndex))

    End Sub

    Private Sub CMD_BACK2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK2.Click

        TB_Back((TB.SelectedIndex))

    End Sub

    Private Sub CMD_BACK3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK3.Click

        TB_Back((TB.SelectedIndex))

    End Sub

    Private Sub CMD_BACK4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BACK4.Click

        TB_Back((TB.SelectedIndex))

    End Sub

    Private Sub CMD_BACK5_Click(sender As Object, e As EventArgs) Handles CMD_BACK5.Click

        TB_Back((TB.SelectedIndex))

    End Sub

    ''' <summary>
    ''' Steps back from current_tab to the nearest enabled page and wraps from the first page to the
    ''' last. For example, with four pages and current 0, the index becomes -1 and wraps to 3; if
    ''' page 3 is disabled it tries 2 next. The loop ends only by selecting a page.
    ''' </summary>
    Sub TB_Back(ByVal current_tab As Integer)

        Dim nextform As Short
        Dim tab_count As Short

        tab_count = TB.TabCount
        nextform = current_tab - 1

        Do
            If nextform < 0 Then
                nextform = tab_count - 1
            End If

            If TB.TabPages(nextform).Enabled = True Then

                TB.SelectedIndex = nextform

                Exit Sub

            End If

            nextform = nextform - 1

        Loop

    End Sub

    ''' <summary>
    ''' Clear_Form runs first, so old outputs, the chart and CALC_DONE are reset before Calculate.
    ''' Clear_Form also sets CHANGED to 1.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click

        'Clear All Contents Of The Form
        Clear_Form()

        'Indicate Calculation Is Possible
        CALC_OK = 1

        Calculate()

    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

        Clear_All()

    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        ' The save question appears only when a file name exists and CHANGED is nonzero. Cancel
        ' returns without closing; Yes writes to FILENAME before the form closes.
        If FILENAME <> "" And CHANGED <> 0 Then

            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel, "LantaNia Message...")

                Case MsgBoxResult.Cancel

                    Exit Sub

                Case MsgBoxResult.Yes

                    If Not Save_Data(FILENAME) Then Exit Sub

            End Select

        End If

        ' A zero here lets FormClosed write the current inputs to the form's ini file.
        CANCEL_OK = 0

        Close()

    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click

        ' Marks the close as a cancel so FormClosed does not write the ini file. Save_Form still
        ' runs.
        CANCEL_OK = 1

        Close()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

        ' Help is looked up by the form's Name, the same key that Enable_Help_CMD receives at
        ' load.
        Show_Help_PDF(Name)

    End Sub

    Private Sub CMD_NEXT1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT1.Click

        ' All five Next buttons call TB_Next with the current tab index.
        Call TB_Next(CShort(TB.SelectedIndex))

    End Sub

    Private Sub CMD_NEXT2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT2.Click

        Call TB_Next(CShort(TB.SelectedIndex))

    End Sub

    Private Sub CMD_NEXT3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NEXT3.Click

        Call TB_Next(CShort(TB.SelectedIndex))

    End Sub


    Private Sub CMD_NEXT4_Click(sender As Object, e As EventArgs) Handles CMD_NEXT4.Click

        Call TB_Next(CShort(TB.SelectedIndex))

    End Sub

    Private Sub CMD_Next5_Click(sender As Object, e As EventArgs) Handles CMD_NEXT5.Click

        Call TB_Next(CShort(TB.SelectedIndex))

    End Sub
    ''' <summary>
    ''' Works like TB_Back but steps forward. For example, with four pages and current 3, the index
    ''' becomes 4 and wraps to 0; disabled pages are passed over.
    ''' </summary>
    Sub TB_Next(ByVal current_tab As Short)

        Dim nextform As Short
        Dim tab_count As Short

        tab_count = TB.TabCount
        nextform = current_tab + 1

        Do
            If nextform >= tab_count Then
                nextform = 0
            End If

            If TB.TabPages(nextform).Enabled = True Then
                TB.SelectedIndex = nextform
                Exit Sub
            End If

            nextform = nextform + 1

        Loop

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

        ' The five note strings go to Show_Notes, and Save_Data later writes whatever they hold.
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' Get_File receives the form, FILENAME, the extension and the title. Only a True result
        ' resets the calculation flag, the outputs and the chart, and puts the lower-cased
        ' FILENAME in the caption.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = True Then
            CALC_OK = 0

            Clear_Form()

            Clear_Chart()

            Hide_Chart()

            Me.Text = "Pipe Lowering - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click

        Dim idx As Short

        Dim BOUT As Short
        Dim ENT As Short
        Dim BNAME As String
        Dim MEMO As String
        Dim ODS As String
        Dim WTS As String
        Dim AREAS As String

        BOUT = 0
        ENT = 0
        BNAME = ""
        MEMO = ""
        ODS = ""
        WTS = ""
        AREAS = ""

        ' A result of -1 from Get_Pipe_Idx is taken as no entry for the size code, so a warning is
        ' shown instead of the details dialog.
        idx = Get_Pipe_Idx(DAT_LST_OD.Text)

        If idx <> -1 Then

            ' The counters and strings start at zero or empty and are handed to Show_Device with
            ' the index that was found.
            Call Show_Device(BOUT, ENT, idx, BNAME, MEMO, ODS, WTS, AREAS)

        Else

            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "LantaNia Warning...")

        End If

    End Sub


    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        ' SetPrint reports a cancel through the shared APP_CANCEL flag; any nonzero value skips
        ' printing.
        SetPrint.ShowDialog()

        If APP_CANCEL <> 0 Then

            Exit Sub

        End If

        Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the save dialog is abandoned. Any other result writes the
        ' inputs to FILENAME and updates the caption.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            If Not Save_Data(FILENAME) Then Exit Sub

            Me.Text = "Pipe Lowering - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click

        ' The current size code goes to SelectPipe through PIPE_SELECT_LAST_CODE. The chosen code
        ' comes back the same way and is applied only when APP_CANCEL is 0.
        PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text

        SelectPipe.ShowDialog()

        If APP_CANCEL = 0 Then

            Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)

        End If

    End Sub

    ''' <summary>
    ''' SelectData is driven through shared globals: value, unit and style go in. On return,
    ''' APP_CANCEL decides whether the edited value and unit are copied back before CK_Calc runs.
    ''' </summary>
    Private Sub CMD_SMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SMYS.Click
        SET_SELECT_VAL = DAT_SMYS.Text
        SET_SELECT_UNIT = UNIT_LST_SMYS.Text

        ' Method item data of 0 or 1 selects style 2 and any other value selects 7. The one method
        ' added in Load carries 0, so it gets style 2.
        Select Case Get_List_Itemdata(LST_METHOD)
            Case 0 To 1
                SET_SELECT_STYLE = 2
            Case Else
                SET_SELECT_STYLE = 7
        End Select

        SelectData.ShowDialog()

        If APP_CANCEL <> 0 Then
            Exit Sub
        End If

        DAT_SMYS.Text = SET_SELECT_VAL

        Set_List(UNIT_LST_SMYS, SET_SELECT_UNIT)

        CK_Calc()
    End Sub

    Private Sub CMD_THRM_EXP_Click(sender As Object, e As EventArgs) Handles CMD_SEL_XC.Click
        SET_SELECT_VAL = DAT_XCOEFF.Text
        SET_SELECT_UNIT = UNIT_LST_XUS.Text
        ' The same SelectData exchange as for yield strength, with style 4, for the expansion
        ' coefficient and its unit list.
        SET_SELECT_STYLE = 4

        SelectData.ShowDialog()

        If APP_CANCEL <> 0 Then
            Exit Sub
        End If

        DAT_XCOEFF.Text = SET_SELECT_VAL

        Set_List(UNIT_LST_XUS, SET_SELECT_UNIT)

        CK_Calc()
    End Sub

    Private Sub CMD_MOD_ELST_Click(sender As Object, e As EventArgs) Handles CMD_SEL_MOD.Click
        SET_SELECT_VAL = DAT_EMOD.Text
        SET_SELECT_UNIT = UNIT_LST_MODUS.Text
        ' Style 3 is used for the modulus, and the returned unit is set in UNIT_LST_MODUS.
        SET_SELECT_STYLE = 3

        SelectData.ShowDialog()

        If APP_CANCEL <> 0 Then
            Exit Sub
        End If

        DAT_EMOD.Text = SET_SELECT_VAL

        Set_List(UNIT_LST_MODUS, SET_SELECT_UNIT)

        CK_Calc()
    End Sub

    Private Sub CMD_POIS_RAT_Click(sender As Object, e As EventArgs) Handles CMD_SEL_POIS.Click
        SET_SELECT_VAL = DAT_POISSON.Text
        ' Poisson's ratio has no unit, so only the value and style 19 are exchanged and no unit
        ' list is touched.
        SET_SELECT_STYLE = 19

        SelectData.ShowDialog()

        If APP_CANCEL <> 0 Then
            Exit Sub
        End If

        DAT_POISSON.Text = SET_SELECT_VAL

        CK_Calc()
    End Sub
    Private Sub DAT_DEPTH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


        Clear_Form()

    End Sub

    Private Sub DAT_LST_OD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
        ' Set_Dat_Lst_OD gets the new size code and diameter unit with the thickness box and
        ' tooltip. Clear_Form then drops the results that belong to the old size.
        Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)

        Clear_Form()
    End Sub

    Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress

        ' Set_Calc runs on the thickness box for every key, before Form_Key_Press_Clear handles
        ' the key. A Return key starts CK_Calc.
        Set_Calc(DAT_THICK, 0, 0, TT)

        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = Windows.Forms.Keys.Return Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_P_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' Text edits in the inputs call Clear_Form, so the results shown are cleared whenever one
        ' of these handlers fires.
        Clear_Form()

    End Sub

    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' Form_Got_Focus receives the box that has just gained focus.
        Form_Got_Focus(DAT_P)

    End Sub

    Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)

        ' Form_Key_Press_Clear returns the key code, and only Return starts CK_Calc.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = Windows.Forms.Keys.Return Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_SMYS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


        Clear_Form()

    End Sub

    Private Sub DAT_SMYS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


        Form_Got_Focus(DAT_SMYS)

    End Sub

    Private Sub DAT_SMYS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)

        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = Windows.Forms.Keys.Return Then
            CK_Calc()
        End If

    End Sub

    Private Sub DAT_THICK_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


        Clear_Form()

    End Sub

    Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


        Form_Got_Focus(DAT_THICK)

    End Sub

    Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)

        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = Windows.Forms.Keys.Return Then
            CK_Calc()
        End If

    End Sub

    Private Sub CalcLowering_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Set Calculation Completion Indicator

        CALC_OK = 0
        ' While FORM_LOADING is 1, Clear_Form returns right after setting CHANGED, so filling
        ' lists and loading the ini file here does not clear outputs. It goes back to 0 at the end
        ' of Load.
        FORM_LOADING = 1
        CALC_DONE = 0

        'Set Calculate Button Caption
        CMD_CALC.Text = "*** Ca&lculate ***"

        'Set Start Position For Form
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        'Check if Help Provider is Available
        Enable_Help_CMD(Me.Name, CMD_HELP)

        'Set Application Form To Show Without Notes Button

        APPFORM(FORMNO).STYLE = 1

        'Set Number of Decimal Places
        DEC(33).FORMAT_STR = Set_Dec(0)
        ' DEC entries 33 and 32 are set through Set_Dec to 0 and 3 decimal places.
        DEC(32).FORMAT_STR = Set_Dec(3)


        LBL_NOGRAPH.Visible = True

        'Make Size List
        Make_List_Prop(DAT_LST_OD, "PIPE", -1)


        ' The modulus, pressure, stress and yield strength lists all use the PUS unit set, while
        ' the pipe-soil and station lists use LUS.
        Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        Make_List_Units(UNIT_LST_XUS, "XUS", -1)
        Make_List_Units(UNIT_LST_MODUS, "PUS", -1)
        Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        Make_List_Units(UNIT_LST_SUS, "PUS", -1)
        Make_List_Units(UNIT_LST_DUS, "DUS", -1)
        Make_List_Units(UNIT_LST_SMYS, "PUS", -1)
        Make_List_Units(UNIT_LST_ZUS, "LUS", -1)
        Make_List_Units(UNIT_LST_STAUS, "LUS", -1)
        Make_List_Units(UNIT_LST_RHOUS, "DENSITY_WT", -1)

        ' This is the only method added here, and its item data is 0.
        LST_METHOD.Items.Add(New LISTITEM("American Petroleum Institute Recommended Practice 1117 - In-Service Pipe Movement", 0))

        'Set Background Color for Output Boxes
        DAT_LTRENCH.BackColor = Set_VB_Color(8454143)
        DAT_STRESSAVAIL.BackColor = Set_VB_Color(8454143)

        ' GRD_OTHER and GRD_EXPROFILE get named Value Type and Value columns. All three grids use
        ' programmatic sort mode, so clicking a column header does not reorder rows by itself.
        With GRD_OTHER
            .ColumnCount = 2

            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(-2147483640)

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False

            Dim i As Integer

            .Columns(0).Name = "Value Type"
            .Columns(1).Name = "Value"

            For i = 0 To .Columns.Count - 1
                .Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
        End With

        With GRD_EXPROFILE
            .ColumnCount = 2

            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(-2147483640)

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False

            Dim i As Integer

            .Columns(0).Name = "Value Type"
            .Columns(1).Name = "Value"

            For i = 0 To .Columns.Count - 1
                .Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
        End With
        ' GRD_LOPROFILE gets two columns, but no column names are set here.
        With GRD_LOPROFILE
            .ColumnCount = 2

            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(-2147483640)

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False

            Dim i As Integer

            For i = 0 To .Columns.Count - 1
                .Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
        End With

        'Load Initialization File
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        'Show First Tab
        TB_SelectedIndexChanged(Nothing, New System.EventArgs())

        ' Calling the tab-change handler directly, with Nothing as the sender, sets up the page
        ' that is showing before loading ends.
        FORM_LOADING = 0

    End Sub

    Private Sub CalcLowering_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dim iniFile As String

        ' Only a close that is not a cancel writes the inputs to the form name plus ".ini" under
        ' FRM_INI_PATH.
        If CANCEL_OK = 0 Then

            iniFile = FRM_INI_PATH & Me.Name & ".ini"

            Save_Data(iniFile)

        End If

        ' Save_Form runs on every close, including a cancel, with the same FORMNO that Load
        ' uses.
        Save_Form(Me, FORMNO, TB.SelectedIndex, 1)

    End Sub

    Function Save_Data(ByRef FILE As String) As Boolean

        ' Any failing statement, such as an unwritable path, jumps to SaveFailed, which closes the
        ' file and shows the program's error message; the result tells the caller whether it saved.
        On Error GoTo SaveFailed

        Dim FNO As Short

        FNO = FreeFile()

        ' OpenMode.Output creates the file, or truncates it if it already exists.
        FileOpen(FNO, FILE, OpenMode.Output)

        ' The order of the fields is the file layout, so code that reads the file must follow it
        ' exactly. WriteLine writes values in quoted, comma-delimited form, while PrintLine writes
        ' text as it stands.
        PrintLine(FNO, VER_NO)
        WriteLine(FNO, PRGM_VER)

        WriteLine(FNO, DAT_LST_OD.Text)

        WriteLine(FNO, CVal(DAT_THICK.Text)) 'Wall Thickness
        WriteLine(FNO, CVal(DAT_P.Text)) 'Maximum Allowable Operating Pressure
        WriteLine(FNO, CVal(DAT_SMYS.Text)) 'Specified Minimum Yield Strength
        WriteLine(FNO, CVal(DAT_XCOEFF.Text)) 'Thermal Expansion Coefficient
        WriteLine(FNO, CVal(DAT_EMOD.Text)) 'Youngs Modulus
        WriteLine(FNO, CVal(DAT_POISSON.Text)) 'Poissons Ratio

        WriteLine(FNO, CVal(DAT_TI.Text)) 'Installation Temperature
        WriteLine(FNO, CVal(DAT_TO.Text)) 'Operationg Temperature
        WriteLine(FNO, CVal(DAT_ZPIPE.Text)) 'Pipe Soil Interaction
        WriteLine(FNO, CVal(DAT_DFACT.Text)) 'Safety Factor
        WriteLine(FNO, CVal(DAT_RHOMTRL.Text)) 'Density Of Pipe Material (Mild Carbon Steel)
        WriteLine(FNO, CVal(DAT_INTERVAL.Text)) 'Interval Spacing
        WriteLine(FNO, CVal(DAT_PIPE_OBST.Text)) 'Distance Between Pipe and Obstruction
        ' The method item data comes after the numeric inputs, followed by the unit names in a
        ' fixed order, written unquoted.
        PrintLine(FNO, Get_List_Itemdata(LST_METHOD))

        PrintLine(FNO, UNIT_LST_DUS.Text)
        PrintLine(FNO, UNIT_LST_SMYS.Text)
        PrintLine(FNO, UNIT_LST_PUS.Text)
        PrintLine(FNO, UNIT_LST_TUS.Text)
        PrintLine(FNO, UNIT_LST_XUS.Text)
        PrintLine(FNO, UNIT_LST_MODUS.Text)
        PrintLine(FNO, UNIT_LST_ZUS.Text)
        PrintLine(FNO, UNIT_LST_RHOUS.Text)
        PrintLine(FNO, UNIT_LST_STAUS.Text)


        WriteLine(FNO, CK_HORIZONTAL.CheckState)
        WriteLine(FNO, CVal(DAT_DSTRESS.Text))
        PrintLine(FNO, UNIT_LST_SUS.Text)

        WriteLine(FNO, CK_STA.CheckState)
        ' The station text is written as it stands, not passed through CVal like the other numeric
        ' inputs.
        WriteLine(FNO, DAT_STATION.Text)
        ' The depth option is stored as the text True or False.
        If OPT_DEPTH.Checked Then
            PrintLine(FNO, True)
        Else
            PrintLine(FNO, False)
        End If

        With GRD_EXPROFILE

            ' The row count comes first, then two lines per row; for example, 3 rows give 3
            ' followed by 6 lines.
            WriteLine(FNO, .RowCount)

            Dim i As Short

            For i = 0 To (.RowCount - 1)
                PrintLine(FNO, .Rows(i).Cells(0).Value)
                PrintLine(FNO, .Rows(i).Cells(1).Value)
            Next i

        End With

        ' The five note strings close the file, in the same order Show_Notes receives them.
        PrintLine(FNO, LOCAL_TITLE)
        PrintLine(FNO, LOCAL_PROJECT)
        PrintLine(FNO, LOCAL_PREPARED)
        PrintLine(FNO, LOCAL_REVIEWED)
        PrintLine(FNO, LOCAL_NOTES)

        FileClose(FNO)


        ' Error trapping is switched off again, so later errors in the caller are raised as usual.
        On Error GoTo 0
        Save_Data = True

        Exit Function

SaveFailed:
        FileClose(FNO)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")

    End Function

    Sub Clear_Form()

        ' CHANGED is set before the loading check, so every call marks the calculation as changed,
        ' even during Load. CMD_CLOSE uses this flag to decide whether to offer a save.
        CHANGED = 1

        If FORM_LOADING <> 0 Then
            Exit Sub
        End If

        ' Only methods 0 and 1 blank these two result boxes.
        Select Case CALC_METHOD
            Case 0 To 1
                DAT_LTRENCH.Text = ""
                DAT_STRESSAVAIL.Text = ""
        End Select


        GRD_OTHER.Rows.Clear()
        GRD_LOPROFILE.Rows.Clear()

        Clear_Chart()

        GRF_PIPE_PROFILE.Visible = False
        LBL_NOGRAPH.Visible = True

        GRD_LOPROFILE.Visible = False
        LBL_LOPROFILE.Visible = False
        LBL_NOSTA.Visible = True

        MENU_COPY_GRF.Enabled = False
        MENU_SAVE_GRF.Enabled = False
        MENU_COPY_STA.Enabled = False
        MENU_SAVE_STA.Enabled = False

        ' Resets the done flag and puts back the starred caption, so the button shows again that a
        ' calculation is needed.
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"

    End Sub
End Class
