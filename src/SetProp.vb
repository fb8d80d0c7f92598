Option Explicit On
Imports VB = Microsoft.VisualBasic

''' <summary>
''' Dialog that lists the available property tables for each component type, shows the current
''' choices from the global *_PROP names, and writes new choices back to those globals only after
''' their files are found in PROP_PATH.
''' </summary>
Friend Class SetProp

    ' SET PROPERTY TABLE SELECTIONS MODULE #44

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Filled by Set_ToolTips only when PREF(3) is nonzero; otherwise the controls get no tooltips.
    ''' </summary>
    Public TT As ToolTip = New ToolTip()
    ''' <summary>
    ''' Key passed to Place_Form on load and Save_Form on close so this dialog's position is stored
    ''' and restored under its own number.
    ''' </summary>
    Private Const FORM_NO As Short = 44               'THIS FORM NUMBER

    ''' <summary>
    ''' The path label is set before Read_Lists runs, so the label and the lists both reflect the
    ''' same PROP_PATH.
    ''' </summary>
    Private Sub SetProp_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        '---CONTROLING PROPERTIES--------------------------------------------------------

        LBL_PATH.Text = PROP_PATH 'SHOW CURRENT PROPERTY PATH

        '---SETUP TOOLTIP TEXT-----------------------------------------------------------

        Call Set_ToolTips()

        '---SETUP FORM CONTROLS----------------------------------------------------------

        Call Read_Lists() 'FILL LISTS WITH VALUES

        '---PLACE FORM IN CENTER OF SCREEN----------------------------------------------

        Call Place_Form(Me, FORM_NO, 0.5, 0.5, 0, 0)

        '---ENABLE HELP CMD BUTTON VISIBILITY-------------------------------------------

        Call Enable_Help_CMD(Me.Name, CMD_HELP) 'CHECK FOR HELP ON CURRENT SCREEN

    End Sub
    ''' <summary>
    ''' Runs on every close (Close, Cancel or the title bar), so the position is saved even when the
    ''' table choices are discarded.
    ''' </summary>
    Private Sub SetProp_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        Call Save_Form(CType(Me, System.Windows.Forms.Form), FORM_NO, 0, 0)
    End Sub
    ''' <summary>
    ''' Each list is filled by Make_List_Prop from its own key, and only then is its Text set to the
    ''' current global choice. The path handlers call this again after a folder change, which
    ''' reloads the lists and restores the names held in the globals.
    ''' </summary>
    Public Sub Read_Lists()

        '---LOAD LIST VALUES-------------------------------------------------------------

        Call Make_List_Prop(LST_PIPE, "PIPE_LUT", 1)
        Call Make_List_Prop(LST_REG, "REG_LUT", 1)
        Call Make_List_Prop(LST_VALVE, "VALVE_LUT", 1)
        Call Make_List_Prop(LST_FIT, "FITTING_LUT", 1)
        Call Make_List_Prop(LST_RLFV, "RELIEF_LUT", 1)
        Call Make_List_Prop(LST_METER, "METER_LUT", 1)
        Call Make_List_Prop(LST_EFV, "EFV_LUT", 1)
        Call Make_List_Prop(LST_ANODE, "ANODE_LUT", 1)

        '---SELECT CURRENT PROP CHOICE FROM LISTS---------------------------------------

        LST_PIPE.Text = PIPE_PROP
        LST_REG.Text = REG_PROP
        LST_VALVE.Text = VALVE_PROP
        LST_FIT.Text = FITTING_PROP
        LST_RLFV.Text = RLF_PROP
        LST_METER.Text = METER_PROP
        LST_EFV.Text = EFV_PROP
        LST_ANODE.Text = ANODE_PROP

    End Sub
    ''' <summary>
    ''' Passes the key event to Form_Key_Press_Clear with False, so typing into a list clears the
    ''' current selection.
    ''' </summary>
    Private Sub LST_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs)
        Call Form_Key_Press_Clear(Me, eventArgs, False) 'IF USER TYPES CHARACTER CLEAR SELECTION   
    End Sub
    ''' <summary>
    ''' Does the same as the Change Path button.
    ''' </summary>
    Private Sub Lbl_path_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_PATH.Click
        SetPath.ShowDialog(Me) 'LET USER SELECT A PATH
        ' CMD_PATH carries DialogResult Cancel, so resetting DialogResult to None keeps this
        ' dialog open after the nested path dialog returns.
        DialogResult = System.Windows.Forms.DialogResult.None

        '---PUT PATH & NAME ON SCREEN----------------------------------------------------

        LBL_PATH.Text = PROP_PATH
        Call Read_Lists()

    End Sub
    ''' <summary>
    ''' Checks the tables in a fixed order: fitting, pipe, regulator, valve, relief, meter, EFV,
    ''' anode. Each global is assigned as soon as its file is found. If a later check fails, the
    ''' earlier globals are set back to their previous names, Read_Prop is not called and the form stays open.
    ''' </summary>
    Private Sub Cmd_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click

        '---SAVE PROPERTY DATA-----------------------------------------------------------

        Dim PROP_TEMP As String 'TEMP PROPERTY STRING, I.E. NAME, PATH ETC.
        Dim OLD_PROP() As String = {FITTING_PROP, PIPE_PROP, REG_PROP, VALVE_PROP, RLF_PROP, METER_PROP, EFV_PROP, ANODE_PROP}

        '---CHECK TO SEE IF PROP FILE EXIST IN CURRENT PROP PATH------------------------

        '---FITTING
        PROP_TEMP = PROP_PATH & MakeStr(LST_FIT.Text) & ".fpf"
        ' File_Ck returning nonzero is taken as the file existing; zero shows the error and stops
        ' the save.
        If File_Ck(PROP_TEMP, 0) <> 0 Then
            FITTING_PROP = MakeStr(LST_FIT.Text)
        Else
            MsgBox("Selected Fitting Property Table Does Not Exist.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Exit Sub
        End If

        '---PIPE
        PROP_TEMP = PIPE_PROP
        ' PROP_PATH is joined to the name with no separator, so it must already end with one, e.g.
        ' "C:\Tables\" & "STEEL" & ".ppf" gives "C:\Tables\STEEL.ppf".
        PROP_TEMP = PROP_PATH & MakeStr(LST_PIPE.Text) & ".ppf"
        If File_Ck(PROP_TEMP, 0) <> 0 Then
            PIPE_PROP = MakeStr(LST_PIPE.Text)
        Else
            MsgBox("Selected Pipe Property Table Does Not Exist.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Call Restore_Props(OLD_PROP)
            Exit Sub
        End If

        '---REGULATOR
        PROP_TEMP = PROP_PATH & MakeStr(LST_REG.Text) & ".rpf"
        If File_Ck(PROP_TEMP, 0) <> 0 Then
            REG_PROP = MakeStr(LST_REG.Text)
        Else
            MsgBox("Selected Regulator Property Table Does Not Exist.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Call Restore_Props(OLD_PROP)
            Exit Sub
        End If

        '---VALVE
        PROP_TEMP = PROP_PATH & MakeStr(LST_VALVE.Text) & ".vpf"
        If File_Ck(PROP_TEMP, 0) <> 0 Then
            VALVE_PROP = MakeStr(LST_VALVE.Text)
        Else
            MsgBox("Selected Valve Property Table Does Not Exist.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Call Restore_Props(OLD_PROP)
            Exit Sub
        End If

        '---RELIEF VALVE
        PROP_TEMP = PROP_PATH & MakeStr(LST_RLFV.Text) & ".lpf"
        If File_Ck(PROP_TEMP, 0) <> 0 Then
            RLF_PROP = MakeStr(LST_RLFV.Text)
        Else
            MsgBox("Selected Relief Valve Property Table Does Not Exist.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Call Restore_Props(OLD_PROP)
            Exit Sub
        End If

        '---METER
        PROP_TEMP = PROP_PATH & MakeStr(LST_METER.Text) & ".mpf"
        If File_Ck(PROP_TEMP, 0) <> 0 Then
            METER_PROP = MakeStr(LST_METER.Text)
        Else
            MsgBox("Selected Meter Property Table Does Not Exist.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Call Restore_Props(OLD_PROP)
            Exit Sub
        End If

        '---EFV
        PROP_TEMP = PROP_PATH & MakeStr(LST_EFV.Text) & ".epf"
        If File_Ck(PROP_TEMP, 0) <> 0 Then
            EFV_PROP = MakeStr(LST_EFV.Text)
        Else
            MsgBox("Selected EFV Property Table Does Not Exist.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Call Restore_Props(OLD_PROP)
            Exit Sub
        End If

        '--- ANODE
        PROP_TEMP = PROP_PATH & MakeStr(LST_ANODE.Text) & ".apf"
        If File_Ck(PROP_TEMP, 0) <> 0 Then
            ANODE_PROP = MakeStr(LST_ANODE.Text)
        Else
            MsgBox("Selected Anode Property Table Does Not Exist.", VB.MsgBoxStyle.Critical, "LantaNia Error...")
            Call Restore_Props(OLD_PROP)
            Exit Sub
        End If

        '---READ IN THE NEW PROPERTIES---------------------------------------------------

        With LantaNia
            ' Ini_IO is given the main LantaNia form's window state and bounds before Read_Prop
            ' reloads properties from the newly assigned table names.
            Call Ini_IO(0, .WindowState, .Left, .Top, .Width, .Height)
        End With
        Call Read_Prop()

        '---CLOSE THE FORM

        Me.Close()

    End Sub

    ''' <summary>
    ''' After the folder changes, the label and lists are refreshed from the new PROP_PATH.
    ''' </summary>
    Private Sub Cmd_paths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PATH.Click
        SetPath.ShowDialog(Me)
        DialogResult = System.Windows.Forms.DialogResult.None
        LBL_PATH.Text = PROP_PATH
        Call Read_Lists()
    End Sub
    Private Sub Cmd_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
        ' Uses the same form name that Enable_Help_CMD checked on load to decide whether this
        ' button is shown.
        Call Show_Help_PDF(Me.Name)
    End Sub
    Private Sub Cmd_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
        ' Leaves the globals as they are.
        Me.Close()
    End Sub
    Private Sub Restore_Props(ByVal OLD_PROP() As String)
        FITTING_PROP = OLD_PROP(0)
        PIPE_PROP = OLD_PROP(1)
        REG_PROP = OLD_PROP(2)
        VALVE_PROP = OLD_PROP(3)
        RLF_PROP = OLD_PROP(4)
        METER_PROP = OLD_PROP(5)
        EFV_PROP = OLD_PROP(6)
        ANODE_PROP = OLD_PROP(7)
    End Sub
    Private Sub Set_ToolTips()
        ' A zero in PREF(3) turns tooltips off for this screen.
        If PREF(PREF_IDX_SHOW_TT) = 0 Then
            Exit Sub
        End If
        With TT
            .SetToolTip(Me.LST_ANODE, "Select A File From The List")
            .SetToolTip(Me.LST_EFV, "Select A File From The List")
            .SetToolTip(Me.LST_FIT, "Select A File From The List")
            .SetToolTip(Me.LST_METER, "Select A File From The List")
            .SetToolTip(Me.LST_PIPE, "Select A File From The List")
            .SetToolTip(Me.LST_REG, "Select A File From The List")
            .SetToolTip(Me.LST_RLFV, "Select A File From The List")
            .SetToolTip(Me.LST_VALVE, "Select A File From The List")
            .SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
            .SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
            .SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
            .SetToolTip(Me.CMD_PATH, "Click To Change The Property Table Path")
            .SetToolTip(Me.LBL_PATH, "Current Property Table Path Setting - Click To Change")
        End With
    End Sub
    Private Sub SetProp_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The pipe list has the lowest tab index in the table group, so focus starts on the first
        ' table choice.
        LST_PIPE.Focus()
    End Sub



End Class
