Option Strict Off
Option Explicit On
Partial Friend Class CalcBuoyancy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Not read or written anywhere in this class.
    ''' </summary>
    Private CALC_ITEM As Short
    ''' <summary>
    ''' Path of the calculation file. It is empty after Clear_All. CMD_CLOSE_Click offers to save
    ''' changes only when this is non-empty. Print_Handler prints it in the header.
    ''' </summary>
    Private CALC_FILENAME As String
    ''' <summary>
    ''' Set True at the end of Load so that the first Paint alone pulls in shared pipe data. It is
    ''' then set False.
    ''' </summary>
    Private FIRST_PAINT As Short
    ''' <summary>
    ''' Calculation notes text. Loading, saving and printing all share it with the title, project,
    ''' prepared-by and reviewed-by fields.
    ''' </summary>
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    ''' <summary>
    ''' Set to 1 only by an explicit Calculate click. It is cleared by Open, Clear_All and every
    ''' file loader. CK_Calc reads it to choose between recalculating on Enter and just clearing
    ''' stale results.
    ''' </summary>
    Private CALC_OK As Short
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    ''' <summary>
    ''' 1 only while the result boxes hold values from a successful Calculate run; Clear_Form resets
    ''' it to 0. Print_Handler uses it to choose between the comments block and a "Calculation Not
    ''' Completed" line.
    ''' </summary>
    Private CALC_DONE As Short

        ''' <summary>
        ''' Save_Data writes this tag as the first line of every file. File_Router matches it to
        ''' send the file to Get_GC60.
        ''' </summary>
        Const VER_NO As String = "GC60_BOY"
        ''' <summary>
        ''' Index of this screen in FNCT_FORMS.APPFORM. It is also the slot number used when
        ''' publishing or checking shared form data.
        ''' </summary>
        Const FORMNO As Short = 15
        Const FORM_TITLE As String = "Buoyancy"
        Const FILE_EXT As String = "boy"
    ''' <summary>
    ''' Nonzero after the Cancel button. That makes Deactivate skip publishing shared data and
    ''' FormClosed skip writing the settings file. CMD_CLOSE_Click sets it back to False before
    ''' closing.
    ''' </summary>
    Private CANCEL_OK As Short
        ''' <summary>
        ''' Passed to Form_Initialize during Load. It is joined with the form name to give the
        ''' settings file that FormClosed writes. Nothing else in this class assigns it.
        ''' </summary>
        Private FRM_INI_PATH As String
        ''' <summary>
        ''' While nonzero, Clear_Form only marks CHANGED and leaves the result boxes and button
        ''' caption alone. This lets list setup during Load fire change handlers without side
        ''' effects.
        ''' </summary>
        Private FORM_LOADING As Short
        ''' <summary>
        ''' Set by every Clear_Form call, so any input edit marks the data as changed. Paint clears
        ''' it. CMD_CLOSE_Click tests it together with CALC_FILENAME to decide whether to prompt for
        ''' a save.
        ''' </summary>
        Private CHANGED As Short
        Private SAVE_FAILED As Boolean ' Set when the last Save_Data could not write its file.


        ''' <summary>
        ''' Reads the pipe, density and fluid inputs. It validates them, computes weight in air and
        ''' displaced-fluid weight, and fills the five result boxes in the chosen weight unit. Any
        ''' input that fails validation shows a message, focuses that field and exits before any
        ''' result box is written.
        ''' </summary>
        Private Sub Calculate()
            Dim PIPE_WT_AR As Single
            Dim PIPE_WT_AIR As Single
            Dim AIR_BOY As Single
            Dim FF_STR As String
            Dim BUOY_PER As Single
            Dim F_SG As Single
            Dim PIPE_DIAM As Single
            Dim PIPE_VOL As Single
            Dim PIPE_ID As Single
            Dim PIPE_ROUGH As Single
            Dim D As Object
            Dim UNITFACT As Single
            Dim UNITS As Object
            Dim F_WT As String
            Dim PIPE_DEN As Single
            ' The "DUS" factor for the selected dimension unit is applied only when the diameter
            ' and wall are typed as numbers. It is not applied to values that Find_D supplies.
            UNITS = "DUS"
            D = UNIT_LST_DUS.Text
            UNITFACT = FNCT_CALCFACT.Calc_Fact(UNITS, D, 0)
            D = DAT_LST_OD.Text
            Dim PIPE_WALL As Single
            ' When the outside-diameter text is a code that Find_D recognises, diameter, wall and
            ' bore (PIPE_ID) come from its data and DAT_THICK is never read. Otherwise the text is
            ' parsed as a number, and the bore is OD less two walls: OD 10 with wall 0.5 gives 9.
            If FNCT_PROP.Find_D(D, PIPE_DIAM, PIPE_WALL, PIPE_ID, PIPE_ROUGH, 0, 0) = False Then
                PIPE_DIAM = FNCT_CVAL.CVal(D) * UNITFACT
                PIPE_WALL = FNCT_CVAL.CVal(DAT_THICK.Text) * UNITFACT
                PIPE_ID = PIPE_DIAM - 2 * PIPE_WALL
            End If
            F_WT = DAT_LST_SG.Text
            F_SG = FNCT_CVAL.CVal(F_WT)
            ' Density is scaled by the factor for its own unit list, independently of the
            ' dimension unit. A blank or non-numeric entry falls through to the <= 0 check below.
            PIPE_DEN = FNCT_CVAL.CVal(DAT_DEN.Text) * FNCT_CALCFACT.Calc_Fact("DENSITY_WT", UNIT_LST_DENUS.Text, 0)
            ' The checks run in the order diameter, wall, density. The first failure is the only
            ' one reported, and the earlier result boxes stay as Clear_Form left them.
            Select Case PIPE_DIAM
                Case Is <= 0
                    MsgBox("Unacceptable Outside Diameter Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    DAT_LST_OD.Focus()
                    Exit Sub
            End Select
            Select Case PIPE_WALL
                Case Is <= 0
                    MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    DAT_THICK.Focus()
                    Exit Sub
            End Select
            Select Case PIPE_DEN
                Case Is <= 0
                    MsgBox("Unacceptable Pipe Material Density Value.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                    DAT_DEN.Focus()
                    Exit Sub
            End Select
            ' PIPE_VOL uses the full outer diameter, and PIPE_WT_AR subtracts the same term for
            ' the bore, leaving the wall's share. For OD 10 and bore 9: 100π/576 − 81π/576 =
            ' 19π/576 ≈ 0.10363.
            PIPE_VOL = PIPE_DIAM * PIPE_DIAM * 3.141592654 / 576
            PIPE_WT_AR = PIPE_VOL - PIPE_ID * PIPE_ID * 3.141592654 / 576
            ' Wall term times density. With 0.10363 and density 490 this gives about 50.78 before
            ' the weight-unit factor.
            PIPE_WT_AIR = PIPE_WT_AR * PIPE_DEN
            ' Displaced fluid uses the whole outer term, bore included, scaled by the fluid SG and
            ' 62.5. For OD 10: 0.54542 × 62.5 ≈ 34.09 at SG 1 and ≈ 51.13 at SG 1.5.
            AIR_BOY = PIPE_VOL * F_SG * 62.5
            ' UNITFACT is reused here. The dimension factor is no longer needed, so from this
            ' point it holds the weight-unit multiplier. Any other unit of the list takes the
            ' ratio of the "WT/LUS" factors, LBF/FT over its own: Kip/ft gives 1 / 1000.
            F_WT = UNIT_LST_WTUS.Text
            Select Case UCase(F_WT)
                Case "KGF/M"
                    UNITFACT = 1.488189
                Case "LBF/FT"
                    UNITFACT = 1
                Case "N/M"
                    UNITFACT = 14.5939045
                Case Else
                    UNITFACT = FNCT_CALCFACT.Calc_Fact("WT/LUS", "LBF/FT", 0) / FNCT_CALCFACT.Calc_Fact("WT/LUS", F_WT, 0)
            End Select
            DAT_PWT.Text = Format(PIPE_WT_AIR * UNITFACT, FNCT_DEC.DEC(17).FORMAT_STR)
            ' Net buoyancy is displaced-fluid weight minus pipe weight. With the example above, SG
            ' 1 gives 34.09 − 50.78 ≈ −16.69 (sinks), and SG 1.5 gives 51.13 − 50.78 ≈ 0.36
            ' (floats). Exactly zero is labelled as sinking.
            BUOY_PER = (AIR_BOY - PIPE_WT_AIR) * UNITFACT
            If BUOY_PER > 0 Then
                FF_STR = F_WT & " (floats)"
            Else
                FF_STR = F_WT & " (sinks)"
            End If
            DAT_NETB.Text = Format(BUOY_PER, FNCT_DEC.DEC(17).FORMAT_STR) & " " & FF_STR
            ' The weight needed for zero buoyancy equals the positive net buoyancy. When the pipe
            ' already sinks, the box shows N/A rather than a negative weight.
            BUOY_PER = (AIR_BOY - PIPE_WT_AIR) * UNITFACT
            If BUOY_PER > 0 Then
                DAT_NOB.Text = Format(BUOY_PER, FNCT_DEC.DEC(17).FORMAT_STR) & " " & F_WT & " (in fluid)"
            Else
                DAT_NOB.Text = " N/A - Pipe Naturally Sinks"
            End If
            ' Lift is raised by 10% and then 20% before the pipe weight is subtracted. At SG 1.5
            ' this gives 56.25 − 50.78 ≈ 5.47 and 61.36 − 50.78 ≈ 10.58. A result of exactly zero
            ' shows N/A, as in the no-buoyancy case.
            BUOY_PER = (1.1 * AIR_BOY - PIPE_WT_AIR) * UNITFACT
            If BUOY_PER > 0 Then
                DAT_10B.Text = Format(BUOY_PER, FNCT_DEC.DEC(17).FORMAT_STR) & " " & F_WT & " (in fluid)"
            Else
                DAT_10B.Text = " N/A - Pipe Naturally Sinks"
            End If
            BUOY_PER = (1.2 * AIR_BOY - PIPE_WT_AIR) * UNITFACT
            If BUOY_PER > 0 Then
                DAT_20B.Text = Format(BUOY_PER, FNCT_DEC.DEC(17).FORMAT_STR) & " " & F_WT & " (in fluid)"
            Else
                DAT_20B.Text = " N/A - Pipe Naturally Sinks"
            End If
            ' Only a run that passes validation reaches here. The caption without asterisks
            ' signals that the results match the inputs.
            CALC_DONE = 1
            CMD_CALC.Text = "Ca&lculate"

        End Sub
        Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
            ' Results are cleared first, so a validation failure in Calculate leaves empty boxes
            ' and the starred caption. CALC_OK is set before calculating so later Enter presses
            ' recalculate automatically.
            Clear_Form()
            CALC_OK = 1
            Calculate()
        End Sub

        ''' <summary>
        ''' Marks the close as a cancel, so FormClosed skips writing the settings file.
        ''' </summary>
        Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
            CANCEL_OK = 1
            Me.Close()
        End Sub

        Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
            Call Clear_All()
        End Sub

        Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
            Dim MSG As Object
            ' The prompt appears only for a form tied to a file and changed since the first paint,
            ' the last open or the last save.
            ' No saves nothing, and Cancel aborts the close. CANCEL_OK is then cleared so
            ' FormClosed still writes the settings file.
            If CALC_FILENAME <> "" And CHANGED Then
                MSG = MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "LantaNia Message...")
                Select Case MSG
                    Case MsgBoxResult.Cancel
                        Exit Sub
                    Case MsgBoxResult.Yes
                        Call Save_Data(CALC_FILENAME)
                        If SAVE_FAILED Then Exit Sub
                End Select
            End If
            CANCEL_OK = False
            Me.Close()
        End Sub

        Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
            FNCT_HELP.Show_Help_PDF(Me.Name)
        End Sub

        Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
            FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
        End Sub
        Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
            ' After a successful open, CALC_OK is cleared. Enter in an input field then only
            ' clears results until Calculate is pressed, and whatever results are showing are
            ' cleared.
            If FNCT_FILE.Get_File(Me, 1, CALC_FILENAME, FILE_EXT, FORM_TITLE) Then
                CALC_OK = False
                Call Clear_Form()
                CHANGED = False
                Me.Text = "Buoyancy - " & LCase(CALC_FILENAME) & "..."
            End If
        End Sub

        ''' <summary>
        ''' The info button works only for codes found in the pipe table. Typed numeric diameters
        ''' return -1 from Get_Pipe_Idx and give a warning instead.
        ''' </summary>
        Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click
            Dim TEMP_CODE As String
            Dim TEMP_IDX As Short
            TEMP_CODE = DAT_LST_OD.Text
            TEMP_IDX = FNCT_PROP.Get_Pipe_Idx(TEMP_CODE)
            If TEMP_IDX <> -1 Then
                FNCT_APP.Show_Device(0, 0, TEMP_IDX, "", "", "", "", "")
            Else
                MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "LantaNia Warning...")
            End If
        End Sub

        Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
            ' SetPrint sets FNCT_GLOBAL.APP_CANCEL when dismissed without printing. In that case
            ' nothing is sent to Print_Calc.
            SetPrint.ShowDialog()
            If FNCT_GLOBAL.APP_CANCEL Then Exit Sub

            Call FNCT_PRINT.Print_Calc(Me)
        End Sub

        Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
            ' Returns "CANCEL" when the user backs out of the file dialog. Otherwise Save_Data
            ' writes to CALC_FILENAME as it stands after the File_IO call, and the title is
            ' updated to match.
            If FNCT_APP.File_IO(2, FILE_EXT, CALC_FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub
            Call Save_Data(CALC_FILENAME)
            If SAVE_FAILED Then Exit Sub
            Me.Text = "Buoyancy - " & LCase(CALC_FILENAME) & "..."
            CHANGED = False
        End Sub

        ''' <summary>
        ''' The current density and unit travel to SelectData through FNCT_GLOBAL, with style 5. The
        ''' chosen values come back the same way and are applied only if the dialog was not
        ''' cancelled. CK_Calc then either recalculates or clears the results.
        ''' </summary>
        Private Sub CMD_SEL_DEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_DEN.Click
            FNCT_GLOBAL.SET_SELECT_VAL = DAT_DEN.Text
            FNCT_GLOBAL.SET_SELECT_UNIT = UNIT_LST_DENUS.Text
            FNCT_GLOBAL.SET_SELECT_STYLE = 5
            SelectData.ShowDialog()
            If FNCT_GLOBAL.APP_CANCEL Then Exit Sub

            DAT_DEN.Text = FNCT_GLOBAL.SET_SELECT_VAL
            FNCT_LIST.Set_List(UNIT_LST_DENUS, FNCT_GLOBAL.SET_SELECT_UNIT)
            Call CK_Calc()
        End Sub

        ''' <summary>
        ''' The current code is handed to SelectPipe as the starting point. The returned code is
        ''' applied through Set_List, which puts it back into the outside-diameter list.
        ''' </summary>
        Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
            FNCT_GLOBAL.PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
            SelectPipe.ShowDialog()
            If FNCT_GLOBAL.APP_CANCEL Then Exit Sub
            FNCT_LIST.Set_List(DAT_LST_OD, FNCT_GLOBAL.PIPE_SELECT_LAST_CODE)
        End Sub

        Private Sub DAT_DEN_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DEN.Enter
            Call FNCT_FORMS.Form_Got_Focus(DAT_DEN)
        End Sub
        Private Sub DAT_DEN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DEN.KeyPress
            ' Form_Key_Press_Clear returns the key code. 13 (Enter) triggers CK_Calc.
            Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
            If KeyAscii = 13 Then Call CK_Calc()
        End Sub

        Private Sub DAT_LST_OD_SelectedIndexChanged_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
            Dim PIPE_DIAM As Single
            Dim PIPE_ID As Single
            Dim PIPE_ROUGH As Single
            Dim PIPE_WALL As Single
            Dim PIPE_VALS As String
            PIPE_VALS = DAT_LST_OD.Text
            If FNCT_PROP.Find_D(PIPE_VALS, PIPE_DIAM, PIPE_WALL, PIPE_ID, PIPE_ROUGH, 0, 0) = True Then
                DAT_THICK.Text = Format(PIPE_WALL / FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), FNCT_DEC.DEC(1).FORMAT_STR)
                Call FNCT_FORMS.Set_Calc(DAT_THICK, 1, 0, TT)
            Else
                Call FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
            End If
            Call Clear_Form()
        End Sub
        ''' <summary>
        ''' Typing into the diameter box calls Set_Calc(DAT_THICK, 0, ...) before handling the key.
        ''' Paint makes the same call for codes not found in the pipe table.
        ''' </summary>
        Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress
            Call FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
            Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
            If KeyAscii = 13 Then Call CK_Calc()
        End Sub

        Private Sub DAT_LST_SG_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_SG.SelectedIndexChanged
            Call Clear_Form()
        End Sub
        Private Sub DAT_LST_SG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_SG.KeyPress
            Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
            If KeyAscii = 13 Then Call CK_Calc()
        End Sub
        Private Sub dat_MouseDown(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        End Sub
        Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter
            Call FNCT_FORMS.Form_Got_Focus(DAT_THICK)
        End Sub
        Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THICK.KeyPress
            Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
            If KeyAscii = 13 Then Call CK_Calc()
        End Sub

        ''' <summary>
        ''' Runs whenever the form loses focus, unless it was cancelled or PREF(2) is zero. It
        ''' registers this form as the shared source and copies the pipe code, wall, units and
        ''' density into SHARED_PIPE_DATA so other screens can pick them up.
        ''' </summary>
        Private Sub CalcBuoyancy_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
            If CANCEL_OK Then Exit Sub
            If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
            FNCT_SHARED.SHARED_FORMNO = FORMNO
            FNCT_SHARED.SHARED_FORM = Me
            Call FNCT_SHARED.Clear_Share(FNCT_FORMS.APPFORM(FORMNO).STYLE)
            With SHARED_PIPE_DATA
                .CODE = DAT_LST_OD.Text
                .THICK = DAT_THICK.Text
                .DUS = UNIT_LST_DUS.Text
                .MTRL_WT = DAT_DEN.Text
                .MTRL_WT_US = UNIT_LST_DENUS.Text
            End With
        End Sub

        ''' <summary>
        ''' FORM_LOADING is held at 1 until the end, so list setup that fires change handlers does
        ''' not clear or mark results. The starred caption shows that no calculation has run yet.
        ''' </summary>
        Private Sub CalcBuoyancy_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
            CALC_OK = 0
            FORM_LOADING = 1
            CALC_DONE = 0
            CMD_CALC.Text = "*** Ca&lculate ***"
            Call FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
            Call FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
            FNCT_FORMS.APPFORM(FORMNO).STYLE = 1
            Call Make_List_Prop(DAT_LST_OD, "PIPE", True)
            ' Eight fixed SG entries, indexes 0 to 7. Save_Data stores a picked entry as the
            ' negated index, and Get_GC40 matches file values against the first three characters
            ' of each entry.
            With DAT_LST_SG
                .Items.Clear()
                .Items.Add(Format(1, "0.00") & " - " & ("Fresh Water"))
                .Items.Add(Format(1.03, "0.00") & " - " & ("Salt Water"))
                .Items.Add(Format(1.25, "0.00"))
                .Items.Add(Format(1.5, "0.00") & " - " & ("Mud"))
                .Items.Add(Format(1.75, "0.00"))
                .Items.Add(Format(2, "0.00") & " - " & ("Wet Sand"))
                .Items.Add(Format(2.25, "0.00"))
                .Items.Add(Format(2.5, "0.00"))
            End With
            Call Make_List_Units(UNIT_LST_DUS, "DUS", True)
            Call Make_List_Units(UNIT_LST_DENUS, "DENSITY_WT", 1)
            Call Make_List_Units(UNIT_LST_WTUS, "WT/LUS", 1)
            ' DEC(32) is set here. Calculate formats its results with DEC(17).
            DEC(32).FORMAT_STR = Set_Dec(3)
            Call FNCT_FORMS.Form_Initialize(Me, VER_NO, FRM_INI_PATH)
            DAT_10B.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
            DAT_20B.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
            DAT_NETB.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
            DAT_NOB.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
            DAT_PWT.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
            FIRST_PAINT = True
            FORM_LOADING = False
        End Sub

        ''' <summary>
        ''' Shared data is applied once, on the first paint, so the form is already laid out.
        ''' Ck_Shared_Form returning 0 does nothing, and 2 hands the whole form to Set_Shared_Form.
        ''' Any other value copies pipe code, wall, dimension unit and density from
        ''' SHARED_PIPE_DATA.
        ''' </summary>
        Private Sub CalcBuoyancy_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
            Dim PIPE_DIAM As Single
            Dim PIPE_WALL As Single
            Dim PIPE_ID As Single
            Dim PIPE_ROUGH As Single
            If FIRST_PAINT Then
                If FNCT_GLOBAL.PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                    Select Case Ck_Shared_Form(FORMNO)
                        Case SHARE_FORMNO.NONE
                        Case SHARE_FORMNO.SAME
                            Call FNCT_SHARED.Set_Shared_Form(Me)
                        Case Else
                            With SHARED_PIPE_DATA
                                If MakeStr(.CODE) <> "" Then
                                    ' A code not in the pipe table keeps the shared wall text as
                                    ' typed. A table code takes its wall from Find_D, and the
                                    ' thickness box is set up through Set_Calc with the opposite
                                    ' mode flag.
                                    If FNCT_PROP.Get_Pipe_Idx(.CODE) < 0 Then
                                        DAT_LST_OD.Text = .CODE
                                        If .THICK <> "" Then DAT_THICK.Text = .THICK
                                        Call FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
                                    Else
                                        DAT_LST_OD.Text = .CODE
                                        Call FNCT_PROP.Find_D(.CODE, PIPE_DIAM, PIPE_WALL, PIPE_ID, PIPE_ROUGH, 0, 0)
                                        DAT_THICK.Text = CStr(PIPE_WALL)
                                        Call FNCT_FORMS.Set_Calc(DAT_THICK, 1, 0, TT)

                                    End If
                                    Call FNCT_LIST.Set_List(UNIT_LST_DUS, .DUS)
                                    ' Calls the unit handler directly after setting the list. This
                                    ' refreshes the thickness unit label and the thickness derived
                                    ' from the code in the restored unit.
                                    Call UNIT_LST_DUS_SelectedIndexChanged(UNIT_LST_DUS, New System.EventArgs())
                                End If
                                If .MTRL_WT <> "" Then
                                    DAT_DEN.Text = .MTRL_WT
                                    Call FNCT_LIST.Set_List(UNIT_LST_DENUS, .MTRL_WT_US)
                                End If
                            End With
                    End Select
                End If
                ' Edits made while loading or restoring shared data are not counted as unsaved
                ' changes.
                CHANGED = False
                FIRST_PAINT = False
            End If
        End Sub

        Private Sub CalcBuoyancy_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
            ' Closing by any route other than Cancel saves the current inputs to the per-form
            ' settings file. Form placement is always saved.
            If CANCEL_OK = 0 Then
                Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
            End If
            Call FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
        End Sub

        ''' <summary>
        ''' Layout, one item per line: tag, program version, wall, density, diameter text, SG,
        ''' dimension unit, density unit, weight unit, title, project, prepared, reviewed, notes.
        ''' Get_GC60 reads it back in exactly this order. A failed open or write closes the file,
        ''' shows the program's message and sets SAVE_FAILED.
        ''' </summary>
        Sub Save_Data(ByRef FILE As String)
            SAVE_FAILED = False
            On Error GoTo Save_Err
            Dim FILE_NO As Short
            FILE_NO = FreeFile()
            FileOpen(FILE_NO, FILE, OpenMode.Output)
            PrintLine(FILE_NO, VER_NO)
            PrintLine(FILE_NO, PRGM_VER)
            WriteLine(FILE_NO, CVal(DAT_THICK.Text))
            WriteLine(FILE_NO, CVal(DAT_DEN.Text))
            PrintLine(FILE_NO, DAT_LST_OD.Text)
            ' A typed SG is stored as a positive number, and a picked entry as zero minus its
            ' index: Mud at index 3 is stored as -3, Fresh Water as 0. The loaders treat any value
            ' <= 0 as an index, so a typed value of zero or less reads back as a list entry.
            If DAT_LST_SG.SelectedIndex < 0 Then
                PrintLine(FILE_NO, RTrim(Str(CVal(DAT_LST_SG.Text))))
            Else
                PrintLine(FILE_NO, 0 - DAT_LST_SG.SelectedIndex)
            End If
            PrintLine(FILE_NO, UNIT_LST_DUS.Text)
            PrintLine(FILE_NO, UNIT_LST_DENUS.Text)
            PrintLine(FILE_NO, UNIT_LST_WTUS.Text)
            PrintLine(FILE_NO, LOCAL_TITLE)
            PrintLine(FILE_NO, LOCAL_PROJECT)
            PrintLine(FILE_NO, LOCAL_PREPARED)
            PrintLine(FILE_NO, LOCAL_REVIEWED)
            PrintLine(FILE_NO, LOCAL_NOTES)
            FileClose(FILE_NO)
            On Error GoTo 0
            Exit Sub
Save_Err:
            SAVE_FAILED = True
            FileClose(FILE_NO)
            MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
        End Sub
        ''' <summary>
        ''' Reader for files tagged GC40_BOY. It skips the header field and seven numbers, then
        ''' reads wall, dimension unit (via Convert_Legacy_Units), diameter text, SG, title and
        ''' notes. These files carry no density or project fields, so density is reset to 490 LBF/CF
        ''' and the project fields are blanked.
        ''' </summary>
        Sub Get_GC40(ByRef DATAFILE As String)
            Dim FILE_NO As Short
            Dim H_STR As String
            Dim TEMP As Single
            Dim ES As Short
            Dim TEMP_SG As Single
            Dim LST_ENTRY As Short
            Dim IDX As Short
            H_STR = ""
            On Error Resume Next
            CALC_OK = False
            FILE_NO = FreeFile()
            FileOpen(FILE_NO, DATAFILE, OpenMode.Input)
            Input(FILE_NO, H_STR)
            For ES = 0 To 6
                Input(FILE_NO, TEMP)
            Next ES
            Input(FILE_NO, TEMP)
            DAT_THICK.Text = Format(TEMP, "0.##########")
            Input(FILE_NO, H_STR)
            H_STR = FNCT_UNITS.Convert_Legacy_Units(H_STR)
            Call FNCT_LIST.Set_List(UNIT_LST_DUS, H_STR)
            Input(FILE_NO, H_STR)
            DAT_LST_OD.Text = H_STR
            Input(FILE_NO, H_STR)
            TEMP_SG = Val(H_STR)
            LST_ENTRY = 0
            ' Compares the file SG with the first three characters of each list entry. 1.5 matches
            ' "1.50 - Mud" at index 3. 1.03 compares against "1.0" and finds no match, so it is
            ' written as text.
            For IDX = 0 To DAT_LST_SG.Items.Count - 1
                If TEMP_SG = FNCT_CVAL.CVal(Strings.Left(DAT_LST_SG.Items(IDX).ToString, 3)) Then
                    LST_ENTRY = IDX
                    Exit For
                End If
            Next IDX
            ' Index 0 doubles as "no match". A value matching the first entry is therefore written
            ' as text rather than selected.
            If LST_ENTRY <> 0 Then
                DAT_LST_SG.SelectedIndex = LST_ENTRY
            Else
                DAT_LST_SG.Text = Format(FNCT_CVAL.CVal(H_STR), "0.##########")
            End If
            LOCAL_TITLE = LineInput(FILE_NO)
            LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
            FileClose(FILE_NO)
            On Error GoTo 0

            DAT_DEN.Text = "490"
            Call FNCT_LIST.Set_List(UNIT_LST_DENUS, "LBF/CF")
            LOCAL_PROJECT = ""
            LOCAL_PREPARED = ""
            LOCAL_REVIEWED = ""
            ' Refreshes the thickness from the loaded code and unit, then clears stale results and
            ' marks the form changed.
            Call FNCT_LIST.Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
            Call Clear_Form()
        End Sub

        ''' <summary>
        ''' CHANGED is set before the loading check, so even setup-time edits mark the form. Outside
        ''' loading it blanks every result, resets CALC_DONE and restores the starred caption.
        ''' </summary>
        Sub Clear_Form()
            CHANGED = 1
            If FORM_LOADING Then Exit Sub
            DAT_PWT.Text = ""
            DAT_NETB.Text = ""
            DAT_NOB.Text = ""
            DAT_10B.Text = ""
            DAT_20B.Text = ""
            CALC_DONE = 0
            CMD_CALC.Text = "*** Ca&lculate ***"
        End Sub

        ''' <summary>
        ''' Reader for files tagged GC50_BOY. After the header and version lines, it reads counts X
        ''' and Y and discards Y + 1 values, then X − 99 more. For example, X = 102 and Y = 2 skip 3
        ''' and 3 values, and any X below 100 skips none. The rest matches the current layout, with
        ''' units passed through Convert_Legacy_Units.
        ''' </summary>
        Sub Get_GC50(ByRef DATAFILE As String)
            Dim FILE_NO As Short
            Dim H_STR As String
            Dim TEMP As Single
            Dim ES As Short
            Dim X As Short
            Dim Y As Short
            Dim L As Short

            H_STR = ""
            On Error Resume Next
            CALC_OK = False
            FILE_NO = FreeFile()
            FileOpen(FILE_NO, DATAFILE, OpenMode.Input)
            Input(FILE_NO, H_STR)
            H_STR = LineInput(FILE_NO)
            Input(FILE_NO, X)
            Input(FILE_NO, Y)
            For ES = 0 To Y
                Input(FILE_NO, L)
            Next ES
            For ES = 100 To X
                Input(FILE_NO, L)
            Next ES
            Input(FILE_NO, TEMP)
            DAT_THICK.Text = Format(TEMP, "0.##########")
            Input(FILE_NO, TEMP)
            DAT_DEN.Text = Format(TEMP, "0.##########")
            Input(FILE_NO, H_STR)
            DAT_LST_OD.Text = H_STR
            Input(FILE_NO, TEMP)
            ' Zero or negative means a list index, as written by Save_Data. -3 selects index 3,
            ' and a positive value is shown as typed text.
            If TEMP <= 0 Then
                DAT_LST_SG.SelectedIndex = -TEMP
            Else
                DAT_LST_SG.Text = Format(TEMP, "0.##########")
            End If
            Input(FILE_NO, H_STR)
            H_STR = FNCT_UNITS.Convert_Legacy_Units(H_STR)
            Call FNCT_LIST.Set_List(UNIT_LST_DUS, H_STR)
            Input(FILE_NO, H_STR)
            H_STR = FNCT_UNITS.Convert_Legacy_Units(H_STR)
            Call FNCT_LIST.Set_List(UNIT_LST_DENUS, H_STR)
            Input(FILE_NO, H_STR)
            H_STR = FNCT_UNITS.Convert_Legacy_Units(H_STR)
            Call FNCT_LIST.Set_List(UNIT_LST_WTUS, H_STR)
            LOCAL_TITLE = LineInput(FILE_NO)
            LOCAL_PROJECT = LineInput(FILE_NO)
            LOCAL_PREPARED = LineInput(FILE_NO)
            LOCAL_REVIEWED = LineInput(FILE_NO)
            LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
            FileClose(FILE_NO)
            On Error GoTo 0
            Call FNCT_LIST.Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
            Call Clear_Form()
        End Sub

        ''' <summary>
        ''' Prints one page of inputs, results, comments, references and notes. On an error the user
        ''' picks Retry, which re-runs the failing statement through Resume, or Cancel, which
        ''' records result -3 and jumps to Print_Exit. A cancel seen after DoEvents records -2.
        ''' Print_Exit always ends the page, closes SetPrint, clears the wait state and reports the
        ''' result.
        ''' </summary>
        Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
            Dim X As Short
            Dim PRINT_RESULT As Short
            Dim PRINT_PRGM As Short
            Dim LBUF As String
            LBUF = ""
            APP_CANCEL = False
            PRINT_RESULT = 0
            PRINT_PRGM = 1
            SKIP_DATE = False
            PRINT_EVENT = e
            On Error GoTo Print_Err
            Call Calc_Line_Height(PRINT_EVENT)
            Call Do_Print_Title("Buoyancy Calculation", LOCAL_TITLE, PRINT_PRGM)
            Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_PRGM)
            Call Do_Print_Filename(CALC_FILENAME, PRINT_PRGM)
            Call Do_Print_Calc_Title(0, PRINT_PRGM, "")
            ' The diameter label text is passed to Do_Print_Pipe in two argument positions.
            LBUF = "  " & Get_Print_Lbl(LBL_OD.Text)
            PRINT_Y = PRINT_Y + PRINT_LSPACE

            Call Do_Print_Notes("Pipe Data...", 0, PRINT_PRGM, 0)
            Call Do_Print_Pipe(DAT_LST_OD.Text, "  " & ("Pipe Size/Type Code"), LBUF, UNIT_LST_DUS.Text, 0, 0, LBUF, PRINT_PRGM)
            Call Do_One_Line("  " & ("Pipe Wall Thickness"), DAT_THICK.Text & " " & UNIT_LST_DUS.Text, PRINT_PRGM, 0)
            Call Do_One_Line("  " & ("Pipe Material Density"), DAT_DEN.Text & " " & UNIT_LST_DENUS.Text, PRINT_PRGM, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Fluid Data...", 0, PRINT_PRGM, 0)
            Call Do_One_Line("  " & ("Specific Gravity Of Fluid Surrounding The Pipe"), DAT_LST_SG.Text, PRINT_PRGM, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Calculated Values...", 0, PRINT_PRGM, 0)
            Call Do_One_Line("  " & ("Pipe Weight In Air"), DAT_PWT.Text & " " & UNIT_LST_WTUS.Text, PRINT_PRGM, 0)
            Call Do_One_Line("  " & ("Net Buoyancy"), DAT_NETB.Text, PRINT_PRGM, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("  " & ("Additional Weight Required To Offset Buoyancy..."), 0, PRINT_PRGM, 0)
            Call Do_Print_Notes("  " & ("No Buoyancy:") & " " & DAT_NOB.Text, 0.1, PRINT_PRGM, 0)
            Call Do_Print_Notes("  " & ("10% Negative Buoyancy:") & " " & DAT_10B.Text, 0.1, PRINT_PRGM, 0)
            Call Do_Print_Notes("  " & ("20% Negative Buoyancy:") & " " & DAT_20B.Text, 0.1, PRINT_PRGM, 0)
            Call Do_Print_Notes_Title(PRINT_PRGM)
            ' The comments block prints only when the results shown come from a completed
            ' calculation.
            If CALC_DONE = 0 Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("*** Calculation Not Completed ***", 0, PRINT_PRGM, 0)
            Else
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("Comments:", 0, PRINT_PRGM, 0)
                Call Do_Print_Notes("These calculations are only valid for circular pipe containing natural gas.", 0.1, PRINT_PRGM, 0)
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("The reported Additional Weight values represent the weight in the fluid. The air weight equivalent must be determined based on the weighting method to be used.", 0.1, PRINT_PRGM, 0)
            End If
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("References:", 0, PRINT_PRGM, 0)
            Call Do_Print_Notes("Material Volume - American Institute of Steel Construction, Manual of Steel Construction, 8th Ed, 1981.", 0.1, PRINT_PRGM, 0)
            Call Do_Print_Notes("Pipe Material Weight - Derived. See the Calculation Reference for documentation.", 0.1, PRINT_PRGM, 0)
            Call Do_Print_Notes("Bouyancy Calculation - Derived. See the Calculation Reference for documentation.", 0.1, PRINT_PRGM, 0)
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Calculation Notes:", 0, PRINT_PRGM, 0)
            Call Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_PRGM, 0)
            Call Do_Print_Prgm(-PRINT_PRGM)
            Application.DoEvents()
            If APP_CANCEL = True Then
                PRINT_RESULT = -2
            Else
            End If
Print_Exit:
            PRINT_EVENT.HasMorePages = False
            SetPrint.Close()
            On Error GoTo 0
            X = 0
            Call Set_App_Wait(X)
            Call Do_Print_Msg(PRINT_RESULT)
            Exit Sub
Print_Err:
            If MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then
                APP_CANCEL = True
                PRINT_RESULT = -3
                Resume Print_Exit
            End If
            Resume
        End Sub

        ''' <summary>
        ''' Resets inputs, notes and file name so the next Close does not prompt. The SG and unit
        ''' lists keep their current selections.
        ''' </summary>
        Sub Clear_All()
            CALC_OK = False
            DAT_THICK.Text = ""
            DAT_DEN.Text = ""
            DAT_LST_OD.Text = ""
            LOCAL_TITLE = ""
            LOCAL_PROJECT = ""
            LOCAL_PREPARED = ""
            LOCAL_REVIEWED = ""
            LOCAL_NOTES = ""
            Call Clear_Form()
            CALC_FILENAME = ""
            Me.Text = "Buoyancy..."
        End Sub

        ''' <summary>
        ''' The Enter handlers route through here. Until Calculate has been clicked since the last
        ''' open, clear or load, Enter only clears results.
        ''' </summary>
        Sub CK_Calc()
            If CALC_OK Then
                Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
            Else
                Call Clear_Form()
            End If
        End Sub

        Private Sub UNIT_LST_DENUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DENUS.SelectedIndexChanged
            Call Clear_Form()
        End Sub
        Private Sub UNIT_LST_DENUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DENUS.KeyPress
            Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
            If KeyAscii = 13 Then Call CK_Calc()
        End Sub
        ''' <summary>
        ''' Keeps the thickness unit label in step with the dimension unit, and re-derives the
        ''' thickness for a table code in the new unit.
        ''' </summary>
        Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
            UNITS_THICK.Text = UNIT_LST_DUS.Text
            Call FNCT_LIST.Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
            Call Clear_Form()
        End Sub
        Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
            Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
            If KeyAscii = 13 Then Call CK_Calc()
        End Sub

        Private Sub UNIT_LST_WTUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_WTUS.SelectedIndexChanged
            Call Clear_Form()
        End Sub
        Private Sub UNIT_LST_WTUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_WTUS.KeyPress
            Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, False)
            If KeyAscii = 13 Then Call CK_Calc()
        End Sub
        ''' <summary>
        ''' Reader for the current layout written by Save_Data. After the tag field, LineInput
        ''' consumes the program version line. Unit texts are applied as stored, without legacy
        ''' conversion. Read errors are skipped, so later fields still load from wherever the file
        ''' position ends up.
        ''' </summary>
        Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
            Dim FILE_NO As Short
            Dim H_STR As String
            Dim TEMP As Single

            H_STR = ""
            On Error Resume Next
            CALC_OK = 0
            FILE_NO = FreeFile()
            FileOpen(FILE_NO, DATAFILE, OpenMode.Input)
            Input(FILE_NO, H_STR)
            H_STR = LineInput(FILE_NO)
            Input(FILE_NO, TEMP)
            DAT_THICK.Text = Format(TEMP, "0.##########")
            Input(FILE_NO, TEMP)
            DAT_DEN.Text = Format(TEMP, "0.##########")
            Input(FILE_NO, H_STR)
            DAT_LST_OD.Text = H_STR
            Input(FILE_NO, TEMP)
            If TEMP <= 0 Then
                DAT_LST_SG.SelectedIndex = -TEMP
            Else
                DAT_LST_SG.Text = Format(TEMP, "0.##########")
            End If
            Input(FILE_NO, H_STR)
            Call FNCT_LIST.Set_List(UNIT_LST_DUS, H_STR)
            Input(FILE_NO, H_STR)
            Call FNCT_LIST.Set_List(UNIT_LST_DENUS, H_STR)
            Input(FILE_NO, H_STR)
            Call FNCT_LIST.Set_List(UNIT_LST_WTUS, H_STR)
            LOCAL_TITLE = LineInput(FILE_NO)
            LOCAL_PROJECT = LineInput(FILE_NO)
            LOCAL_PREPARED = LineInput(FILE_NO)
            LOCAL_REVIEWED = LineInput(FILE_NO)
            LOCAL_NOTES = CalcNotes.Notes_IO(FILE_NO)
            FileClose(FILE_NO)
            On Error GoTo 0
            Call FNCT_LIST.Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
            Call Clear_Form()
        End Sub
        Private Sub CalcBuoyancy_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
            DAT_LST_OD.Focus()
        End Sub

        Private Sub DAT_LST_OD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
            Call FNCT_LIST.Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
            Call Clear_Form()
        End Sub

        ''' <summary>
        ''' Returns 1 when a reader ran, 0 for "CANCEL", and -1 for an unrecognised tag, in which
        ''' case the form is left untouched.
        ''' </summary>
        Public Function File_Router(filename As String, ver_str As String) As Short
            File_Router = 0
            Select Case ver_str
                Case "GC40_BOY"
                    Call Get_GC40(filename)
                Case "GC50_BOY"
                    Call Get_GC50(filename)
                Case VER_NO
                    Call Get_GC60(filename, 60)
                Case "CANCEL"
                    Exit Function
                Case Else
                    File_Router = -1
                    Exit Function
            End Select
            File_Router = 1
        End Function

        Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
            Call FNCT_FORMS.Show_Context_Menu(CON_MEN, sender)
        End Sub

        ''' <summary>
        ''' Opens a second, independent instance of this screen through Open_Duplicate_Form.
        ''' </summary>
        Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
            Dim newform As New CalcBuoyancy()
            FNCT_FORMS.Open_Duplicate_Form(Me, newform)
        End Sub
    End Class
