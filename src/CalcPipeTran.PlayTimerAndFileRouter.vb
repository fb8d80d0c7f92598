Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Partial Friend Class CalcPipeTran
    Inherits System.Windows.Forms.Form

    'Pipe Temperature Profile Form

#Region "Common Calculation and Plotting Variables"

    'Local Working Variables, Set, Saved and Retrieved as Needed

    'Time Controls

    'Pipe Data Controls

    'File Version Control

#End Region

#Region "Form Events"

    Private Sub IMG_MOVE_OUTLET_Click(sender As Object, e As EventArgs) Handles IMG_MOVE_OUTLET.Click
        Dim EDIT_TYPE As Short
        EDIT_TYPE = 1
        ' The outlet record is moved only after the edit area has been hidden with edit type 1.
        Hide_Edit(EDIT_TYPE)
        Move_Record_Outlet()
    End Sub

    Private Sub LST_PIPE_SelectedIndexChanged(sender As Object, e As EventArgs)
        'Process Change Of Pipe
        If CALC_DONE <> 0 Then
            Draw_Plot() 'Show Results, If Already Calculated
        Else
            Clear_Form()
        End If
    End Sub

    Private Sub TMR_0_Tick(sender As Object, e As EventArgs) Handles TMR_0.Tick
        'Processes Iteration During Playback
        NEXT_INC = NEXT_INC + TIME_STEP
        ' Example: NEXT_INC 8, TIME_STEP 5, LAST_INC 10 gives 13, which is clamped to 10 and stops
        ' the timer; the final step is not redrawn by this tick.
        If NEXT_INC > LAST_INC Then
            NEXT_INC = LAST_INC
            TMR_0.Enabled = False
        ElseIf NEXT_INC < 1 Then
            NEXT_INC = 0
            TMR_0.Enabled = False
        Else
            ' The graph is drawn only while the position stays strictly inside the range.
            Draw_Graph()
        End If
    End Sub

    ''' <summary>
    ''' The parameter hides the BUTTONS field, so only the value passed in decides which buttons
    ''' change. Codes other than 0, 1, 10, 11, 98 and 99 change nothing.
    ''' </summary>
    Private Sub Commands(ByRef BUTTONS As Short)
        'Enable/Disable Display Playback Command Buttons
        Select Case BUTTONS
            Case 0 'Disable buttons
                CMD_PLOT_FIRST.Enabled = False
                CMD_FAST_BKWD.Enabled = False
                CMD_PLAY_BKWD.Enabled = False
                CMD_PLOT_PAUSE.Enabled = False
                CMD_PLAY_FWD.Enabled = False
                CMD_FAST_FWD.Enabled = False
                CMD_END.Enabled = False
                CMD_1STEP_BACK.Enabled = False
                CMD_1STEP_FWD.Enabled = False
            Case 1 'Enable Buttons
                CMD_PLOT_FIRST.Enabled = True
                CMD_FAST_BKWD.Enabled = True
                CMD_PLAY_BKWD.Enabled = True
                CMD_PLOT_PAUSE.Enabled = True
                CMD_PLAY_FWD.Enabled = True
                CMD_FAST_FWD.Enabled = True
                CMD_END.Enabled = True
                CMD_1STEP_BACK.Enabled = True
                CMD_1STEP_FWD.Enabled = True
            ' Cases 10 and 11 only turn buttons on. Buttons for the other direction keep whatever
            ' state they had before.
            Case 10 'Backwards Buttons
                CMD_PLOT_FIRST.Enabled = True
                CMD_FAST_BKWD.Enabled = True
                CMD_PLAY_BKWD.Enabled = True
                CMD_PLOT_PAUSE.Enabled = True
                CMD_1STEP_BACK.Enabled = True
            Case 11 'Forward Buttons
                CMD_PLOT_PAUSE.Enabled = True
                CMD_PLAY_FWD.Enabled = True
                CMD_FAST_FWD.Enabled = True
                CMD_END.Enabled = True
                CMD_1STEP_FWD.Enabled = True
            ' Codes 98 and 99 act on the main command buttons, not the playback set, so both
            ' groups are controlled separately.
            Case 98 'Disable All Buttons, No Pipes Defined
                CMD_CALC.Enabled = False
                CMD_CANCEL.Enabled = False
                CMD_BCOND.Enabled = False
                CMD_OPEN.Enabled = False
                CMD_CLEAR.Enabled = False
                CMD_SAVE.Enabled = False
                CMD_HELP.Enabled = False
                CMD_PRINT.Enabled = False
                CMD_NOTE.Enabled = False
                CMD_CLOSE.Enabled = False
            Case 99 'Enable All Buttons
                CMD_CALC.Enabled = True
                CMD_CANCEL.Enabled = True
                CMD_BCOND.Enabled = True
                CMD_OPEN.Enabled = True
                CMD_CLEAR.Enabled = True
                CMD_SAVE.Enabled = True
                CMD_HELP.Enabled = True
                CMD_PRINT.Enabled = True
                CMD_NOTE.Enabled = True
                CMD_CLOSE.Enabled = True
        End Select
    End Sub

    Private Sub IMG_COPY_Click(sender As Object, e As EventArgs) Handles IMG_COPY.Click
        'Save Profile As Image On Clipboard
        Dim SRC_GRAPH As Graphics = PICT_0.CreateGraphics
        ' The bitmap matches the picture box size, and the box's screen graphics supply its
        ' resolution.
        Dim BM_GRAPH As Image = New Bitmap(PICT_0.Width, PICT_0.Height, SRC_GRAPH)
        SRC_GRAPH.Dispose()

        Try
            ' SRC_GRAPH now draws into the bitmap instead of the screen. Later drawing and the
            ' Finally disposal act on this bitmap graphics.
            SRC_GRAPH = Graphics.FromImage(BM_GRAPH)
            ' The background is drawn first so the profile image sits on top of it. Without it,
            ' transparent parts of the copy would lose the background.
            SRC_GRAPH.DrawImage(PICT_0.BackgroundImage, 0, 0) 'Draw Form With Non-Transparent Background
            SRC_GRAPH.DrawImage(PICT_0.Image, 0, 0)
            ' With Option Strict Off, True is stored in the Short as -1.
            Dim WAIT_ON As Short = True
            Set_App_Wait(WAIT_ON)
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(BM_GRAPH)
            WAIT_ON = False
            Set_App_Wait(WAIT_ON)
            ' The success message appears only if every step above completes. Any exception in the
            ' block gives the error message instead.
            MsgBox("Displayed Profile Saved To Clipboard.", MsgBoxStyle.Information, "LantaNia Message...")
        Catch
            MsgBox("Profile Not Saved.", MsgBoxStyle.Critical, "LantaNia Error...")
        Finally
            ' The graphics and bitmap are released whether or not the copy worked.
            SRC_GRAPH.Dispose()
            BM_GRAPH.Dispose()
        End Try
    End Sub

    Private Sub PICT_0_MouseDown(sender As Object, e As MouseEventArgs) Handles PICT_0.MouseDown
    End Sub

#End Region

#Region "Read Save Files - Old Version Support"

    ''' <summary>
    ''' Returns 1 when a known version reader was run and -1 for an unknown version string. For
    ''' "CANCEL" it exits without setting a value, so the default of 0 is returned.
    ''' </summary>
    Function File_Router(filename As String, ver_str As String) As Short

        Select Case ver_str
            ' The version string must exactly match one of the known tags before any reader is
            ' called.
            Case VER_NO
                'GC60_PTR File Format 
                Get_GC60(filename)
                File_Router = 1
            Case "GC51_PTR" 'DOUBLE PRESSURE FILE 
                Get_GC51(filename)
                File_Router = 1
            Case "GC50_PTR" 'Original Data File. 
                Get_GC50(filename)
                File_Router = 1
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
        End Select

    End Function

#End Region

#Region "Context Menu"

    ''' <summary>
    ''' The context menu is shown through Show_Context_Menu, using the clicked control as the
    ''' sender.
    ''' </summary>
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        'Open Right Mouse Context Menu
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        'Open Additional Instance Of This Form
        Dim DUP_FORM As CalcPipeTran = New CalcPipeTran
        Open_Duplicate_Form(Me, DUP_FORM)
    End Sub

#End Region

End Class
