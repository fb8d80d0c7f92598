Partial Class LantaNia
    Inherits System.Windows.Forms.Form

#Region "--- Utilities Menu Sub ---"

    ''' <summary>
    ''' Each calculator handler creates a new form instance and shows it modelessly. Clicking the
    ''' same item twice therefore opens two independent windows. The form stays open after the local
    ''' variable goes out of scope.
    ''' </summary>
    Public Sub mnu_util_extrapolate_Click(sender As Object, e As EventArgs) Handles mnu_util_extrapolate.Click

        Dim mi_EXTRAPOLATE As New CalcExtrapolate
        mi_EXTRAPOLATE.Show()

    End Sub

#End Region

#Region "--- Piping Systems Sub ---"

    ''' <summary>
    ''' Same pattern as the other calculator items: a fresh, non-modal window per click, with no
    ''' check for one that is already open.
    ''' </summary>
    Public Sub mnu_pipe_flow_Click(sender As Object, e As EventArgs) Handles mnu_pipe_flow.Click

        Dim mi_CAPACITY As New CalcPipeFlow
        mi_CAPACITY.Show()

    End Sub

    Public Sub mnu_vf_fitting_Click(sender As Object, e As EventArgs) Handles mnu_vf_fitting.Click

        Dim mi_FITTING As New CalcFitting
        mi_FITTING.Show()

    End Sub

    Public Sub mnu_vf_rlfvlv_Click(sender As Object, e As EventArgs) Handles mnu_vf_rlfvlv.Click

        Dim mi_RLFVLV As New CalcRelief
        mi_RLFVLV.Show()

    End Sub

    Public Sub mnu_vf_valve_Click(sender As Object, e As EventArgs) Handles mnu_vf_valve.Click

        Dim mi_VALVE As New CalcValve
        mi_VALVE.Show()

    End Sub

    Public Sub mnu_pipe_external_Click(sender As Object, e As EventArgs) Handles mnu_pipe_external.Click

        Dim mi_EXTERNAL As New CalcExternal
        mi_EXTERNAL.Show()

    End Sub

    Public Sub mnu_misc_volume_Click(sender As Object, e As EventArgs) Handles mnu_misc_volume.Click

        Dim mi_VOLUME As New CalcVolume
        mi_VOLUME.Show()

    End Sub

    Public Sub mnu_misc_anode_Click(sender As Object, e As EventArgs) Handles mnu_misc_anode.Click

        Dim mi_ANODE As New CalcAnode

        mi_ANODE.Show()

    End Sub

    Public Sub mnu_misc_loss_Click(sender As Object, e As EventArgs) Handles mnu_misc_loss.Click

        Dim mi_LOSS As New CalcLoss

        mi_LOSS.Show()

    End Sub

    Public Sub mnu_misc_rstrength_Click(sender As Object, e As EventArgs) Handles mnu_misc_rstrength.Click

        Dim mi_STRENGTH As New CalcRStrength

        mi_STRENGTH.Show()

    End Sub

    Public Sub mnu_misc_impressed_Click(sender As Object, e As EventArgs) Handles mnu_misc_impressed.Click

    End Sub

    ''' <summary>
    ''' Opens a new MatchDev window. It follows the same per-click instance pattern as the
    ''' calculators above.
    ''' </summary>
    Public Sub mnu_vf_matchdev_Click(sender As Object, e As EventArgs) Handles mnu_vf_matchdev.Click

        Dim mi_EMATCH As New MatchDev

        mi_EMATCH.Show()

    End Sub

    Public Sub mnu_vf_rlfvlvsys_Click(sender As Object, e As EventArgs) Handles mnu_vf_rlfvlvsys.Click

        Dim mi_RVSYS As New CalcRlfSys

        mi_RVSYS.Show()

    End Sub

    Public Sub mnu_misc_wobbe_Click(sender As Object, e As EventArgs) Handles mnu_misc_wobbe.Click

    End Sub

    Public Sub mnu_vf_regmon_Click(sender As Object, e As EventArgs) Handles mnu_vf_regmon.Click

        Dim mi_MONITOR As New CalcMonitor

        mi_MONITOR.Show()

    End Sub

    Public Sub mnu_vf_matchsta_Click(sender As Object, e As EventArgs) Handles mnu_vf_matchsta.Click

        Dim mi_MATCH_STA As New MatchStation

        mi_MATCH_STA.Show()

    End Sub

    Public Sub mnu_vf_regrlf2_Click(sender As Object, e As EventArgs) Handles mnu_vf_regrlf2.Click

        Dim mi_REG_RLF2 As New CalcRegRlf2Cut

        mi_REG_RLF2.Show()

    End Sub

    Public Sub mnu_vf_regrlf_Click(sender As Object, e As EventArgs) Handles mnu_vf_regrlf.Click

        Dim mi_REG_RLF As New CalcRegRlf

        mi_REG_RLF.Show()

    End Sub

#End Region

#Region "--- Preferences Menu Sub ---"

    ''' <summary>
    ''' Uses the default form instance of SetProp modally, so the main window is blocked until the
    ''' dialog closes.
    ''' </summary>
    Private Sub mnu_pref_prop_Click(sender As Object, e As EventArgs) Handles mnu_pref_prop.Click

        SetProp.ShowDialog()

    End Sub

    Private Sub mnu_pref_code_Click(sender As Object, e As EventArgs)

        SetPref.TB.SelectedIndex() = 3

        SetPref.Show()

    End Sub

    ''' <summary>
    ''' The preference items all open the single default SetPref instance. Each one first selects
    ''' the tab page that belongs to that item, so the form appears on the right page.
    ''' </summary>
    Private Sub mnu_pref_dec_Click(sender As Object, e As EventArgs) Handles mnu_pref_dec.Click

        ' The tab is set before Show. If SetPref is already open, this switches its page instead
        ' of opening another window.
        SetPref.TB.SelectedIndex() = 1

        ' The same index is also stored in APPFORM(32).TAB_IDX. This keeps the recorded tab in
        ' step with the page just selected.
        APPFORM(32).TAB_IDX = 1

        SetPref.Show()

    End Sub

    ''' <summary>
    ''' Same sequence as the decimal item, but for tab index 0.
    ''' </summary>
    Private Sub mnu_pref_limits_Click(sender As Object, e As EventArgs) Handles mnu_pref_limits.Click

        SetPref.TB.SelectedIndex() = 0

        APPFORM(32).TAB_IDX = 0

        SetPref.Show()

    End Sub

    ''' <summary>
    ''' Same sequence for tab index 2.
    ''' </summary>
    Private Sub mnu_pref_opt_Click(sender As Object, e As EventArgs) Handles mnu_pref_opt.Click

        SetPref.TB.SelectedIndex() = 2

        APPFORM(32).TAB_IDX = 2

        SetPref.Show()

    End Sub

#End Region

#Region "--- Properties Menu Sub ---"

    ''' <summary>
    ''' Two menu items share this handler through one Handles clause, so both pass the same table
    ''' index to the viewer.
    ''' </summary>
    Private Sub mnu_pipe_props_Click(sender As Object, e As EventArgs) Handles mnu_prop_pipe.Click, mnu_pipe_props.Click

        ' The shared TBL_IDX must be assigned before the modal ViewProp opens. Otherwise the
        ' viewer would see whatever index the previous properties item left behind.
        TBL_IDX = 0

        ViewProp.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same set-index-then-show-modal pattern, here with index 7 for both meter menu items.
    ''' </summary>
    Private Sub mnu_meter_prop_Click(sender As Object, e As EventArgs) Handles mnu_meter_prop.Click, mnu_prop_meter.Click

        TBL_IDX = 7

        ViewProp.ShowDialog()

    End Sub

    ''' <summary>
    ''' Handles both regulator properties items with index 1, whatever the handler's own name
    ''' suggests.
    ''' </summary>
    Private Sub _mnuV_9_Click(sender As Object, e As EventArgs) Handles mnu_prop_reg.Click, mnu_vf_regprop.Click

        TBL_IDX = 1

        ViewProp.ShowDialog()

    End Sub

    Private Sub mnu_vf_fitprop_Click(sender As Object, e As EventArgs) Handles mnu_prop_fit.Click, mnu_vf_fitprop.Click

        TBL_IDX = 5

        ViewProp.ShowDialog()

    End Sub

    Private Sub mnu_vf_vlvprop_Click(sender As Object, e As EventArgs) Handles mnu_prop_valve.Click, mnu_vf_vlvprop.Click

        TBL_IDX = 3

        ViewProp.ShowDialog()

    End Sub

    Private Sub mnu_vf_rlfprop_Click(sender As Object, e As EventArgs) Handles mnu_prop_rlf.Click, mnu_vf_rlfprop.Click

        TBL_IDX = 6

        ViewProp.ShowDialog()

    End Sub

    Private Sub mnu_misc_aprop_Click(sender As Object, e As EventArgs) Handles mnu_prop_anode.Click, mnu_misc_aprop.Click

        TBL_IDX = 9

        ViewProp.ShowDialog()

    End Sub

    Private Sub mnu_util_prop_Click(sender As Object, e As EventArgs)

        Dim mi_PROPERTIES As ViewProp = ViewProp

        mi_PROPERTIES.Show()

        mi_PROPERTIES = Nothing

    End Sub

    ''' <summary>
    ''' Unlike the properties items, the regulator table is a separate form created fresh on each
    ''' click and shown non-modally.
    ''' </summary>
    Private Sub mnu_util_regtbl_Click(sender As Object, e As EventArgs) Handles mnu_util_regtbl.Click

        Dim mi_REG_TABLE As New Table_Reg

        mi_REG_TABLE.Show()

    End Sub

#End Region

#Region "--- Help/About Menu Sub ---"

    ''' <summary>
    ''' Builds the about text through Get_About_GC and shows it in an information box.
    ''' </summary>
    Private Sub mnu_hlp_about_Click(sender As Object, e As EventArgs) Handles mnu_help_about.Click

        Dim STR_GC As String, CK_GC As Short

        CK_GC = 0

        ' CK_GC is passed as 0. What the callee does with it is not visible here.
        STR_GC = Get_About_GC(CK_GC)

        MsgBox(STR_GC, MsgBoxStyle.Information, "LantaNia Details...")

    End Sub

    ''' <summary>
    ''' Opens the contact web page when Ck_Inet reports a connection. Otherwise it falls back to
    ''' showing contact text in a message box.
    ''' </summary>
    Private Sub mnu_tech_contact_Click(sender As Object, e As EventArgs) Handles mnu_tech_contact.Click

        Dim STR_CON As String, STR_NET As Short, CMD_ERR As Integer

        ' CMD_ERR starts above 32, the highest ShellExecute failure code, so it does not read as a
        ' failure before the call sets it.
        STR_CON = "" : STR_NET = 0 : CMD_ERR = 33

        ' A zero result from Ck_Inet means no connection, which selects the offline branch below.
        STR_NET = Ck_Inet(WWW_PATH, 0)

        If STR_NET <> 0 Then

            On Error GoTo 0

            CMD_ERR = ShellExecute(Me.Handle.ToInt32, "OPEN", If(Environ("LANTANIA_WWW") <> "", Environ("LANTANIA_WWW"), "http://www.engineering-tools.example") & "/contact.html", "", "", 1)

            ' ShellExecute returns a value greater than 32 on success and 32 or less on failure,
            ' as documented for Win32.
            If CMD_ERR <= 32 Then

                Beep()

                MsgBox("An Error Occurred While Trying To Access The 'Contact Us' Webpage.", MsgBoxStyle.Critical, "LantaNia Error...")

            End If

            On Error Resume Next

        Else

            ' Offline fallback: the contact details come from Get_CALRITEC_Contact rather than the
            ' web page.
            STR_CON = Get_CALRITEC_Contact()

            MsgBox(STR_CON, MsgBoxStyle.Information, "Contact Information...")

        End If

    End Sub

    Private Sub mnu_tech_email_Click(sender As Object, e As EventArgs) Handles mnu_tech_email.Click

        SendEmail.ShowDialog()

    End Sub

    Private Sub mnu_tech_b3pecom_Click(sender As Object, e As EventArgs) Handles mnu_tech_b3pecom.Click

        Dim CMD_ERR As Integer

        ' Errors from the shell call are suppressed. If the call raises, CMD_ERR keeps its default
        ' of 0, so the check below still reports a failure (0 <= 32).
        On Error Resume Next

        CMD_ERR = ShellExecute(Me.Handle.ToInt32, "OPEN", If(Environ("LANTANIA_WWW") <> "", Environ("LANTANIA_WWW"), "http://www.engineering-tools.example"), "", "", 1)

        On Error GoTo 0

        If CMD_ERR <= 32 Then

            Beep()

            MsgBox("An Error Occurred While Trying To Access The Website.", MsgBoxStyle.Critical, "LantaNia Error...")

        End If

    End Sub

    Public Sub mnu_pipe_tran_Click(sender As Object, e As EventArgs) Handles mnu_pipe_tran.Click

    End Sub

    ''' <summary>
    ''' Opens the demonstration guide in three steps, each with its own message: Ck_Inet checks
    ''' connectivity against the docs location, HTTP_File_Ck confirms the file exists, and
    ''' ShellExecute hands the URL to the system's default handler.
    ''' </summary>
    Private Sub mnu_hlp_demo_Click(sender As Object, e As EventArgs) Handles mnu_help_demo.Click

        Dim STR_NET As Short, STR_FILE As String
        Dim STR_GUIDE As String, CMD_ERR As Integer, HTTP_ERR As Short

        STR_NET = 0
        STR_FILE = DEMO_GUIDE

        CMD_ERR = 0

        ' The base address is WWW_PATH followed by DOCS_PATH. The file name is appended to it
        ' later for the existence check and the open.
        STR_GUIDE = WWW_PATH & DOCS_PATH

        STR_NET = Ck_Inet(STR_GUIDE, 0)

        If STR_NET = 0 Then
            Call Beep()

            MsgBox("No Internet Connection - Online Documentation Is Not Available.", _
            MsgBoxStyle.Critical, "LantaNia Error...")

            GoTo EXIT_SUB
        End If

        ' A nonzero HTTP_File_Ck result is treated as "file not reachable", so the shell is never
        ' asked to open a missing document.
        HTTP_ERR = HTTP_File_Ck(WWW_PATH & DOCS_PATH & STR_FILE)

        If HTTP_ERR <> 0 Then
            Call Beep()

            MsgBox("Unable To Access The LantaNia Demonstration Guide.", _
            MsgBoxStyle.Critical, "LantaNia Error...")

            Exit Sub
        Else
            ' Suppresses any runtime error from ShellExecute. CMD_ERR then stays 0 and is caught
            ' by the <= 32 test.
            On Error Resume Next
            ' ShellExecute returns an error code if the program cannot be launched

            ' possible parent window handle 
            ' LPCTSTR lpVerb, // address of string for operation to perform 
            ' LPCTSTR lpFile, // address of filename string 
            ' LPCTSTR lpParameters, // address of string for executable-file parameters 
            ' LPCTSTR lpDirectory, // address of string for default directory 
            ' INT nShowCmd // whether file is to be shown when opened 

            CMD_ERR = ShellExecute(Me.Handle.ToInt32, "OPEN", WWW_PATH & DOCS_PATH & STR_FILE, "", "", 1)

            On Error GoTo 0

            If CMD_ERR <= 32 Then

                Call Beep()

                MsgBox("An Error Occurred While Trying To Display The LantaNia Demonstration Guide.", _
                MsgBoxStyle.Critical, "LantaNia Error...")

                ' Clears any error left over from the Resume Next section before leaving.
                Err.Clear()

                ' Jumping to EXIT_SUB ends the handler, the same as the Exit Sub used in the HTTP
                ' failure branch.
                GoTo EXIT_SUB
            End If

        End If

EXIT_SUB:

    End Sub

    ''' <summary>
    ''' Same three-step flow as the demonstration guide (connectivity, file check, shell open), but
    ''' it uses START_GUIDE as the file name.
    ''' </summary>
    Private Sub mnu_hlp_start_Click(sender As Object, e As EventArgs) Handles mnu_help_start.Click

        Dim STR_NET As Short, STR_FILE As String
        Dim STR_GUIDE As String, CMD_ERR As Integer, HTTP_ERR As Short

        STR_NET = 0
        STR_FILE = START_GUIDE

        CMD_ERR = 0

        STR_GUIDE = WWW_PATH & DOCS_PATH

        STR_NET = Ck_Inet(STR_GUIDE, 0)

        If STR_NET = 0 Then
            Call Beep()

            MsgBox("No Internet Connection - Online Documentation Is Not Available.", _
            MsgBoxStyle.Critical, "LantaNia Error...")

            GoTo EXIT_SUB
        End If

        ' The full guide URL is checked before any attempt to open it.
        HTTP_ERR = HTTP_File_Ck(WWW_PATH & DOCS_PATH & STR_FILE)

        If HTTP_ERR <> 0 Then
            Call Beep()

            MsgBox("Unable To Access The LantaNia Getting Started Guide.", _
            MsgBoxStyle.Critical, "LantaNia Error...")

            Exit Sub
        Else
            On Error Resume Next
            ' ShellExecute returns an error code if the program cannot be launched

            ' possible parent window handle 
            ' LPCTSTR lpVerb, // address of string for operation to perform 
            ' LPCTSTR lpFile, // address of filename string 
            ' LPCTSTR lpParameters, // address of string for executable-file parameters 
            ' LPCTSTR lpDirectory, // address of string for default directory 
            ' INT nShowCmd // whether file is to be shown when opened 

            CMD_ERR = ShellExecute(Me.Handle.ToInt32, "OPEN", WWW_PATH & DOCS_PATH & STR_FILE, "", "", 1)

            On Error GoTo 0

            ' Values of 32 or less are Win32 failure codes. The 0 left behind by a suppressed
            ' exception also lands here.
            If CMD_ERR <= 32 Then

                Call Beep()

                MsgBox("An Error Occurred While Trying To Display The LantaNia Getting Started Guide.", _
                MsgBoxStyle.Critical, "LantaNia Error...")

                Err.Clear()

                GoTo EXIT_SUB
            End If

        End If

EXIT_SUB:

    End Sub

#End Region

#Region "--- File Exit Sub ---"

    ''' <summary>
    ''' Return-licence exit: sets EXIT_MODE to 0, closes the form, then ends the process.
    ''' </summary>
    Private Sub mnu_exit_licin_Click(sender As Object, e As EventArgs) Handles mnu_quit_rtrn.Click

        ' EXIT_MODE is assigned before Close, so it already holds its value when the form's
        ' closing events run.
        EXIT_MODE = 0

        ' End runs after Close returns and stops the application at once, so no further code in
        ' this handler or its caller runs.
        Me.Close()

        End

    End Sub

    ''' <summary>
    ''' Checkout exit: the same order as the return path, but with EXIT_MODE set to 1.
    ''' </summary>
    Private Sub mnu_exit_licout_Click(sender As Object, e As EventArgs) Handles mnu_quit_ckout.Click

        EXIT_MODE = 1

        Me.Close()

        End

    End Sub

#End Region

#Region "--- Properties Menu Sub Cont. ---"

    ''' <summary>
    ''' Properties continued: the same set-TBL_IDX-then-modal-ViewProp pattern, here with index 2.
    ''' </summary>
    Private Sub mnu_prop_comp_Click(sender As Object, e As EventArgs) Handles mnu_prop_comp.Click

        TBL_IDX = 2

        ViewProp.ShowDialog()

    End Sub

    ''' <summary>
    ''' Index 4, using the same pattern.
    ''' </summary>
    Private Sub mnu_prop_well_Click(sender As Object, e As EventArgs) Handles mnu_prop_well.Click

        TBL_IDX = 4

        ViewProp.ShowDialog()

    End Sub

#End Region

#Region "--- Calculator Menu Sub Cont. ---"

    ''' <summary>
    ''' Another application may be added only while XAPP_COUNT is below the upper bound of XAPP_D.
    ''' For example, with an upper bound of 10, counts 0 to 9 open AppAdd and a count of 10 shows
    ''' the warning.
    ''' </summary>
    Private Sub mnu_app_add_Click(sender As Object, e As EventArgs) Handles mnu_app_add.Click

        If XAPP_COUNT < UBound(XAPP_D) Then

            AppAdd.ShowDialog()

        Else

            MsgBox("Maximum Number Of Applications Has Been Reached.", MsgBoxStyle.Exclamation, "LantaNia Warning...")

            Exit Sub

        End If

    End Sub

    Private Sub mnu_app_del_Click(sender As Object, e As EventArgs) Handles mnu_app_del.Click

        AppDel.ShowDialog()

    End Sub

    ''' <summary>
    ''' Starts the Windows calculator without waiting for it to exit.
    ''' </summary>
    Private Sub mnu_app_calc_Click(sender As Object, e As EventArgs) Handles mnu_app_calc.Click

        Dim ERR_CK As Integer

        ' 99 is a marker value. Shell returns a process ID on success, so if Shell raises under
        ' Resume Next, the value stays 99 and a beep signals the failure.
        ERR_CK = 99

        On Error Resume Next

        ERR_CK = Shell("calc.exe", AppWinStyle.NormalFocus, False)

        On Error GoTo 0

        If ERR_CK = 99 Then Beep()

    End Sub

    ''' <summary>
    ''' Index 8 for the EFV properties table, using the same pattern as the other properties items.
    ''' </summary>
    Private Sub mnu_prop_efv_Click(sender As Object, e As EventArgs) Handles mnu_prop_efv.Click

        TBL_IDX = 8

        ViewProp.ShowDialog()

    End Sub

#End Region

#Region "--- Menu Window Sub ---"

    Private Sub mnu_win_closeall_Click(sender As Object, e As EventArgs) Handles mnu_win_closeall.Click

        Call Close_All()

    End Sub

    Private Sub mnu_win_icons_Click(sender As Object, e As EventArgs) Handles mnu_win_icons.Click

        Me.LayoutMdi(MdiLayout.ArrangeIcons)

    End Sub

    Private Sub mnu_win_screens_Click(sender As Object, e As EventArgs) Handles mnu_win_screens.Click

        Me.LayoutMdi(MdiLayout.Cascade)

    End Sub

    Public Sub mnu_vf_calcsta_Click(sender As Object, e As EventArgs) Handles mnu_vf_calcsta.Click

    End Sub

    ''' <summary>
    ''' Runs whenever the Window menu is clicked, so the separator reflects the current number of
    ''' open forms.
    ''' </summary>
    Private Sub menuWin_Click(sender As Object, e As EventArgs) Handles menuWin.Click

        Dim n_WINDO As Integer

        n_WINDO = Application.OpenForms.Count

        ' Application.OpenForms includes this main form. A count of 1 means no other windows are
        ' open, and the separator is hidden; any child window makes the count 2 or more and shows
        ' it.
        With mnu_win_sep2
            If n_WINDO > 1 Then
                .Visible = True
            Else
                .Visible = False
            End If
        End With

    End Sub
#End Region


#Region "--- Help Terms/Policies Sub ---"

    ''' <summary>
    ''' Opens the terms-of-use PDF with the same connectivity check, file check and shell open used
    ''' for the guides. The file name is fixed here rather than taken from a shared value.
    ''' </summary>
    Private Sub mnu_help_terms_Click(sender As Object, e As EventArgs) Handles mnu_help_terms.Click

        Dim STR_NET As Short, STR_FILE As String
        Dim STR_WWW As String, CMD_ERR As Integer, HTTP_ERR As Short

        STR_FILE = "LantaNia_TermsOfUse.pdf"


        CMD_ERR = 0

        STR_WWW = WWW_PATH & DOCS_PATH

        STR_NET = Ck_Inet(STR_WWW, 0)

        If STR_NET = 0 Then
            Call Beep()

            MsgBox("No Internet Connection - Online Documentation Is Not Available.", _
            MsgBoxStyle.Critical, "LantaNia Error...")

            GoTo EXIT_SUB
        End If

        ' The existence check runs on the full URL of the terms file.
        HTTP_ERR = HTTP_File_Ck(WWW_PATH & DOCS_PATH & STR_FILE)

        If HTTP_ERR <> 0 Then
            Call Beep()

            MsgBox("Unable To Access The LantaNia Terms Of Use.", _
            MsgBoxStyle.Critical, "LantaNia Error...")

            Exit Sub
        Else
            On Error Resume Next
            ' ShellExecute returns an error code if the program cannot be launched

            ' possible parent window handle 
            ' LPCTSTR lpVerb, // address of string for operation to perform 
            ' LPCTSTR lpFile, // address of filename string 
            ' LPCTSTR lpParameters, // address of string for executable-file parameters 
            ' LPCTSTR lpDirectory, // address of string for default directory 
            ' INT nShowCmd // whether file is to be shown when opened 

            CMD_ERR = ShellExecute(Me.Handle.ToInt32, "OPEN", WWW_PATH & DOCS_PATH & STR_FILE, "", "", 1)

            On Error GoTo 0

            ' A failure code of 32 or less, including 0 from a suppressed exception, produces the
            ' error message.
            If CMD_ERR <= 32 Then

                Call Beep()

                MsgBox("An Error Occurred While Trying To Display The LantaNia Terms Of Use.", _
                MsgBoxStyle.Critical, "LantaNia Error...")

                Err.Clear()

                GoTo EXIT_SUB
            End If

        End If

EXIT_SUB:

    End Sub

#End Region


    ''' <summary>
    ''' This Quit item exits only when ALLOW_CKOUT is 0. It then goes through the return-licence
    ''' path, which sets EXIT_MODE to 0 and ends the process; for any other value the click does
    ''' nothing here.
    ''' </summary>
    Private Sub mnuQuit_Click(sender As Object, e As EventArgs) Handles mnuQuit.Click

        If ALLOW_CKOUT = 0 Then Call mnu_exit_licin_Click(sender, New System.EventArgs)

    End Sub


#Region "--- File Restore or Update Sub ---"

    ''' <summary>
    ''' Delegates the whole restore to Restore_Samples.
    ''' </summary>
    Private Sub mnu_file_restore_Click(sender As Object, e As EventArgs) Handles mnu_file_restore.Click

        Call Restore_Samples()

    End Sub

    ''' <summary>
    ''' Runs Ck_Prop_Update(1) only after Ck_Inet confirms a connection. When offline, it shows a
    ''' message and does nothing else.
    ''' </summary>
    Private Sub mnu_help_update_Click(sender As Object, e As EventArgs) Handles mnu_help_update.Click

        Dim STR_NET As Short

        '/* Check for internet connectivity */

        STR_NET = Ck_Inet(WWW_PATH, 0)

        If STR_NET = 0 Then

            MsgBox("No Internet Connection - Online Updates Are Not Available.", MsgBoxStyle.Critical, "LantaNia Error...")

            GoTo EXIT_SUB

        Else

            '/* Call the properties and version update function */

            Call Ck_Prop_Update(1)

        End If

EXIT_SUB:

    End Sub

#End Region

#Region "--- Called Sub By Other Sub's ---"


    Public Sub mnu_pipe_lower_Click(sender As Object, e As EventArgs) Handles mnu_pipe_lower.Click

        Dim mi_LOWER As New CalcLowering

        mi_LOWER.Show()


    End Sub


#End Region

#Region "--- Not Active Sub Utilities ---"


    Public Sub mnu_pipe_hdd_Click(sender As Object, e As EventArgs) Handles mnu_pipe_hdd.Click

        Dim mi_HDD As New CalcHDD

        mi_HDD.Show()

    End Sub


#End Region


    ''' <summary>
    ''' Opens the update notes. Unlike the guides, it uses a fixed full URL instead of building one
    ''' from WWW_PATH and DOCS_PATH, and it uses nested If/Else branches instead of jumping to a
    ''' label.
    ''' </summary>
    Private Sub mnu_help_notes_Click(sender As Object, e As EventArgs) Handles mnu_help_notes.Click

        Dim STR_NET As Short, STR_URL As String
        Dim HTTP_ERR As Integer, CMD_ERR As Integer

        '/* Initial the needed variables */

        STR_NET = 0
        STR_URL = ""
        HTTP_ERR = 0
        CMD_ERR = 0

        '/* Check if there is an internet connection available */

        STR_NET = Ck_Inet(WWW_PATH, 0)

        If STR_NET = 0 Then

            Call Beep()

            MsgBox("No Internet Connection - Online Documentation Is Not Available.", MsgBoxStyle.Critical, "LantaNia Error...")

        Else

            ' The same URL is used for both the existence check and the shell open, so the two
            ' always refer to the same file.
            STR_URL = "https://www.engineering-tools.example/docs/LantaNia_UpdateNotes.pdf"
            If Environ("LANTANIA_WWW") <> "" Then STR_URL = Environ("LANTANIA_WWW") & "/docs/LantaNia_UpdateNotes.pdf"

            '/* Check that the update notes file exists on the website */

            HTTP_ERR = HTTP_File_Ck(STR_URL)

            If HTTP_ERR <> 0 Then

                Call Beep()

                MsgBox("Unable To Access The LantaNia Update Notes.", MsgBoxStyle.Critical, "LantaNia Error...")

            Else

                ' If ShellExecute raises, CMD_ERR keeps its initial value of 0, which the <= 32
                ' test below reports as an error.
                On Error Resume Next

                '/* Open the selected pdf file */

                CMD_ERR = ShellExecute(Me.Handle.ToInt32, "OPEN", STR_URL, "", "", 1)

                On Error GoTo 0

                '/* ShellExecute returns an error code if the program cannot be launched */

                If CMD_ERR <= 32 Then

                    Call Beep()

                    MsgBox("An Error Occurred While Trying To Display The LantaNia Update Notes.", MsgBoxStyle.Critical, "LantaNia Error...")

                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' Opens a new non-modal EFV calculator window on every click.
    ''' </summary>
    Public Sub mnu_vf_efv_Click(sender As Object, e As EventArgs) Handles mnu_vf_efv.Click

        Dim mi_EFV As New CalcEFV

        mi_EFV.Show()

    End Sub


#Region "--- Disabled Interchangeability Sub ---"


    ''' <summary>
    ''' Handled through the mnu_gp_interchange and mnu_misc_interchange items. It creates a new CalcInterchange form and shows
    ''' it non-modally, like the other calculators.
    ''' </summary>
    Public Sub mnu_misc_interchange_Click(sender As Object, e As EventArgs) Handles mnu_gp_interchange.Click, mnu_misc_interchange.Click

        Dim mi_GP_INTERCHANGE As New CalcInterchange

        mi_GP_INTERCHANGE.Show()

    End Sub


#End Region

End Class
