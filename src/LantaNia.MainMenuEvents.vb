Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.IO
Partial Class LantaNia
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Handles the main window's menus. Nearly every menu item builds a new calculator form and
    ''' shows it without blocking, so clicking an item twice opens two separate windows. Load hides
    ''' some items, colours the MDI client area, calls Start_Up, and then sets which menus are
    ''' enabled and visible from APP_STYLE. On exit, FormClosing runs first and records which
    ''' APPFORM slots are open into OPEN_FRM and OPEN_CNT. FormClosed then calls Ini_IO, clears the
    ''' shared calculation objects, writes EXIT_MODE to gcxm.ini and ends the process.
    ''' </summary>
    Public WithEvents mnu_meter_match As System.Windows.Forms.ToolStripMenuItem
#Region "Main Menu Events"
	
	
	''' <summary>
	''' This runs on every click of the menu, so the separator always matches the current
	''' XAPP_COUNT. The separator is shown only when the count is above zero, and zero or a negative
	''' count hides it.
	''' </summary>
	Public Sub MnuApp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuApp.Click
		
		With mnu_app_sep2
		If XAPP_COUNT > 0 Then
			.Visible = True
		Else
			.Visible = False
		End If
		End With
	End Sub
	
	''' <summary>
	''' The caption is rebuilt each time the menu opens. When PREF(9) is true, the text becomes
	''' "&amp;Set Base Conditions (All)", and the ampersand makes S the access key.
	''' </summary>
	Public Sub MnuProp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProp.Click
		
		Dim STR85 As String
		STR85 = ""
		STR85 = "&Set Base Conditions"
		If PREF(PREF_IDX_APPLY_BASE) Then STR85 = STR85 & " (All)"
		mnu_gp_base.Text = STR85
	End Sub
	
	''' <summary>
	''' Show is modeless and a new instance is made on each click, so several of these windows can
	''' be open at once.
	''' </summary>
	Public Sub Mnu_gp_patm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_patm.Click
		
		Dim frm As New CalcPatm
		frm.Show()
	End Sub
	
	''' <summary>
	''' This uses the default SetPath instance, shown modally and owned by the main window, so the
	''' main window is blocked until it closes.
	''' </summary>
	Private Sub Mnu_pref_paths_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pref_paths.Click
		
		SetPath.ShowDialog(Me)
		
	End Sub
	
	Public Sub Mnu_gp_tave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_tave.Click
		
		Dim frm As New CalcTave
		frm.Show()
	End Sub
	
	Public Sub mnu_gp_pave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_pave.Click
		
		Dim frmD As New CalcPAve
		frmD.Show()
		
		
	End Sub
	
	''' <summary>
	''' This runs after FormClosing has already filled OPEN_FRM, so the list of open windows is
	''' saved before the shared objects below are cleared.
	''' </summary>
	Private Sub LantaNia_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		'** Purpose: To clear any variables from memory

		
		Dim TFILE As String
		Dim FF As Short
		' The name is simply appended, so APP_PATH must already end with a path separator. For
		' example, an APP_PATH of "...\LantaNia\" gives "...\LantaNia\gcxm.ini".
		TFILE = APP_PATH & "gcxm.ini"
		Ini_IO(0, 0, 0, 0, 0, 0)
		
		'** Program defined variables
		PIPE = Nothing
		REG = Nothing
		VLV = Nothing
		RLF = Nothing
		FTG = Nothing
		METER = Nothing
		EFV = Nothing
		ANODE = Nothing
		
		' The file is stored hidden, and opening a hidden file for output can be refused, so its
		' attributes are cleared first and Hidden is set again after writing. Any exception here
		' is thrown away, and shutdown goes on to the HTTP cleanup and End.
		Try
			System.IO.File.SetAttributes(TFILE, FileAttributes.Normal)
			FF = FreeFile
			' OpenMode.Output replaces what the file held before, so it ends up containing only
			' the formatted EXIT_MODE value. FileClose releases the handle before the attributes
			' are changed again.
			FileOpen(FF, TFILE, OpenMode.Output)
			Print(FF, EXIT_MODE)
			FileClose(FF)
			System.IO.File.SetAttributes(TFILE, FileAttributes.Hidden)
		Catch ex As Exception
		End Try
		
		' End stops the process at once and no more code runs after it, so the HTTP client has to
		' be disposed before it.
		Dispose_HTTP_Client()
		End
	End Sub
	
	''' <summary>
	''' FormClosing fires before FormClosed, so the open-window list is taken while every APPFORM
	''' entry still shows its live state.
	''' </summary>
	Private Sub LantaNia_FormClosing(ByVal eventsender As Object, ByVal eventargs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' Cancel is read and then written back unchanged, so this handler never stops the window
		' from closing.
		Dim Cancel As Boolean = eventargs.Cancel
		Dim CloseReason As System.Windows.Forms.CloseReason = eventargs.CloseReason
			OPEN_CNT = 0
			' ReDim without Preserve throws away the old list and leaves 151 slots (0 to 150).
			' Slot 0 is never filled, and entries 1 to OPEN_CNT hold APPFORM indices.
			ReDim OPEN_FRM(150)
			
			Dim I As Short
			' APPFORM must allow indices up to 150. For example, if only APPFORM(3) and
			' APPFORM(17) are open, the result is OPEN_CNT = 2, OPEN_FRM(1) = 3 and OPEN_FRM(2) =
			' 17.
			For I = 1 To 150
				If APPFORM(I).OPEN Then
					OPEN_CNT = OPEN_CNT + 1
					OPEN_FRM(OPEN_CNT) = I
				End If
			Next I
		eventargs.Cancel = Cancel

	End Sub
	
	Private Sub LantaNia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' These menu items are hidden before Start_Up runs, whatever the settings are.
        mnu_pipe_tran.Visible = False
        mnu_misc_impressed.Visible = False
        mnu_misc_aprop.Visible = False
        mnu_misc_wobbe.Visible = False
		' defaults to invisible
        mnu_prop_comp.Visible = False
        mnu_prop_well.Visible = False
		
		Dim I As Short
		' An MDI parent holds its child windows inside an MdiClient control. Its background is set
		' to the system window colour, and the loop stops at the first one it finds.
		For I = 0 To Me.Controls.Count - 1
			If TypeOf Me.Controls.Item(I) Is MdiClient Then
                CType(Me.Controls(I), System.Windows.Forms.MdiClient).BackColor = SystemColors.Window
                Exit For
			End If
		Next I
		
		' APP_STYLE is read only after Start_Up returns, so the menu state below depends on
		' whatever value it holds at that point.
		Start_Up()
		
		' A negative APP_STYLE leaves only the non-calculator menus usable, because restore and
		' the five main calculator menus are disabled.
		If APP_STYLE < 0 Then
			mnu_file_restore.Enabled = False
			mnuProp.Enabled = False
			mnuMeter.Enabled = False
			mnuPipe.Enabled = False
			mnuFitting.Enabled = False
			mnuMiscellaneous.Enabled = False
		End If
		
		' With Option Strict Off, the numeric APP_STYLE is converted to Boolean, and any nonzero
		' value counts as True. So a negative style both disables the menus above and shows the
		' quit items, while only zero hides them.
		If APP_STYLE Then
			mnu_quit_ckout.Visible = True
			mnu_quit_rtrn.Visible = True
		Else
			mnu_quit_ckout.Visible = False
			mnu_quit_rtrn.Visible = False
		End If
	End Sub
	
	Public Sub mnu_gp_pvt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_pvt.Click
		
		Dim frm As New CalcPVT
		frm.Show()
		
	End Sub
	
	''' <summary>
	''' The dialog is modal, so this handler waits until SetBaseCond closes.
	''' </summary>
	Private Sub mnu_gp_base_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_base.Click
		
		Dim frm As New SetBaseCond
		
		' The flag is reset on every showing, so the dialog never starts with a value left over
		' from an earlier use.
		SET_BASE_BP_OK = 0 ' make sure set(reset) to zero
		frm.ShowDialog()
		
	End Sub
	
	Public Sub mnu_gp_prop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_prop.Click
		
		Dim frm As New CalcGasProp
		frm.Show()
		
	End Sub
	
	Public Sub mnu_gp_thermo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_thermo.Click
		
		Dim frm As New CalcTherm
		frm.Show()
		
	End Sub
	
	Public Sub mnu_gp_zfactor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_zfactor.Click
		
		Dim frm As New CalcZFactor
		frm.Show()
		
	End Sub
	
	Public Sub mnu_gp_sos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_sos.Click
		
		Dim frm As New CalcSonic
		frm.Show()
	End Sub
	
	Public Sub mnu_gp_hydrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_hydrate.Click
		
		Dim frm As New CalcHydrate
		frm.Show()
		
	End Sub
	
	''' <summary>
	''' As with the other meter items, each click creates an independent, modeless CalcPFactor
	''' window.
	''' </summary>
	Public Sub mnu_meter_fpf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_fpf.Click
		
		Dim frmB As New CalcPFactor
		frmB.Show()
		
	End Sub
	
	Public Sub mnu_meter_qstd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_qstd.Click
		
		Dim frm As New CalcQstd
		frm.Show()
		
	End Sub
	
	Public Sub mnu_meter_qbase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_qbase.Click
		
		Dim frm As New CalcQBase
		frm.Show()
	End Sub
	
	Public Sub mnu_meter_qcompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_qcompare.Click
		
		Dim frm As New CalcQCompare
		frm.Show()
		
	End Sub
	
	Public Sub mnu_meter_orifice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_orifice.Click
		
		Dim frm As New CalcOrifice
		frm.Show()
		
	End Sub
	
	Public Sub mnu_meter_dia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_dia.Click
		
		Dim frm As New CalcDiaphragm
		frm.Show()
		
	End Sub
	
	Public Sub mnu_meter_rotary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_rotary.Click
		
		Dim frm As New CalcRotary
		frm.Show()
		
	End Sub
	
	Public Sub mnu_meter_turbine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_turbine.Click
		
		Dim frm As New CalcTurbine
		frm.Show()
		
	End Sub
	
	Public Sub mnu_meter_sos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_sos.Click
		
		Dim frm As New CalcUltraSonic
		frm.Show()
		
	End Sub
	
	Public Sub mnu_meter_cone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_cone.Click
		
		Dim frm As New CalcCone
		frm.Show()
		
	End Sub
	
	Public Sub mnu_meter_pulse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_pulse.Click
		
		Dim frm As New CalcPulse
		frm.Show()
	End Sub
	
	Public Sub mnu_meter_match_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_match.Click
		
		Dim frm As New MatchMeter
		frm.Show()
	End Sub
	
	Public Sub mnu_meter_flowlimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_meter_flowlimit.Click
		
		Dim frm As New CalcFlowLimit
		frm.Show()
		
	End Sub
	
	Public Sub mnu_gp_jt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_gp_jt.Click
		
	End Sub
	
	''' <summary>
	''' The pipe design and stress items follow the same pattern of a new modeless form per click,
	''' and none of them share state through this class.
	''' </summary>
	Public Sub mnu_pipe_sdesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_sdesign.Click
		
		Dim frm As New CalcSDesign
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_pdesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_pdesign.Click
		
		Dim frm As New CalcPDesign
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_hoop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_hoop.Click
		
		Dim frm As New CalcHoopStress
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_pid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_pid.Click
		
		Dim frm As New CalcPId
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_parea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_parea.Click
		
		Dim frm As New CalcPArea
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_maop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_maop.Click
		
		Dim frm As New CalcMAOP
		frm.Show()
	End Sub
	
	Public Sub mnu_pipe_bending_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_bending.Click
		
		Dim frm As New CalcBendStress
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_thermal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_thermal.Click
		
		Dim frm As New CalcThermal
		frm.Show()
	End Sub
	
	Public Sub mnu_pipe_totalstress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_totalstress.Click
		
		Dim frm As New CalcTotalStress
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_buoy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_buoy.Click
		
		Dim frm As New CalcBuoyancy
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_perm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_perm.Click
		
		Dim frm As New CalcPipePerm
		frm.Show()
		
	End Sub
	
	''' <summary>
	''' The blowdown, volume, fill, vent and purge windows each open with no input passed from the
	''' main window.
	''' </summary>
	Public Sub mnu_pipe_blowdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_blowdown.Click
		
		Dim frm As New CalcBlowDown
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_volume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_volume.Click
		
		Dim frm As New CalcPipeVolume
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_fill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_fill.Click
		
		Dim frm As New CalcPipeFill
		frm.Show()
	End Sub
	
	Public Sub mnu_pipe_vent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_vent.Click
		
		Dim frm As New CalcPipeVent
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_purge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_purge.Click
		
		Dim frm As New CalcPipePurge
		frm.Show()
		
	End Sub
	
	Public Sub mnu_pipe_service_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_pipe_service.Click
		
		Dim frm As New CalcService
		frm.Show()
	End Sub
	
	''' <summary>
	''' The regulator calculator opens like the others, with no setup done by the main window.
	''' </summary>
	Public Sub mnu_vf_reg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_vf_reg.Click
		
		Dim frm As New CalcRegulator
		frm.Show()
		
	End Sub
	
	Public Sub mnu_misc_comp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_misc_comp.Click
		
		Dim frm As New CalcCompressor
		frm.Show()
		
	End Sub
	
	Public Sub mnu_misc_heater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_misc_heater.Click
		
		Dim frm As New CalcHeater
		frm.Show()
		
	End Sub
	
	Public Sub mnu_misc_velocity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_misc_velocity.Click
		
		Dim frm As New CalcVelocity
		frm.Show()
		
	End Sub
	
	Public Sub mnu_misc_tap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_misc_tap.Click
		
		Dim frm As New CalcTap
		frm.Show()
		
	End Sub
	
	Public Sub mnu_misc_well_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_misc_well.Click
		
		Dim frm As New CalcWellFlow
		frm.Show()
		
	End Sub
	
	Public Sub mnu_misc_reynolds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_misc_reynolds.Click
		
		Dim frm As New CalcReynolds
		frm.Show()
		
	End Sub
	
	''' <summary>
	''' The utility windows open modelessly, so a unit conversion can stay open next to any
	''' calculator.
	''' </summary>
	Public Sub mnu_util_units_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_util_units.Click
		
		Dim frm As New CalcUnits
		frm.Show()
		
	End Sub
	
	Public Sub mnu_util_energy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_util_energy.Click
		
		Dim frm As New CalcEnergy
		frm.Show()
		
	End Sub
	
	Public Sub mnu_util_interpolate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_util_interpolate.Click
		
		Dim frm As New CalcInterpolate
		frm.Show()
		
	End Sub
#End Region
End Class
