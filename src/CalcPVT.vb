Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Windows.Forms


''' <summary>
''' Solves the combined gas law between two gas states for whichever of the six pressure, volume or
''' temperature entries the user marks, and reports the first state's volume at base conditions.
''' Calculate converts every entry into common units, adds atmospheric pressure to gauge readings,
''' validates the inputs and hands the numbers to Calc_PVT, which applies compressibility factors
''' and returns results through ByRef arguments. Form fields such as CALC_ITEM, PATM1/PATM2, ZF1/ZF2
''' and CALC_DONE carry state from a calculation to the printed report and to saving. Save_Data
''' writes one file layout that Get_GC60 reads back, while Get_GC40 and Get_GC50 read older layouts
''' chosen by File_Router.
''' </summary>
Friend Class CalcPVT
    Inherits System.Windows.Forms.Form

#Region "Form Inherits"

    ''' <summary>
    ''' Item to solve for, copied from the clicked label's Tag: 0 P1, 1 V1, 2 T1, 4 P2, 5 V2, 6 T2.
    ''' No label carries 3, so any other value reaches the "No Item Selected" branch in Calculate.
    ''' </summary>
    Dim CALC_ITEM As Short
    Dim FILENAME As String
    ''' <summary>
    ''' Set to -1 (True) at the end of Load so the first Paint applies the shared data once and then
    ''' clears the flag.
    ''' </summary>
    Dim FIRST_PAINT As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    ''' <summary>
    ''' Set to 1 only by an explicit Calculate click and reset by Open, Clear and the file loaders;
    ''' CK_Calc reads it to decide whether Enter recalculates or only clears the result.
    ''' </summary>
    Dim CALC_OK As Short
    ''' <summary>
    ''' Atmospheric pressures in the calculation's base pressure unit, left by the last Calculate;
    ''' zero when the chosen pressure unit is already absolute. The print routine reuses them.
    ''' </summary>
    Dim PATM1, PATM2 As Single
    ''' <summary>
    ''' Compressibility factors at each state, filled in ByRef by Calc_PVT and printed afterwards,
    ''' so they describe the last calculation run rather than the current entries.
    ''' </summary>
    Dim ZF1, ZF2 As Single
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    ''' <summary>
    ''' 1 only after a calculation finishes; Clear_Form resets it to 0, and Print_Handler uses it to
    ''' choose between the result notes and "Calculation Not Completed".
    ''' </summary>
    Dim CALC_DONE As Short
    ''' <summary>
    ''' Nonzero when the form is closing through Cancel, which suppresses both the shared-data write
    ''' on Deactivate and the automatic save in FormClosed.
    ''' </summary>
    Dim CANCEL_OK As Short
    ''' <summary>
    ''' Passed ByRef through Calc_PVT into every Calc_ZF call and reset at the start of each
    ''' Calculate; a nonzero value adds the "violation was ignored" line to the report.
    ''' </summary>
    Dim IGNORED As Short
    Dim FRM_INI_PATH As String
    ''' <summary>
    ''' Kept at 1 during Load so that SelectedIndexChanged events raised while the unit lists are
    ''' built do not run the body of Clear_Form.
    ''' </summary>
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' Set by Clear_Form on every edit; reset on the first Paint, an open and a save. CMD_CLOSE
    ''' asks about saving only when it is nonzero and a file name is set.
    ''' </summary>
    Dim CHANGED As Short
    ''' <summary>
    ''' Base conditions and method choices for this form; Calculate reads them through
    ''' Get_GP_Calc_Values, and they are saved with Write_GP and read with Read_GP_GC60.
    ''' </summary>
    Dim GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' Written as the first line of every saved file and matched by File_Router, so changing it
    ''' stops existing files from loading through the current reader.
    ''' </summary>
    Const VER_NO As String = "GC61_PVT"
    Const FORMNO As Short = 8
    Const FORM_TITLE As String = "Pressure, Volume, Temperature"
    ''' <summary>
    ''' Extension passed to the open and save dialogs for this form's calculation files.
    ''' </summary>
    Const FILE_EXT As String = "pvt"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The form is made a child of the main LantaNia window, and that window is shown, before
        ' any other setup runs.
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

#End Region
#Region "Form Calculation..."

    ''' <summary>
    ''' Reads all entries, converts them to common units, checks them, solves through Calc_PVT and
    ''' writes the solved value and the base volume back to the screen. VERBOSE nonzero shows
    ''' messages for bad entries and moves focus to them; with zero, most checks return silently,
    ''' but the base-condition, atmospheric and no-selection checks still differ as coded below.
    ''' </summary>
    Private Sub Calculate(ByRef VERBOSE As Short)

        Dim RESULT As Single
        Dim RESULT2 As Single
        Dim CALC_TEXT As String
        Dim UNIT_PUS1, UNIT_VOLUS1, UNIT_TUS1, UNIT_PUS2, UNIT_VOLUS2, UNIT_TUS2 As String
        Dim cP1, cP2, Tf1, Tf2, Z1, Z2 As Single
        Dim Qf1, Qf2 As Double
        Dim FACT_P1, FACT_V1, FACT_P2, FACT_V2, FACT_Z As Single
        Dim PB, TB, SG, MU, CPCV, HV As Single
        Dim PATM_METHOD, ZF_METHOD As Short
        Dim PRP As String = ""

        ' Cleared before each run so the report's ignored-violation note reflects only this
        ' calculation.
        IGNORED = 0
        UNIT_PUS1 = UNIT_LST_PUS1.Text
        FACT_P1 = Calc_Fact("PUS", UNIT_PUS1, 0)
        ' Each entry is multiplied by the factor for its selected unit, e.g. an entry of 50 with a
        ' factor of 2 gives 100 in the common pressure unit; CVal turns the text into a number.
        cP1 = CVal(DAT_P1.Text) * FACT_P1
        UNIT_VOLUS1 = UNIT_LST_VOLUS1.Text
        FACT_V1 = Calc_Fact("VOLUS", UNIT_VOLUS1, 0)
        Qf1 = CVal(DAT_V1.Text) * FACT_V1
        UNIT_TUS1 = UNIT_LST_TUS1.Text
        ' Temperatures are converted into the "R" unit, which is why a value of zero or less is
        ' rejected as a temperature below.
        Tf1 = Calc_T(UNIT_TUS1, "R", CVal(DAT_T1.Text))
        FACT_Z = Calc_Fact("LUS", UNIT_LST_ZUS.Text, 0)
        ' One unit list serves both elevation entries, so Z2 below reuses the same FACT_Z.
        Z1 = CVal(DAT_Z1.Text) * FACT_Z
        UNIT_PUS2 = UNIT_LST_PUS2.Text
        FACT_P2 = Calc_Fact("PUS", UNIT_PUS2, 0)
        cP2 = CVal(Me.DAT_P2.Text) * FACT_P2
        UNIT_VOLUS2 = UNIT_LST_VOLUS2.Text
        FACT_V2 = Calc_Fact("VOLUS", UNIT_VOLUS2, 0)
        Qf2 = CVal(DAT_V2.Text) * FACT_V2
        UNIT_TUS2 = Me.UNIT_LST_TUS2.Text
        Tf2 = Calc_T(UNIT_TUS2, "R", CVal(DAT_T2.Text))
        Z2 = CVal(Me.DAT_Z2.Text) * FACT_Z

        ' A negative return means the base properties cannot be used, so the calculation stops
        ' before any atmospheric pressure is worked out.
        If Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP, PATM_METHOD, ZF_METHOD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        'Combine atmospheric pressure with gauge pressures...
        If Pus_Is_Abs(UNIT_PUS1) Then
            'Pressure is absolute...
            PATM1 = 0.0#
        Else
            ' Method 11 means the user typed the atmospheric pressure itself into the DAT_Z1
            ' field, so its value is converted with a pressure factor from UNIT_LST_ZUS instead of
            ' being derived from an elevation.
            If PATM_METHOD = 11 Then
                'Primary atmospheric pressure entry...
                PATM1 = CVal(DAT_Z1.Text) * Calc_Fact("PUS", Me.UNIT_LST_ZUS.Text, 0)
            Else
                'Atmospheric pressure from an equation or device...
                PATM1 = Calc_Patm(Z1, Z1, PATM_METHOD)
            End If
        End If
        ' Checked before the values are combined, so a bad atmospheric value is reported even when
        ' VERBOSE is zero.
        If PATM1 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_Z1.Focus()
            Exit Sub
        End If
        If Pus_Is_Abs(UNIT_PUS2) Then
            'Pressure is absolute...
            PATM2 = 0.0#
        Else
            ' Same rule as condition 1; there is only one unit list, so condition 2 uses
            ' UNIT_LST_ZUS as well.
            If PATM_METHOD = 11 Then
                'Primary atmospheric pressure entry...
                PATM2 = CVal(Me.DAT_Z2.Text) * Calc_Fact("PUS", Me.UNIT_LST_ZUS.Text, 0)
            Else
                'Atmospheric pressure from an equation or device...
                PATM2 = Calc_Patm(Z2, Z2, PATM_METHOD)
            End If
        End If
        If PATM2 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_Z2.Focus()
            Exit Sub
        End If
        ' Gauge readings become absolute here, e.g. a converted gauge value of 50 with PATM1 of
        ' 14.7 gives cP1 = 64.7; for an absolute unit PATM1 is 0 and the value is unchanged.
        cP1 = cP1 + PATM1
        cP2 = cP2 + PATM2

        ' Each check skips the item being solved for, because that field may be empty or hold an
        ' old answer. Pressures may be zero but not negative, while volumes and temperatures must
        ' be strictly positive.
        If cP1 < 0 And CALC_ITEM <> 0 Then
            If VERBOSE Then
                MsgBox("Unacceptable Pressure 1 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                Me.DAT_P1.Focus()
            End If
            Exit Sub
        End If
        If Qf1 <= 0.0# And CALC_ITEM <> 1 Then
            If VERBOSE Then
                MsgBox("Unacceptable Volume 1 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                Me.DAT_V1.Focus()
            End If
            Exit Sub
        End If
        If Tf1 <= 0 And CALC_ITEM <> 2 Then
            If VERBOSE Then
                MsgBox("Unacceptable Temperature 1 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                Me.DAT_T1.Focus()
            End If
            Exit Sub
        End If
        If cP2 < 0 And CALC_ITEM <> 4 Then
            If VERBOSE Then
                MsgBox("Unacceptable Pressure 2 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                Me.DAT_P2.Focus()
            End If
            Exit Sub
        End If
        If Qf2 <= 0.0# And CALC_ITEM <> 5 Then
            If VERBOSE Then
                MsgBox("Unacceptable Volume 2 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                Me.DAT_V2.Focus()
            End If
            Exit Sub
        End If
        If Tf2 <= 0 And CALC_ITEM <> 6 Then
            If VERBOSE Then
                MsgBox("Unacceptable Temperature 2 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                Me.DAT_T2.Focus()
            End If
            Exit Sub
        End If
        ' These repeat the earlier atmospheric checks with different wording; by this point both
        ' values have already passed the first checks.
        If PATM1 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure 1 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_Z1.Focus()
            Exit Sub
        End If
        If PATM2 < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure 2 Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            Me.DAT_Z2.Focus()
            Exit Sub
        End If

        ' The numeric item is translated into the text key that Calc_PVT switches on.
        Select Case CALC_ITEM
            Case 0
                CALC_TEXT = "P1"
            Case 1
                CALC_TEXT = "Q1"
            Case 2
                CALC_TEXT = "T1"
            Case 4
                CALC_TEXT = "P2"
            Case 5
                CALC_TEXT = "Q2"
            Case 6
                CALC_TEXT = "T2"
            Case Else
                If VERBOSE Then
                    MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
                End If
                Exit Sub
        End Select
        ' Calc_PVT overwrites the unknown among cP1, Qf1, Tf1, cP2, Qf2 and Tf2 in place and
        ' stores the factors in the form fields ZF1 and ZF2; RESULT receives the first state's
        ' base volume.
        Calc_PVT(CALC_TEXT, cP1, Qf1, Tf1, cP2, Qf2, Tf2, PB, TB, _
                         RESULT, RESULT2, ZF_METHOD, ZF1, ZF2, PATM1, PATM2, SG, PRP, IGNORED)
        ' The base volume comes back in the common unit and is divided by the first volume unit's
        ' factor, so it is shown in the same unit as Volume 1.
        Me.DAT_CALC.Text = Format(RESULT / Calc_Fact("VOLUS", UNIT_VOLUS1, 0), FNCT_DEC.DEC(16).FORMAT_STR) & " " & UNIT_VOLUS1
        Select Case CALC_ITEM
            Case 0
                ' Each solved value is converted back to its display unit. For pressures, the
                ' atmospheric part added earlier is removed first so a gauge unit gets a gauge
                ' answer: with cP1 = 64.7 and PATM1 = 14.7 the field shows 50 divided by FACT_P1.
                DAT_P1.Text = Format((cP1 - PATM1) / FACT_P1, FNCT_DEC.DEC(10).FORMAT_STR)
            Case 1
                Me.DAT_V1.Text = Format(Qf1 / FACT_V1, FNCT_DEC.DEC(16).FORMAT_STR)
            Case 2
                ' Temperature is rounded to the DEC(13) format in the "R" unit, parsed back with
                ' CVal and then converted to the user's unit.
                Me.DAT_T1.Text = Format(Calc_T("R", UNIT_TUS1, CVal(Format(Tf1, FNCT_DEC.DEC(13).FORMAT_STR))), "")
            Case 4
                DAT_P2.Text = Format((cP2 - PATM2) / FACT_P2, FNCT_DEC.DEC(10).FORMAT_STR)
            Case 5
                Me.DAT_V2.Text = Format(Qf2 / FACT_V2, FNCT_DEC.DEC(16).FORMAT_STR)
            Case 6
                Me.DAT_T2.Text = Format(Calc_T("R", UNIT_TUS2, CVal(Format(Tf2, "0.0"))), FNCT_DEC.DEC(13).FORMAT_STR)
        End Select
        ' Marks the result as current and removes the asterisks that Clear_Form puts on the
        ' button.
        CALC_DONE = 1
        CMD_CALC.Text = "Ca&lculate"

    End Sub

#End Region
#Region "Calculation Conditions Labels..."

    ''' <summary>
    ''' Each label click passes its label and input field to Calc_LBL_Click, which sets CALC_ITEM
    ''' from the label's Tag.
    ''' </summary>
    Private Sub CALC_LBL_P1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P1.Click
        Calc_LBL_Click(Me.CALC_LBL_P1, Me.DAT_P1)
    End Sub

    Private Sub CALC_LBL_P2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P2.Click
        Calc_LBL_Click(Me.CALC_LBL_P2, Me.DAT_P2)
    End Sub

    Private Sub CALC_LBL_V1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_V1.Click
        Calc_LBL_Click(Me.CALC_LBL_V1, Me.DAT_V1)
    End Sub

    Private Sub CALC_LBL_V2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_V2.Click
        Calc_LBL_Click(Me.CALC_LBL_V2, Me.DAT_V2)
    End Sub

    Private Sub CALC_LBL_T1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_T1.Click
        Calc_LBL_Click(Me.CALC_LBL_T1, Me.DAT_T1)
    End Sub

    Private Sub CALC_LBL_T2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_T2.Click
        Calc_LBL_Click(Me.CALC_LBL_T2, Me.DAT_T2)
    End Sub

#End Region
#Region "Form Buttons..."

    ''' <summary>
    ''' Opens the base-condition editor for GP; only when it returns without APP_CANCEL are the
    ''' values re-read, the atmospheric entry fields rebuilt and the old result cleared.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

        Dim CALC_TEXT As Short
        CALC_TEXT = 0
        Set_Base_Props(CALC_TEXT, GP)
        If APP_CANCEL = 0 Then
            CALC_TEXT = 0
            Get_Base_Props(CALC_TEXT, GP)
            Set_Patm(GP.PATM_METHOD)
            Clear_Form()
        End If

    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click

        ' Clear_Form sets CHANGED, so Close will offer to save even when the user only pressed
        ' Calculate.
        Clear_Form() 'So the close button will work when no events have occured...
        ' Setting CALC_OK lets later Enter presses in any field recalculate through CK_Calc.
        CALC_OK = 1
        ' Passing 1 turns on the messages and focus changes for bad entries.
        Calculate(1)

    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click

        ' Marking the close as a cancel makes FormClosed skip writing the form's own .ini state
        ' file.
        CANCEL_OK = 1
        Me.Close()

    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click

        Clear_All()

    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

        ' The prompt appears only for a calculation that already has a file name and has changed
        ' since the first paint or the last open or save. Only a Cancel result stops the close, and
        ' only a Yes result saves first.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If
        ' A normal close clears CANCEL_OK so FormClosed still saves the current entries to the
        ' form's .ini file.
        CANCEL_OK = 0
        Me.Close()

    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click

        Show_Help_PDF(Me.Name)

    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click

        ' The notes and project fields are handed over to Show_Notes, which shows the calculation
        ' notes.
        FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        ' On success Get_File has set FILENAME. The loaded data must not trigger an automatic
        ' recalculation, so CALC_OK goes back to 0 and the result is cleared.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = "Pressure, Volume, Temperature - " & LCase(FILENAME) & "..."
        End If

    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

        ' The print setup dialog sets APP_CANCEL when the user backs out, which ends the command
        ' before printing.
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub
        Print_Calc(Me)

    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click

        Dim RET_TEXT As String

        ' File_IO can change FILENAME through its ByRef argument, and returns "CANCEL" when
        ' nothing should be written.
        RET_TEXT = File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1)
        If RET_TEXT <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = "Pressure, Volume, Temperature - " & LCase(FILENAME) & "..."
        End If

    End Sub

#End Region
#Region "Data Value Handlers..."

    Private Sub DAT_Z1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z1.Enter

        ' Form_Got_Focus is given each input field as it receives focus.
        Form_Got_Focus(DAT_Z1)

    End Sub

    Private Sub DAT_Z1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z1.KeyPress

        ' Form_Key_Press_Clear returns the key code; 13 is Enter, which recalculates or clears
        ' through CK_Calc.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()

    End Sub

    Private Sub DAT_Z2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z2.Enter

        Form_Got_Focus(DAT_Z2)

    End Sub

    Private Sub DAT_Z2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z2.KeyPress

        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()

    End Sub

#End Region
#Region "Calculation Function..."

    ''' <summary>
    ''' Solves the combined gas law P1·Q1/(T1·Z1) = P2·Q2/(T2·Z2) for the item named by CALC_VAR and
    ''' then computes the base volumes STD1 and STD2. All arguments are ByRef: the unknown, ZF1, ZF2
    ''' and IGNORED are written back to the caller. Pressures and temperatures must already be
    ''' absolute.
    ''' </summary>
    Public Sub Calc_PVT(ByRef CALC_VAR As String, ByRef P1 As Single, ByRef Q1 As Double, ByRef T1 As Single, ByRef P2 As Single, ByRef Q2 As Double, ByRef T2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef STD1 As Single, ByRef STD2 As Single, ByRef ZF_METHOD As Short, ByRef ZF1 As Single, ByRef ZF2 As Single, ByRef PATM1 As Single, ByRef PATM2 As Single, ByRef SG As Single, ByRef PRP As String, ByRef IGNORED As Short)

        ' CK_OK and ZF_VERBOSE go to every Calc_ZF call; ZF_VERBOSE is taken ByRef there and is
        ' raised back to zero whenever a call leaves it negative.
        Dim ZF_VERBOSE As Short = 1
        Dim CK_OK As Short = 0
        Dim ZF, NEW_P, ROE As Single
        Dim TEMP As Short

        ' Before solving, compressibility is computed only at the states whose pressure and
        ' temperature are known: for P1 only state 2, for P2 only state 1, and for the other
        ' unknowns both states.
        Select Case CALC_VAR
            Case "P1"
                ZF2 = Calc_ZF(ZF_METHOD, P2, PATM2, PB, TB, SG, T2, PRP, ROE, IGNORED, CK_OK, ZF_VERBOSE)
                If ZF_VERBOSE < 0 Then ZF_VERBOSE = 0
                ' A factor of exactly zero means the method is not supported, and the jump to
                ' Calc_Start skips solving and goes straight to the base volumes. A negative
                ' factor means the value could not be worked out, so it is replaced by 1.0 and
                ' solving continues.
                Select Case ZF2
                    Case 0.0 'Error - Method not supported...
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                        GoTo Calc_Start
                    Case Is < 0.0 'Error - Value not calculated...
                        MsgBox("An Error Occurred Calculating The Compressibility Factor Value For Condition 2 - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                        ZF2 = 1.0
                End Select
            Case "P2"
                ZF1 = Calc_ZF(ZF_METHOD, P1, PATM1, PB, TB, SG, T1, PRP, ROE, IGNORED, CK_OK, ZF_VERBOSE)
                If ZF_VERBOSE < 0 Then ZF_VERBOSE = 0
                Select Case ZF1
                    Case 0.0 'Error - Method not supported...
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                        GoTo Calc_Start
                    Case Is < 0.0 'Error - Value not calculated...
                        MsgBox("An Error Occurred Calculating The Compressibility Factor Value For Condition 1 - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                        ZF1 = 1.0
                End Select
            Case Else
                ZF1 = Calc_ZF(ZF_METHOD, P1, PATM1, PB, TB, SG, T1, PRP, ROE, IGNORED, CK_OK, ZF_VERBOSE)
                If ZF_VERBOSE < 0 Then ZF_VERBOSE = 0
                Select Case ZF1
                    Case 0.0 'Error - Method not supported...
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                        GoTo Calc_Start
                    Case Is < 0.0 'Error - Value not calculated...
                        MsgBox("An Error Occurred Calculating The Compressibility Factor Value For Condition 1 - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                        ZF1 = 1.0
                End Select
                ZF2 = Calc_ZF(ZF_METHOD, P2, PATM2, PB, TB, SG, T2, PRP, ROE, IGNORED, CK_OK, ZF_VERBOSE)
                If ZF_VERBOSE < 0 Then ZF_VERBOSE = 0
                Select Case ZF2
                    Case 0.0 'Error - Method not supported...
                        MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                        GoTo Calc_Start
                    Case Is < 0.0 'Error - Value not calculated...
                        MsgBox("An Error Occurred Calculating The Compressibility Factor Value For Condition 2 - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                        ZF2 = 1.0
                End Select
        End Select
        ' The base factor is taken at PB and TB, using condition 1's atmospheric pressure, and is
        ' used only in the base-volume formulas at Calc_Start.
        ZF = Calc_ZF(ZF_METHOD, PB, PATM1, PB, TB, SG, TB, PRP, ROE, IGNORED, CK_OK, ZF_VERBOSE)
        If ZF_VERBOSE < 0 Then ZF_VERBOSE = 0
        Select Case ZF
            Case 0.0 'Error - Method not supported...
                MsgBox("The Selected Compressibility Factor Method Is Not Supported By This Calculation Routine - Select Another & Try Again.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo Calc_Start
            Case Is < 0.0 'Error - Value not calculated...
                MsgBox("An Error Occurred Calculating The Base Compressibility Factor Value - The Value Will Be Set To Unity (1.0).", MsgBoxStyle.Critical, "LantaNia Error...")
                ZF = 1.0
        End Select

        Select Case CALC_VAR
            Case "P1"
                'Standard equation...
                If Q2 > 0.0# And T2 > 0.0 And ZF2 > 0.0 Then
                    ' Z1 depends on the unknown P1, so the loop starts from P2 as the guess,
                    ' computes ZF1 at that guess and solves again, repeating until two passes
                    ' differ by less than P_TOL or after 100 repeats (101 passes at most).
                    NEW_P = P2
                    TEMP = 0
Cal_P1:
                    ZF1 = Calc_ZF(ZF_METHOD, NEW_P, PATM1, PB, TB, SG, T1, PRP, ROE, IGNORED, CK_OK, ZF_VERBOSE)
                    If ZF_VERBOSE < 0 Then ZF_VERBOSE = 0
                    ' A failed or unsupported factor inside the loop is replaced by 1, which keeps
                    ' the division defined.
                    If ZF1 <= 0 Then ZF1 = 1
                    ' Example: P2 = 100, Q2 = 200, Q1 = 100 with equal temperatures and factors
                    ' gives P1 = 100·200/100 = 200. Calculate has already required Q1 > 0 when P1
                    ' is the unknown.
                    P1 = P2 * (Q2 * T1 * ZF1) / (Q1 * T2 * ZF2)
                    ' Once converged the code jumps to Calc_Start; if 101 passes finish without
                    ' converging, the last P1 is kept and control falls through the Select to the
                    ' same label.
                    If Math.Abs((P1 - NEW_P)) < P_TOL Then GoTo Calc_Start
                    If TEMP < 100 Then
                        NEW_P = P1
                        TEMP = TEMP + 1
                        GoTo Cal_P1
                    End If
                Else
                    ' The fixed value 9999999 is written instead of a result when a divisor in the
                    ' formula would be zero or negative.
                    P1 = 9999999.0#
                End If
            Case "P2"
                'Inverted standard equation...
                If Q1 > 0.0# And T1 > 0.0 And ZF1 > 0.0 Then
                    ' Mirror of the P1 loop, seeded with P1 and recomputing ZF2 at each guessed
                    ' P2.
                    NEW_P = P1
                    TEMP = 0
Cal_P2:
                    ZF2 = Calc_ZF(ZF_METHOD, NEW_P, PATM2, PB, TB, SG, T2, PRP, ROE, IGNORED, CK_OK, ZF_VERBOSE)
                    If ZF_VERBOSE < 0 Then ZF_VERBOSE = 0
                    If ZF2 <= 0 Then ZF2 = 1
                    P2 = P1 * (Q1 * T2 * ZF2) / (Q2 * T1 * ZF1)
                    If Math.Abs((P2 - NEW_P)) < P_TOL Then GoTo Calc_Start
                    If TEMP < 100 Then
                        NEW_P = P2
                        TEMP = TEMP + 1
                        GoTo Cal_P2
                    End If
                Else
                    P2 = 9999999.0#
                End If
            Case "Q1"
                'Inverted standard equation...
                'Do not iterate the equation...
                If T2 > 0.0 And P1 > 0.0 And ZF2 > 0.0 Then
                    ' Volume does not affect the factors, so one pass is enough. Example: Q2 =
                    ' 200, P2 = 100, P1 = 200 with equal temperatures and factors gives Q1 = 100.
                    Q1 = Q2 * (P2 * T1 * ZF1) / (P1 * T2 * ZF2)
                Else
                    Q1 = 9999999.0#
                End If
            Case "Q2"
                'Standard equation...
                'Do not iterate the equation...
                If T1 > 0.0 And P2 > 0.0 And ZF1 > 0.0 Then
                    ' Example: Q1 = 100, P1 = 200, P2 = 100 with equal temperatures and factors
                    ' gives Q2 = 200.
                    Q2 = Q1 * (P1 * T2 * ZF2) / (P2 * T1 * ZF1)
                Else
                    Q2 = 9999999.0#
                End If
            Case "T1"
                'Inverted standard equation...
                If Q2 > 0.0# And P2 > 0.0 And ZF1 > 0.0 Then
                    ' Solved in one pass, using factors computed from the entered T1, which is the
                    ' old value of the unknown.
                    T1 = T2 * (Q1 * P1 * ZF2) / (Q2 * P2 * ZF1)
                Else
                    T1 = 9999999.0#
                End If
            Case "T2"
                'Standard equation...
                If Q1 > 0.0# And P1 > 0.0 And ZF1 > 0.0 Then
                    ' Solved in one pass, using ZF2 computed from the entered T2, which is the old
                    ' value of the unknown.
                    T2 = T1 * (Q2 * P2 * ZF1) / (Q1 * P1 * ZF2)
                Else
                    T2 = 9999999.0#
                End If
        End Select
' Every path ends here, including the early jumps for an unsupported method. Each state is reduced
' to base pressure and temperature, e.g. Q1 = 10 at P1 = 2·PB, T1 = TB and ZF = ZF1 gives STD1 =
' 20.
Calc_Start:
        'Calculate volume at standard...
        STD1 = Q1 * (P1 * TB * ZF) / (PB * T1 * ZF1)
        STD2 = Q2 * (P2 * TB * ZF) / (PB * T2 * ZF2)

    End Sub

#End Region

    Private Sub DAT_P1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P1.Enter
        Form_Got_Focus(DAT_P1)
    End Sub

    Private Sub DAT_P1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P1.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub DAT_P2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P2.Enter
        Form_Got_Focus(DAT_P2)
    End Sub

    Private Sub DAT_P2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P2.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub DAT_T1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T1.Enter
        Form_Got_Focus(DAT_T1)
    End Sub

    Private Sub DAT_T1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T1.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub DAT_T2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T2.Enter
        Form_Got_Focus(DAT_T2)
    End Sub

    Private Sub DAT_T2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T2.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub DAT_V1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_V1.Enter
        Form_Got_Focus(DAT_V1)
    End Sub

    Private Sub DAT_V1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_V1.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub DAT_V2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_V2.Enter
        Form_Got_Focus(DAT_V2)
    End Sub

    Private Sub DAT_V2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_V2.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub CalcPVT_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate

        ' When the form is being cancelled, or when PREF(2) is zero, nothing is shared.
        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub

        ' Pressures and unit are stored for the next screen's first Paint; .PUS is assigned twice,
        ' so the unit that remains is the one from UNIT_LST_PUS2.
        With SHARED_PIPE_DATA
            .P1 = Me.DAT_P1.Text : .PUS = Me.UNIT_LST_PUS1.Text
            .P2 = Me.DAT_P2.Text : .PUS = Me.UNIT_LST_PUS2.Text
        End With

    End Sub

    Private Sub CalcPVT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' CALC_OK starts at 0, so Enter in a field only clears the result until Calculate is
        ' clicked once.
        CALC_OK = 0
        ' BASE_BLOCK stays at 1 while this form is open and is set back to 0 in FormClosed.
        BASE_BLOCK = 1
        ' While FORM_LOADING is set, the index-change events fired by building the unit lists
        ' leave the result and button text alone.
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Enable_Help_CMD(Me.Name, Me.CMD_HELP)
        ' Both pressure lists are filled in two calls, first with "PUS" and then with "PUS_ABS",
        ' so the absolute units sit in the same list as the gauge units.
        Make_List_Units(Me.UNIT_LST_PUS1, "PUS", True)
        Make_List_Units(Me.UNIT_LST_PUS1, "PUS_ABS", False)
        Make_List_Units(Me.UNIT_LST_VOLUS1, "VOLUS", True)
        Make_List_Units(Me.UNIT_LST_TUS1, "TUS", True)
        Make_List_Units(Me.UNIT_LST_ZUS, "LUS", True)
        Make_List_Units(Me.UNIT_LST_PUS2, "PUS", True)
        Make_List_Units(Me.UNIT_LST_PUS2, "PUS_ABS", False)
        Make_List_Units(Me.UNIT_LST_VOLUS2, "VOLUS", True)
        Make_List_Units(Me.UNIT_LST_TUS2, "TUS", True)
        ' Form_Initialize gets the version string and returns the folder into FRM_INI_PATH, which
        ' FormClosed later uses for the form's .ini file.
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        Me.DAT_CALC.BackColor = Set_VB_Color(&H80FFFF)


        ' -1 is True, so the next Paint runs the one-time shared-data import.
        FIRST_PAINT = -1
        FORM_LOADING = 0

    End Sub

    Private Sub CalcPVT_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        'Code on CalcPVT_Paint passes values saved in the shared memory pipe to
        'the form when it is loaded immediately after the first form_paint event.
        'The code in CalcPVT_Deactivate is responsible for saving the data...
        'NOTE: Code will not pass the values until the form is deactivated at
        'least once.
        If FIRST_PAINT Then
            ' Shared data is taken only if sharing is on through PREF(2) and Ck_Shared_Form
            ' accepts this form number; an empty .P1 means nothing has been stored yet.
            If PREF(PREF_IDX_SHARE_DATA) Then
                If Ck_Shared_Form(FORMNO) Then
                    With SHARED_PIPE_DATA
                        'Check for pipe data...
                        If .P1 <> "" Then
                            'Share data has been set...
                            Me.DAT_P1.Text = .P1
                            Me.DAT_P2.Text = .P2
                            ' One stored unit is applied to both pressure lists.
                            Set_List(Me.UNIT_LST_PUS1, .PUS)
                            Set_List(Me.UNIT_LST_PUS2, .PUS)
                        End If
                    End With
                End If
            End If
            FIRST_PAINT = 0
            CHANGED = 0
        End If

    End Sub

    Private Sub CalcPVT_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Dim DATAFILE As String

        ' Unless the form was cancelled, the current entries are written to the form's .ini file
        ' in the normal save layout.
        If CANCEL_OK = 0 Then
            DATAFILE = FRM_INI_PATH & Me.Name & ".ini"
            Save_Data(DATAFILE)
        End If
        ' The window position is saved and BASE_BLOCK is released on every close, cancelled or
        ' not.
        Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0

    End Sub

    ''' <summary>
    ''' Writes the current layout: version tag, program version, the eight numeric entries, the
    ''' seven unit names, CALC_ITEM, the GP block, title, project, prepared, reviewed and notes.
    ''' Get_GC60 reads exactly this order, so both must change together.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)

        Dim MYFILE As Short

        ' Any I/O error jumps to ErrorHandler, which resumes at the exit without a message.
        On Error GoTo ErrorHandler

        MYFILE = FreeFile()
        FileOpen(MYFILE, FILE, OpenMode.Output)
        PrintLine(MYFILE, VER_NO)
        PrintLine(MYFILE, PRGM_VER)
        ' WriteLine writes the numeric values in the delimited form that Input reads back; CVal
        ' means an empty field is saved as a number.
        WriteLine(MYFILE, CVal(DAT_P1.Text))
        WriteLine(MYFILE, CVal(DAT_V1.Text))
        WriteLine(MYFILE, CVal(DAT_T1.Text))
        WriteLine(MYFILE, CVal(DAT_Z1.Text))
        WriteLine(MYFILE, CVal(DAT_P2.Text))
        WriteLine(MYFILE, CVal(DAT_V2.Text))
        WriteLine(MYFILE, CVal(DAT_T2.Text))
        WriteLine(MYFILE, CVal(DAT_Z2.Text))
        PrintLine(MYFILE, UNIT_LST_PUS1.Text)
        PrintLine(MYFILE, UNIT_LST_VOLUS1.Text)
        PrintLine(MYFILE, UNIT_LST_TUS1.Text)
        PrintLine(MYFILE, UNIT_LST_ZUS.Text)
        PrintLine(MYFILE, UNIT_LST_PUS2.Text)
        PrintLine(MYFILE, UNIT_LST_VOLUS2.Text)
        PrintLine(MYFILE, UNIT_LST_TUS2.Text)
        ' The solved item is saved so a reopened file marks the same label.
        PrintLine(MYFILE, CALC_ITEM)
        Write_GP(MYFILE, GP)
        PrintLine(MYFILE, LOCAL_TITLE)
        PrintLine(MYFILE, LOCAL_PROJECT)
        PrintLine(MYFILE, LOCAL_PREPARED)
        PrintLine(MYFILE, LOCAL_REVIEWED)
        PrintLine(MYFILE, LOCAL_NOTES)
        FileClose(MYFILE)
        CHANGED = 0
ExitHandler:
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Resume ExitHandler

    End Sub

    ''' <summary>
    ''' Reads the oldest file layout: after skipping the tag and nine more fields it reads eight
    ''' values, seven unit names that pass through Convert_Legacy_Units, the solved item, the title
    ''' and the notes.
    ''' </summary>
    Sub Get_GC40(ByRef DATAFILE As String)

        Dim INPUT_STR As String = ""
        Dim I As Short
        Dim J As Short
        Dim RET_VALUE As Single

        ' With Resume Next, a short or malformed file leaves the remaining fields as they were and
        ' reading continues.
        On Error Resume Next

        CALC_OK = 0
        I = FreeFile()
        FileOpen(I, DATAFILE, OpenMode.Input)
        ' The first field is the version tag, already matched by File_Router.
        Input(I, INPUT_STR) 'Skipped...
        For J = 0 To 8
            Input(I, INPUT_STR)
        Next J
        Input(I, RET_VALUE)
        ' Values are shown with up to ten decimal places and no trailing zeros.
        DAT_P1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_V1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_T1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_Z1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_P2.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_V2.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_T2.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_Z2.Text = Format(RET_VALUE, "0.##########")

        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_PUS1, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_VOLUS1, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_TUS1, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_ZUS, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_PUS2, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_VOLUS2, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_TUS2, INPUT_STR)

        ' Calc_LBL_Click is replayed so the underline, tips and field marking match the saved
        ' item.
        Input(I, CALC_ITEM) 'SETS THE CALC ITEM VALUE...
        Select Case CALC_ITEM
            Case 0
                Calc_LBL_Click(Me.CALC_LBL_P1, Me.DAT_P1)
            Case 1
                Calc_LBL_Click(Me.CALC_LBL_V1, Me.DAT_V1)
            Case 2
                Calc_LBL_Click(Me.CALC_LBL_T1, Me.DAT_T1)
            Case 4
                Calc_LBL_Click(Me.CALC_LBL_P2, Me.DAT_P2)
            Case 5
                Calc_LBL_Click(Me.CALC_LBL_V2, Me.DAT_V2)
            Case 6
                Calc_LBL_Click(Me.CALC_LBL_T2, Me.DAT_T2)
        End Select
        LOCAL_TITLE = LineInput(I)
        LOCAL_NOTES = CalcNotes.Notes_IO(I)
        ' This layout has no GP block or project fields, so the Z method is reset to 0 and the
        ' project, prepared and reviewed fields are blanked.
        GP.Z_METHOD = 0
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        FileClose(I)
        On Error GoTo 0
        ' Leaves the result empty and the Calculate button starred for the loaded data.
        Clear_Form()

    End Sub

    ''' <summary>
    ''' Marks the data as changed and clears the result on any edit. During Load only CHANGED is
    ''' set, because the controls are still being set up.
    ''' </summary>
    Sub Clear_Form()

        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        With Me
            .DAT_CALC.Text = ""
            CALC_DONE = 0
            ' The asterisks show that the displayed result is missing or out of date.
            .CMD_CALC.Text = "*** Ca&lculate ***"
        End With

    End Sub

    ''' <summary>
    ''' Builds the one-page report from the current fields and the state left by the last Calculate
    ''' (PATM1, PATM2, ZF1, ZF2, IGNORED). Print errors offer Retry, which reruns the failing
    ''' statement, or Cancel, which ends with status -3.
    ''' </summary>
    Public Sub Print_Handler(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim PRINT_STATUS As Short
        Dim DO_PRINT As Short
        Dim BASE_PRINT As FNCT_PROP.BASE_PROP_OK

        ' APP_CANCEL is reset here because it may still hold the value from the print dialog.
        APP_CANCEL = 0 'Must set here...
        PRINT_STATUS = 0
        DO_PRINT = 1
        SKIP_DATE = 0
        ' The page event is stored in the shared PRINT_EVENT that the Do_Print helpers use.
        PRINT_EVENT = e
        On Error GoTo ErrorHandler
        Calc_Line_Height(PRINT_EVENT)
        Do_Print_Title("Pressure, Volume, Temperature Calculation", LOCAL_TITLE, DO_PRINT)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, DO_PRINT)
        Do_Print_Filename(FILENAME, DO_PRINT)
        Do_Print_Calc_Title(0, DO_PRINT, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Three_Line("", "", "First Conditions...", "", "Second Conditions...", "", DO_PRINT)
        Do_Three_Line("Pressure:", "", "", "  " & DAT_P1.Text & " " & UNIT_LST_PUS1.Text, "", "  " & DAT_P2.Text & " " & UNIT_LST_PUS2.Text, DO_PRINT)
        Do_Three_Line("Volume:", "", "", "  " & DAT_V1.Text & " " & UNIT_LST_VOLUS1.Text, "", "  " & DAT_V2.Text & " " & UNIT_LST_VOLUS2.Text, DO_PRINT)
        Do_Three_Line("Temperature:", "", "", "  " & DAT_T1.Text & " " & UNIT_LST_TUS1.Text, "", "  " & DAT_T2.Text & " " & UNIT_LST_TUS2.Text, DO_PRINT)
        ' Condition 2's elevation unit comes from the UNITS_Z label, which mirrors the single
        ' UNIT_LST_ZUS list.
        Do_Three_Line("Elevation:", "", "", "  " & DAT_Z1.Text & " " & UNIT_LST_ZUS.Text, "", "  " & DAT_Z2.Text & " " & UNITS_Z.Text, DO_PRINT)
        ' The atmospheric values are converted back into each condition's pressure unit for
        ' display; with absolute units they print as 0.
        Do_Three_Line("Atmospheric Pressure:", "", "", "  " & Format(PATM1 / Calc_Fact("PUS", UNIT_LST_PUS1.Text, 0), FNCT_DEC.DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS1.Text, "", "  " & Format(PATM2 / Calc_Fact("PUS", UNIT_LST_PUS2.Text, 0), FNCT_DEC.DEC(10).FORMAT_STR) & " " & UNIT_LST_PUS2.Text, DO_PRINT)
        Do_Three_Line("Compressibility Factor:", "", "", "  " & Format(ZF1, FNCT_DEC.DEC(18).FORMAT_STR), "", "  " & Format(ZF2, FNCT_DEC.DEC(18).FORMAT_STR), DO_PRINT)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculated Values...", 0, DO_PRINT, 0)
        Do_One_Line("  Equivalent Volume At Base Conditions", DAT_CALC.Text, DO_PRINT, 0)
        ' A fixed set of flags goes to Print_Base_Props with GP and condition 1's PATM1 and ZF1.
        With BASE_PRINT
            .PB = 1
            .TB = 1
            .V = 0
            .SG = 0
            .CPCV = 0
            .HV = 0
            .PRP = 1
            .PATM = 0
            .PATM_METHOD = 1
            .ZF = 0
            .Z_METHOD = 1
        End With
        Print_Base_Props(GP, BASE_PRINT, PATM1, ZF1, DO_PRINT, 1)
        Do_Print_Notes_Title(DO_PRINT)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' The solved item and the ignored-violation note are printed only when CALC_DONE shows a
        ' current result.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case 0
                    Do_Print_Notes("The First Pressure value was calculated.", 0, DO_PRINT, 0)
                Case 1
                    Do_Print_Notes("The First Volume value was calculated.", 0, DO_PRINT, 0)
                Case 2
                    Do_Print_Notes("The First Temperature value was calculated.", 0, DO_PRINT, 0)
                Case 4
                    Do_Print_Notes("The Second Pressure value was calculated.", 0, DO_PRINT, 0)
                Case 5
                    Do_Print_Notes("The Second Volume value was calculated.", 0, DO_PRINT, 0)
                Case 6
                    Do_Print_Notes("The Second Temperature value was calculated.", 0, DO_PRINT, 0)
            End Select
            If IGNORED Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, DO_PRINT, 0)
            End If
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Do_Print_Notes("Comments:", 0, DO_PRINT, 0)
            Do_Print_Notes("These calculations are valid for dry real or ideal gases.", 0.1, DO_PRINT, 0)
        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0, DO_PRINT, 0)
        End If
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("References:", 0, DO_PRINT, 0)
        Do_Print_Notes("Calculation Method - American Gas Association, GEOP Series, Measurement, Book M-1, 1993.", 0.1, DO_PRINT, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, DO_PRINT, 0)
        Do_Print_Notes("Compressibility Factor Method - " & Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, DO_PRINT, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Calculation Notes:", 0, DO_PRINT, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, DO_PRINT, 0)
        ' DO_PRINT is negated before it is passed on.
        Do_Print_Prgm(-DO_PRINT)
        Application.DoEvents()
        If APP_CANCEL = -1 Then
            PRINT_STATUS = -2
            GoTo ALL_DONE
        End If
ALL_DONE:
        ' Exactly one page is produced; the print dialog is closed and the final status goes to
        ' Do_Print_Msg.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0 'Turns off error trapping - returns errors to system...
        Set_App_Wait(0)
        Do_Print_Msg(PRINT_STATUS)

        Exit Sub
ErrorHandler:
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            PRINT_STATUS = -3
            Resume ALL_DONE
        End If
        ' Resume with no label reruns the statement that failed, so Retry repeats until it
        ' succeeds or the user cancels.
        Resume

    End Sub

    ''' <summary>
    ''' Reads the middle file layout: a header gives a line count and a pointer that decide how many
    ''' fields to skip before the eight values, unit names, solved item, GP block and project
    ''' fields.
    ''' </summary>
    Sub Get_GC50(ByRef DATAFILE As String)

        Dim INPUT_STR As String = ""
        Dim I As Short
        Dim RET_VALUE As Single
        Dim J, LINES, PTR As Short
        Dim UNIT_STR As String = ""

        On Error Resume Next

        CALC_OK = 0
        I = FreeFile()
        FileOpen(I, DATAFILE, OpenMode.Input)
        Input(I, INPUT_STR) 'Skipped...
        ' The second line is read whole and discarded.
        INPUT_STR = LineInput(I)
        Input(I, LINES)
        Input(I, PTR)
        ' Skips PTR + 1 fields, then LINES - 99 more; for example PTR = 3 and LINES = 102 skip 4
        ' and then 3 fields, and any LINES below 100 skips none.
        For J = 0 To PTR
            Input(I, INPUT_STR)
        Next J
        For J = 100 To LINES
            Input(I, INPUT_STR)
        Next J
        Input(I, RET_VALUE)
        DAT_P1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_V1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_T1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_Z1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_P2.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_V2.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_T2.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_Z2.Text = Format(RET_VALUE, "0.##########")

        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_PUS1, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_VOLUS1, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_TUS1, INPUT_STR)
        ' The elevation unit is held in UNIT_STR and applied only after Set_Patm, because Set_Patm
        ' refills UNIT_LST_ZUS and the selection has to be made in the refilled list.
        Input(I, UNIT_STR) 'UNITS_Z
        UNIT_STR = Convert_Legacy_Units(UNIT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_PUS2, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_VOLUS2, INPUT_STR)
        Input(I, INPUT_STR)
        INPUT_STR = Convert_Legacy_Units(INPUT_STR)
        Set_List(Me.UNIT_LST_TUS2, INPUT_STR)

        Input(I, CALC_ITEM) 'SETS THE CALC ITEM VALUE...
        Select Case CALC_ITEM
            Case 0
                Calc_LBL_Click(Me.CALC_LBL_P1, Me.DAT_P1)
            Case 1
                Calc_LBL_Click(Me.CALC_LBL_V1, Me.DAT_V1)
            Case 2
                Calc_LBL_Click(Me.CALC_LBL_T1, Me.DAT_T1)
            Case 4
                Calc_LBL_Click(Me.CALC_LBL_P2, Me.DAT_P2)
            Case 5
                Calc_LBL_Click(Me.CALC_LBL_V2, Me.DAT_V2)
            Case 6
                Calc_LBL_Click(Me.CALC_LBL_T2, Me.DAT_T2)
        End Select
        ' Passing 0 reads the GP block in its older form; Set_Patm then matches the atmospheric
        ' fields to the loaded method.
        Read_GP_GC60(I, GP, 0)
        Set_Patm(GP.PATM_METHOD)
        LOCAL_TITLE = LineInput(I)
        LOCAL_PROJECT = LineInput(I)
        LOCAL_PREPARED = LineInput(I)
        LOCAL_REVIEWED = LineInput(I)
        LOCAL_NOTES = CalcNotes.Notes_IO(I)
        FileClose(I)
        On Error GoTo 0

        Set_List(Me.UNIT_LST_ZUS, UNIT_STR)
        Clear_Form()

    End Sub

    Private Sub UNIT_LST_PUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged
        ' Any change of unit makes the shown result out of date.
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS1.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS2.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS2.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS1.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS1.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS2.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS2.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub UNIT_LST_VOLUS1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VOLUS1.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_VOLUS1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS1.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub UNIT_LST_VOLUS2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_VOLUS2.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_VOLUS2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VOLUS2.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()
    End Sub

    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        ' The condition 2 label repeats this list's unit, since condition 2 has no list of its
        ' own.
        UNITS_Z.Text = UNIT_LST_ZUS.Text
        Clear_Form()
    End Sub

    ''' <summary>
    ''' Clears every entry, the notes and project fields and the file name, so the next Save asks
    ''' for a new name, and restores the plain window title.
    ''' </summary>
    Sub Clear_All()

        CALC_OK = 0
        Me.DAT_P1.Text = ""
        Me.DAT_V1.Text = ""
        Me.DAT_T1.Text = ""
        Me.DAT_Z1.Text = ""
        Me.DAT_P2.Text = ""
        Me.DAT_V2.Text = ""
        Me.DAT_T2.Text = ""
        Me.DAT_Z2.Text = ""
        LOCAL_TITLE = "" : LOCAL_PROJECT = "" : LOCAL_PREPARED = "" : LOCAL_REVIEWED = "" : LOCAL_NOTES = ""
        Clear_Form()
        FILENAME = ""
        Me.Text = "Pressure, Volume, Temperature..."

    End Sub

    ''' <summary>
    ''' Changes the atmospheric entry fields to match the method: 0 disables them, 11 turns them
    ''' into typed absolute pressures with a pressure unit list, and any other value turns them into
    ''' elevations with a length unit list.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)

        ' The current unit is captured before the list is rebuilt so it can be selected again
        ' afterwards.
        Dim UNIT_STR As String = Me.UNIT_LST_ZUS.Text
        Dim OK As Short = 0

        ' A label starting with "A" means the fields were already in pressure mode, so the
        ' previous pressure unit is kept; otherwise the unit is the absolute form of Pressure 1's
        ' unit from Set_Pus_Abs.
        If Microsoft.VisualBasic.Left(LBL_Z1.Text, 1) = "A" Then OK = 1
        Select Case PA_METHOD
            Case 0
                Me.LBL_Z1.Enabled = False
                Me.DAT_Z1.Enabled = False
                Me.UNIT_LST_ZUS.Enabled = False
            Case 11
                Me.LBL_Z1.Text = "Atm Pressure 1:"
                Me.LBL_Z1.Enabled = True
                Me.DAT_Z1.Enabled = True
                Me.UNIT_LST_ZUS.Enabled = True
                Make_List_Units(Me.UNIT_LST_ZUS, "PUS_ABS", True)
                If OK Then
                    Set_List(Me.UNIT_LST_ZUS, UNIT_STR)
                Else
                    Set_List(Me.UNIT_LST_ZUS, Set_Pus_Abs(Me.UNIT_LST_PUS1.Text))
                End If
            Case Else
                Me.LBL_Z1.Text = "Elevation 1:"
                Me.LBL_Z1.Enabled = True
                Me.DAT_Z1.Enabled = True
                Me.UNIT_LST_ZUS.Enabled = True
                Make_List_Units(Me.UNIT_LST_ZUS, "ZUS", 1)
                Set_List(Me.UNIT_LST_ZUS, UNIT_STR)
        End Select
        ' Condition 2 follows the same method but only has the UNITS_Z label to enable, because it
        ' shares condition 1's unit list.
        Select Case PA_METHOD
            Case 0
                Me.LBL_Z2.Enabled = False
                Me.DAT_Z2.Enabled = False
                Me.UNITS_Z.Enabled = False
            Case 11
                Me.LBL_Z2.Text = "Atm Pressure 2:"
                Me.LBL_Z2.Enabled = True
                Me.DAT_Z2.Enabled = True
                Me.UNITS_Z.Enabled = True
            Case Else
                Me.LBL_Z2.Text = "Elevation 2:"
                Me.LBL_Z2.Enabled = True
                Me.DAT_Z2.Enabled = True
                Me.UNITS_Z.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Called on Enter: it recalculates only after Calculate has been clicked once, and before that
    ''' it only marks the result as out of date.
    ''' </summary>
    Sub CK_Calc()

        If CALC_OK Then
            CMD_CALC_Click(Me.CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If

    End Sub

    ''' <summary>
    ''' Removes the marking from all six labels and fields, then marks the chosen pair and stores
    ''' its Tag as CALC_ITEM.
    ''' </summary>
    Private Sub Calc_LBL_Click(ByRef LBL As Label, ByRef DAT As Control)

        Set_Font_Underline(Me.CALC_LBL_P1, 0)
        Set_Font_Underline(Me.CALC_LBL_V1, 0)
        Set_Font_Underline(Me.CALC_LBL_T1, 0)
        Set_Font_Underline(Me.CALC_LBL_P2, 0)
        Set_Font_Underline(Me.CALC_LBL_V2, 0)
        Set_Font_Underline(Me.CALC_LBL_T2, 0)
        Set_Calc_Tip_(Me.CALC_LBL_P1, 0, TT)
        Set_Calc_Tip_(Me.CALC_LBL_V1, 0, TT)
        Set_Calc_Tip_(Me.CALC_LBL_T1, 0, TT)
        Set_Calc_Tip_(Me.CALC_LBL_P2, 0, TT)
        Set_Calc_Tip_(Me.CALC_LBL_V2, 0, TT)
        Set_Calc_Tip_(Me.CALC_LBL_T2, 0, TT)
        Set_Calc(Me.DAT_P1, 0, 0, TT)
        Set_Calc(Me.DAT_V1, 0, 0, TT)
        Set_Calc(Me.DAT_T1, 0, 0, TT)
        Set_Calc(Me.DAT_P2, 0, 0, TT)
        Set_Calc(Me.DAT_V2, 0, 0, TT)
        Set_Calc(Me.DAT_T2, 0, 0, TT)
        ' Under Option Strict Off the Tag text such as "4" converts to the Short 4.
        CALC_ITEM = LBL.Tag
        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)
        ' If the chosen field has focus, focus moves to the next control so the user does not keep
        ' typing into the field that will be overwritten.
        If DAT.Focused Then Me.SelectNextControl(CType(DAT, Control), True, True, True, True)
        Clear_Form()

    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress

        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Me.CK_Calc()

    End Sub

    ''' <summary>
    ''' Reads the current layout written by Save_Data; verno 61 reads the GP block in its newer
    ''' form, 60 in the older one. Unlike the older readers, unit names are used without legacy
    ''' conversion.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        Dim INPUT_STR As String = ""
        Dim I As Short
        Dim RET_VALUE As Single
        Dim UNIT_STR As String = ""

        On Error Resume Next

        CALC_OK = 0
        I = FreeFile()
        FileOpen(I, DATAFILE, OpenMode.Input)
        Input(I, INPUT_STR) 'Skipped...
        ' The program-version line written by Save_Data is not used.
        INPUT_STR = LineInput(I) 'Skipped...
        Input(I, RET_VALUE)
        DAT_P1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_V1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_T1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_Z1.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_P2.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_V2.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_T2.Text = Format(RET_VALUE, "0.##########")
        Input(I, RET_VALUE)
        DAT_Z2.Text = Format(RET_VALUE, "0.##########")

        Input(I, INPUT_STR)
        Set_List(Me.UNIT_LST_PUS1, INPUT_STR)
        Input(I, INPUT_STR)
        Set_List(Me.UNIT_LST_VOLUS1, INPUT_STR)
        Input(I, INPUT_STR)
        Set_List(Me.UNIT_LST_TUS1, INPUT_STR)
        ' As in Get_GC50, the elevation unit is applied only after Set_Patm has refilled
        ' UNIT_LST_ZUS.
        Input(I, UNIT_STR) 'UNITS_Z
        Input(I, INPUT_STR)
        Set_List(Me.UNIT_LST_PUS2, INPUT_STR)
        Input(I, INPUT_STR)
        Set_List(Me.UNIT_LST_VOLUS2, INPUT_STR)
        Input(I, INPUT_STR)
        Set_List(Me.UNIT_LST_TUS2, INPUT_STR)

        Input(I, CALC_ITEM) 'SETS THE CALC ITEM VALUE...
        Select Case CALC_ITEM
            Case 0
                Calc_LBL_Click(Me.CALC_LBL_P1, Me.DAT_P1)
            Case 1
                Calc_LBL_Click(Me.CALC_LBL_V1, Me.DAT_V1)
            Case 2
                Calc_LBL_Click(Me.CALC_LBL_T1, Me.DAT_T1)
            Case 4
                Calc_LBL_Click(Me.CALC_LBL_P2, Me.DAT_P2)
            Case 5
                Calc_LBL_Click(Me.CALC_LBL_V2, Me.DAT_V2)
            Case 6
                Calc_LBL_Click(Me.CALC_LBL_T2, Me.DAT_T2)
        End Select
        If verno > 60 Then
            Read_GP_GC60(I, GP, 1)
        Else
            Read_GP_GC60(I, GP, 0)
        End If
        Set_Patm(GP.PATM_METHOD)
        LOCAL_TITLE = LineInput(I)
        LOCAL_PROJECT = LineInput(I)
        LOCAL_PREPARED = LineInput(I)
        LOCAL_REVIEWED = LineInput(I)
        LOCAL_NOTES = CalcNotes.Notes_IO(I)
        FileClose(I)
        On Error GoTo 0

        Set_List(Me.UNIT_LST_ZUS, UNIT_STR)
        Clear_Form()

    End Sub
    Private Sub CalcPVT_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' When the first pressure field is read-only, focus starts at the first volume instead.
        If DAT_P1.ReadOnly Then
            DAT_V1.Focus()
        Else
            DAT_P1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Chooses the reader from the version tag at the top of a file and returns 1 when it loaded, 0
    ''' for "CANCEL" and -1 for an unknown tag.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short

        File_Router = 0

        Select Case ver_str

            Case "GC40_PVT"
                Get_GC40(filename)

            Case "GC50_PVT"
                Get_GC50(filename)

            Case "GC60_PVT"
                Get_GC60(filename, 60)

            Case VER_NO
                ' The current tag uses the same reader as version 60, with the newer GP block
                ' format.
                Get_GC60(filename, 61)

            Case "CANCEL"
                Exit Function

            Case Else
                Return -1

        End Select

        Return 1

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new, separate instance of this form is created and passed with this one to
        ' Open_Duplicate_Form.
        Dim DUP_FORM As New CalcPVT
        Open_Duplicate_Form(Me, DUP_FORM)
    End Sub

End Class
