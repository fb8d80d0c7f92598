Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.ComponentModel
''' <summary>
''' Searches the loaded regulator (REG) or relief valve (RLF) catalogue records for devices that fit
''' a target flow, pressures, outlet velocity and elevation, or lists every displayed device of the
''' chosen maker, and shows the results in GRD. Turn_On_Match converts the input boxes and unit
''' lists to base units with Calc_Fact, validates them and hands them to Match_Reg or Match_RV. Each
''' accepted record becomes a grid row, converted back to the user's units. Any edit to the main
''' boxes or a unit list goes through Clear_Form, which empties the grid and resets MATCH_STYLE, so
''' shown results do not outlast a change to those inputs. Entries are written by Save_Data and read
''' back by Get_GC50 or Get_GC60, which File_Router picks from the file's version tag; they are also
''' exchanged with other screens through SHARED_STA_DATA on first paint and on deactivation.
''' FORM_LOADING, FIRST_PAINT and CANCEL_OK control when clearing, sharing and saving happen.
''' </summary>
Friend Class MatchDev
    Inherits System.Windows.Forms.Form

    Dim CALC_ITEM As Short
    Dim CK_Q As Single
    ''' <summary>
    ''' Path of the file last opened or saved. Clear_All empties it, and it is shown in the title
    ''' bar and on the printout.
    ''' </summary>
    Dim FILENAME As String
    ''' <summary>
    ''' Load sets this to -1 at its end so the first Paint pulls shared data once; Paint then sets
    ''' it to 0.
    ''' </summary>
    Dim FIRST_PAINT As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    ''' <summary>
    ''' Set to 0 whenever Turn_Off_Match empties the grid.
    ''' </summary>
    Dim OK_LIST As Short
    ''' <summary>
    ''' Nonzero only after List All Devices. While it is set, Enter in an input runs a search
    ''' through CK_Calc. Load, Open, Clear_All and both file readers set it back to 0.
    ''' </summary>
    Dim CALC_OK As Short
    Dim VEL_LIMIT As Single
    ''' <summary>
    ''' Atmospheric pressure in base pressure units. Turn_On_Match works it out and the printout
    ''' passes it to Print_Base_Props.
    ''' </summary>
    Dim PATM As Single
    ''' <summary>
    ''' Set to 1 on load and never changed here. Get_Calc_Vars passes it to Calc_Patm as the
    ''' elevation, and Print_Base_Props receives it.
    ''' </summary>
    Dim ZF As Single
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    Dim CALC_DONE As Short
    ''' <summary>
    ''' 1 after Cancel, which makes FormClosed skip writing the .ini file and stops Deactivate from
    ''' publishing shared data. Close sets it back to 0.
    ''' </summary>
    Dim CANCEL_OK As Short
    Dim FRM_INI_PATH As String
    ''' <summary>
    ''' 1 while Load fills the lists, so the change events that filling raises reach Clear_Form
    ''' without emptying the grid.
    ''' </summary>
    Dim FORM_LOADING As Short
    ''' <summary>
    ''' Set to 1 by Clear_Form and back to 0 on the first Paint, an open and a save.
    ''' </summary>
    Dim CHANGED As Short
    Dim HILIT_IDX As Short
    Dim HILIT_CDX As Short
    ''' <summary>
    ''' -1 when no search is current; otherwise the STYLE of the last Turn_On_Match (0 match, 1 list
    ''' all). The printout picks its comment from this value.
    ''' </summary>
    Dim MATCH_STYLE As Short
    ''' <summary>
    ''' Base properties. The file readers and the Base Conditions step fill it, Save_Data writes it,
    ''' and Turn_On_Match, Get_Calc_Vars and the printout read it.
    ''' </summary>
    Dim GP As BASE_PROP

    ''' <summary>
    ''' Written as the first line of every saved file. File_Router sends files carrying this tag to
    ''' Get_GC60 as version 61.
    ''' </summary>
    Private Const VER_NO As String = "GC61_MDEV"
    ''' <summary>
    ''' Index of this screen in APPFORM, and its key in the placement and shared-data calls.
    ''' </summary>
    Const FORMNO As Short = 100
    Const FORM_TITLE As String = "Device MatchMaker Specifications"
    Const FILE_EXT As String = "mmd"

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Makes the LantaNia parent window the MDI parent of this form and shows that parent.
        Me.MdiParent = LantaNia
        LantaNia.Show()
    End Sub

    ''' <summary>
    ''' Edits to these six boxes drop the current results. DAT_QHI and DAT_QLO are not in this list,
    ''' so changing a match limit leaves the grid as it is.
    ''' </summary>
    Private Sub DAT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PMIN.TextChanged, DAT_PSET.TextChanged, DAT_Q.TextChanged, DAT_PMAX.TextChanged, DAT_VEL.TextChanged, DAT_Z.TextChanged
        Clear_Form()
    End Sub


    Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PMIN.Enter, DAT_PSET.Enter, DAT_Q.Enter, DAT_QHI.Enter, DAT_QLO.Enter, DAT_PMAX.Enter, DAT_VEL.Enter, DAT_Z.Enter
        Form_Got_Focus(eventSender)
    End Sub
    ''' <summary>
    ''' Form_Key_Press_Clear returns the key code. Enter (13) calls CK_Calc, which runs a search
    ''' only while CALC_OK is set.
    ''' </summary>
    Private Sub Dat_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PMIN.KeyPress, DAT_PSET.KeyPress, DAT_Q.KeyPress, DAT_QHI.KeyPress, DAT_QLO.KeyPress, DAT_PMAX.KeyPress, DAT_VEL.KeyPress, DAT_Z.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub


    Private Sub MatchDev_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Short

        CALC_OK = 0
        BASE_BLOCK = 1 ' Disables Lower Level Forms While This Form Is Open
        ZF = 1
        ' FORM_LOADING must be 1 before the lists are filled, so their change events do not clear
        ' the grid. It returns to 0 only after Make_Grid.
        FORM_LOADING = 1
        MATCH_STYLE = -1

        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Enable_Help_CMD(Me.Name, CMD_HELP)

        ' STYLE 2 is the value Deactivate passes to Clear_Share for this screen.
        APPFORM(FORMNO).STYLE = 2
        ' Item data 0 and 1 are the values every Select Case on LST_TYPE tests: 0 for regulators,
        ' 1 for relief valves.
        With LST_TYPE
            .Items.Clear()
            .Items.Add(New FNCT_LIST.LISTITEM("Regulator", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Relief Valve", 1))
        End With

        ' UNIT_LST_ZUS is not filled here. Set_Patm fills it once an atmospheric pressure method
        ' is known.
        Make_List_Units(UNIT_LST_QUS, "QUS", -1)
        Make_List_Units(UNIT_LST_PUS1, "PUS", -1)
        Make_List_Units(UNIT_LST_PUS2, "PUS", -1)
        Make_List_Units(UNIT_LST_VELUS, "VELUS", -1)
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        ' Builds the eight named columns that Match_Reg and Match_RV address by name.
        Make_Grid()

        ' Arms the one-time shared-data pull in Paint.
        FIRST_PAINT = -1
        FORM_LOADING = 0

    End Sub


    Private Sub MatchDev_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' FIRST_PAINT limits this block to the first paint after Load. Later repaints do
        ' nothing.
        If FIRST_PAINT Then

            ' A nonzero PREF(2) turns data sharing on. A Ck_Shared_Form result of 0 leaves the
            ' form as it is, 2 calls Set_Shared_Form, and any other value copies the fields below
            ' from SHARED_STA_DATA. Each field is skipped when its shared text is empty.
            If PREF(PREF_IDX_SHARE_DATA) Then
                Select Case Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                    Case SHARE_FORMNO.SAME
                        Set_Shared_Form(Me)
                    Case Else
                        With SHARED_STA_DATA
                            If .Q_MAX <> "" Then
                                DAT_Q.Text = .Q_MAX
                                Set_List(UNIT_LST_QUS, .QUS)
                            End If
                            If .P1_MIN <> "" Then
                                DAT_PMIN.Text = .P1_MIN
                                Set_List(UNIT_LST_PUS1, .PUS)
                                ' This call to the shared unit-list handler only runs Clear_Form.
                                ' UNIT_LST_PUS1 is not among the lists that handler is wired to.
                                UNIT_LST_SelectedIndexChanged(UNIT_LST_PUS1, New System.EventArgs())
                                ' The maximum inlet pressure is taken only when a minimum is
                                ' shared, and it uses the same unit list.
                                If .P1_MAX <> "" Then DAT_PMAX.Text = .P1_MAX
                            End If
                            If .Z1 <> "" Then
                                ' Set_Patm rebuilds the elevation unit list for the shared method
                                ' before the unit is chosen from it.
                                GP.PATM_METHOD = .PA_METHOD
                                Set_Patm(.PA_METHOD)
                                DAT_Z.Text = .Z1
                                Set_List(UNIT_LST_ZUS, .ZUS)
                            End If
                            If .VELUS <> "" Then Set_List(UNIT_LST_VELUS, .VELUS)
                            ' Station types 1, 2 and 4 take the upstream set pressure, all others
                            ' the downstream one. Deactivate always publishes to the upstream
                            ' fields.
                            Select Case .STA_TYPE
                                Case 1, 2, 4
                                    If .SET_P_UP <> "" Then
                                        Me.DAT_PSET.Text = .SET_P_UP
                                        Set_List(UNIT_LST_PUS2, .SET_PUS_UP)
                                    End If
                                Case Else
                                    If .SET_P_DN <> "" Then
                                        Me.DAT_PSET.Text = .SET_P_DN
                                        Set_List(UNIT_LST_PUS2, .SET_PUS_DN)
                                    End If
                            End Select
                        End With
                End Select
            End If

            FIRST_PAINT = 0
            CHANGED = 0
        End If

    End Sub


    Private Sub MatchDev_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Close stores the entries in a file named after the form with .ini under FRM_INI_PATH,
        ' and Cancel skips this. BASE_BLOCK returns to 0 in both cases.
        If CANCEL_OK = 0 Then Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = 0 ' Enables Lower Level Forms
    End Sub
    ''' <summary>
    ''' Writes the layout that Get_GC60 reads back in the same order: version tag, program version,
    ''' the eight numbers, type item data, maker, five unit texts, base properties, then title,
    ''' project, prepared, reviewed and notes. A write failure shows a message and the file is
    ''' closed.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)
        On Error GoTo SAVE_ERROR

        Dim X As Short
        X = FreeFile()

        FileOpen(X, FILE, OpenMode.Output)
        PrintLine(X, VER_NO)
        PrintLine(X, PRGM_VER)
        ' Numbers go out through WriteLine and are read back with Input. Texts go out through
        ' PrintLine and are read back with LineInput.
        WriteLine(X, CVal(DAT_PMAX.Text))
        WriteLine(X, CVal(DAT_PMIN.Text))
        WriteLine(X, CVal(DAT_PSET.Text))
        WriteLine(X, CVal(DAT_Q.Text))
        WriteLine(X, CVal(DAT_QHI.Text))
        WriteLine(X, CVal(DAT_QLO.Text))
        WriteLine(X, CVal(DAT_VEL.Text))
        WriteLine(X, CVal(DAT_Z.Text))
        PrintLine(X, Get_List_Itemdata(LST_TYPE))
        PrintLine(X, LST_MAKE.Text)
        ' The unit order PUS1, PUS2, QUS, VELUS, ZUS must stay in step with Get_GC60.
        PrintLine(X, UNIT_LST_PUS1.Text)
        PrintLine(X, UNIT_LST_PUS2.Text)
        PrintLine(X, UNIT_LST_QUS.Text)
        PrintLine(X, UNIT_LST_VELUS.Text)
        PrintLine(X, UNIT_LST_ZUS.Text)
        Write_GP(X, GP)
        PrintLine(X, LOCAL_TITLE)
        PrintLine(X, LOCAL_PROJECT)
        PrintLine(X, LOCAL_PREPARED)
        PrintLine(X, LOCAL_REVIEWED)
        PrintLine(X, LOCAL_NOTES)

        FileClose(X)
        CHANGED = 0
        On Error GoTo 0
        Exit Sub

SAVE_ERROR:
        FileClose(X)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub

    Sub Turn_Off_Match()
        ' Does nothing while loading; otherwise empties the grid. Match_Reg and Match_RV fill rows
        ' from index 0, so they rely on this having run first.
        If FORM_LOADING Then Exit Sub
        GRD.Rows.Clear()
        OK_LIST = 0
    End Sub

    Private Sub MatchDev_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        ' Runs when the user leaves this form. It publishes the current entries for other screens
        ' unless the form is closing through Cancel or sharing (PREF(2)) is off. SHARED_FORMNO and
        ' SHARED_FORM mark this form as the source.
        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)
        With SHARED_STA_DATA
            .Q_MAX = DAT_Q.Text
            .QUS = UNIT_LST_QUS.Text
            .P1_MIN = DAT_PMIN.Text
            .PUS = UNIT_LST_PUS1.Text
            .P1_MAX = DAT_PMAX.Text
            ' The set pressure always goes to the upstream fields. Paint reads it back from them
            ' only for station types 1, 2 and 4.
            .SET_P_UP = DAT_PSET.Text
            .SET_PUS_UP = UNIT_LST_PUS2.Text
            .Z1 = DAT_Z.Text
            .ZUS = UNIT_LST_ZUS.Text
            .PA_METHOD = GP.PATM_METHOD
            .VELUS = UNIT_LST_VELUS.Text
        End With
    End Sub

    Sub Clear_Form()
        ' Common response to any input change. It marks the form changed and forgets the last
        ' search style, so the printout reports no match. It also empties the grid unless the form
        ' is loading. Both search buttons call it before Turn_On_Match sets MATCH_STYLE again.
        CHANGED = 1
        MATCH_STYLE = -1
        If FORM_LOADING Then Exit Sub
        Turn_Off_Match()
    End Sub
    ''' <summary>
    ''' Runs one search: STYLE 0 matches devices against the targets, and any nonzero value lists
    ''' every displayed device of the chosen type and maker. Inputs are converted to base units,
    ''' base properties and atmospheric pressure are obtained, and the values are validated. The
    ''' catalogue function then fills the grid and returns the row count, which is reported in a
    ''' message box. Any failed check shows a message, focuses the offending control and leaves the
    ''' grid empty, because the callers cleared it first.
    ''' </summary>
    Sub Turn_On_Match(ByRef STYLE As Short)
        Dim ERR_MSG As String
        Dim Q_FACT As Single
        Dim Q As Double
        Dim QU As String
        Dim P1_UFACT, P2_UFACT, VELU_FACT As Single
        Dim P1_MIN, P2_MIN, P1_MAX, VEL_MAX As Single
        Dim P2 As Single
        Dim P1U As String
        Dim P2U As String
        Dim VELU As String
        Dim VEL As Single
        Dim MAKE As String
        Dim GP_Z_METHOD As Short
        Dim J As Short
        Dim Z_FACT As Single
        Dim Z As Single
        Dim Z_ELEV As Single
        Dim ZU As String
        Dim TF, PB, GP_MU, PV, PRV, TV, G, K, GP_HV As Single
        Dim GP_PA_METHOD As Short
        Dim GP_PRP_FILE As String
        Dim TW, TB As Single
        Dim DPMIN, Q_MIN As Single
        Dim Q_LO As Single
        Dim Q_HI As Single

        GP_PRP_FILE = ""

        ' Set before validation, so MATCH_STYLE reflects this search even when a check below stops
        ' it.
        MATCH_STYLE = STYLE

        QU = UNIT_LST_QUS.Text
        ' Each Calc_Fact turns a displayed unit into a factor to base units. The grid values are
        ' later divided by the same factors, so results show in the user's units.
        Q_FACT = Calc_Fact("QUS", UNIT_LST_QUS.Text, 0)
        Q = CVal(DAT_Q.Text) * Q_FACT

        P1U = UNIT_LST_PUS1.Text
        P1_UFACT = Calc_Fact("PUS", P1U, 0)

        P1_MIN = CVal(DAT_PMIN.Text) * P1_UFACT
        P1_MAX = CVal(DAT_PMAX.Text) * P1_UFACT
        P2U = UNIT_LST_PUS2.Text
        P2_UFACT = Calc_Fact("PUS", P2U, 0)
        P2 = CVal(DAT_PSET.Text) * P2_UFACT

        MAKE = MakeStr(LST_MAKE.Text)

        VELU = UNIT_LST_VELUS.Text
        VELU_FACT = Calc_Fact("VELUS", UNIT_LST_VELUS.Text, 0)
        VEL_MAX = CVal(DAT_VEL.Text) * VELU_FACT

        ' Z stays in the user's unit for method 11, where the box holds a pressure. Z_ELEV is the
        ' elevation in base units, used by the other methods.
        Z = CVal(DAT_Z.Text)
        ZU = UNIT_LST_ZUS.Text
        Z_ELEV = Z * Calc_Fact("LUS", ZU, 0)

        ' Fills PB, TB, G, K and GP_PA_METHOD from GP; G and K reach the match functions as SG and
        ' CPCV. A negative result stops the search before any input is checked.
        If Get_GP_Calc_Values(GP, PB, TB, G, GP_MU, K, GP_HV, GP_PRP_FILE, GP_PA_METHOD, GP_Z_METHOD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' With method 11 the box holds atmospheric pressure, so it is only converted. Any other
        ' method computes PATM from the elevation.
        Select Case GP_PA_METHOD
            Case 11
                PATM = Z * Calc_Fact("PUS", ZU, 0)
            Case Else
                PATM = Calc_Patm(Z_ELEV, Z_ELEV, GP_PA_METHOD)
        End Select
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        ' The limits stay plain percentages and are not converted.
        Q_HI = CVal(DAT_QHI.Text)
        Q_LO = CVal(DAT_QLO.Text)

        If Q < 0 Then
            MsgBox("Unacceptable Flow Rate Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Q.Focus()
            Exit Sub
        End If
        ' Inlet pressures are checked only while their boxes are visible, that is, for regulators.
        ' The set pressure must be zero or more and strictly below the minimum inlet pressure: a
        ' minimum inlet of 60 with a set pressure of 60 is rejected.
        If DAT_PMIN.Visible Then
            If P1_MIN < 0 Then
                MsgBox("Unacceptable Minimum Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_PMIN.Focus()
                Exit Sub
            End If
            If P1_MAX < 0 Then
                MsgBox("Unacceptable Maximum Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_PMAX.Focus()
                Exit Sub
            End If
            If P1_MAX < P1_MIN Then
                MsgBox("The Maximum Inlet Pressure Is Less Than The Minimum Inlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_PMIN.Focus()
                Exit Sub
            End If
            If P2 < 0 Then
                MsgBox("Unacceptable Outlet Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_PSET.Focus()
                Exit Sub
            ElseIf P2 >= P1_MIN Then
                MsgBox("Unacceptable Outlet Pressure Value - Must Be Greater Than The Minimum Inlet Pressure.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_PSET.Focus()
                Exit Sub
            End If
        End If

        If VEL_MAX < 0 Then
            MsgBox("Unacceptable Outlet Velocity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_VEL.Focus()
            Exit Sub
        End If

        ' The limits are percentages of each device's computed capacity. The lower limit must be
        ' from 0 up to but not including 100. The upper limit must be above 0, at most 100 and
        ' above the lower limit. A lower limit of 20 with an upper of 100 passes; 50 with 50 fails
        ' on the upper check.
        Select Case Q_LO
            Case Is < 0, Is >= 100
                MsgBox("Unacceptable Lower Flow Limit Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_QLO.Focus()
                Exit Sub
        End Select

        Select Case Q_HI
            Case Is <= 0, Is > 100, Is <= Q_LO
                MsgBox("Unacceptable Upper Flow Limit Value.", MsgBoxStyle.Critical, "LantaNia Error...")
                DAT_QHI.Focus()
                Exit Sub
        End Select

        ' Z_FACT stays 1, so the flow factor passed on is Q_FACT alone.
        Z_FACT = 1

        ' Set_App_Wait(-1) and Set_App_Wait(0) bracket the catalogue scan.
        Set_App_Wait(-1)

        J = 0
        ' The item data of LST_TYPE picks the catalogue. Any value other than 0 or 1 leaves J at 0
        ' and reports no matches.
        Select Case Get_List_Itemdata(LST_TYPE)

            Case 0
                J = Match_Reg(STYLE, MAKE, Q, Q_FACT * Z_FACT, P1_MIN, P1_MAX, P1_UFACT, P2, P2_UFACT, VEL_MAX, VELU_FACT, PB, TB, PATM, G, K, Q_HI, Q_LO)

            Case 1
                J = Match_RV(STYLE, MAKE, Q, Q_FACT * Z_FACT, P1_MIN, P1_MAX, P1_UFACT, P2, P2_UFACT, VEL_MAX, VELU_FACT, PB, TB, PATM, G, K, Q_HI, Q_LO)

        End Select

        GRD.Enabled = True
        HILIT_CDX = -1
        Set_App_Wait(0)

        If J = 0 Then
            MsgBox("No Matches Found.", MsgBoxStyle.Critical, "LantaNia Error...")
        Else
            MsgBox(Format(J, "") & " Matches Found.", MsgBoxStyle.OkOnly, "LantaNia Message...")
        End If

    End Sub
    ''' <summary>
    ''' Fills P1 from the maximum inlet pressure and P2 from the set pressure, both in base units,
    ''' and returns 1. It returns 0 on any run-time error, where L2 resumes to L1, or on a negative
    ''' atmospheric pressure.
    ''' </summary>
    Public Function Get_Calc_Vars(ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef PATM As Single) As Short
        Dim PSET_U, P1_U As String
        Dim P1_UFACT, PSET_UFACT, VELU_FACT As Single
        Dim PATM_U As String
        Dim PATM_FACT As Single
        Dim ERR_MSG As String

        ERR_MSG = ""
        Get_Calc_Vars = 0
        On Error GoTo L2

        P1_U = UNIT_LST_PUS1.Text
        P1_UFACT = Calc_Fact("PUS", P1_U, 0)
        PSET_U = UNIT_LST_PUS2.Text
        PSET_UFACT = Calc_Fact("PUS", PSET_U, 0)
        P1 = CVal(DAT_PMAX.Text) * P1_UFACT
        P2 = CVal(DAT_PSET.Text) * PSET_UFACT

        TF = Calc_T(UNIT_LST_VELUS.Text, "R", CVal(DAT_VEL.Text))

        Select Case GP.PATM_METHOD
            Case 11
                PATM_U = UNIT_LST_ZUS.Text
                PATM_FACT = Calc_Fact("PUS", PATM_U, 0)
                PATM = CVal(DAT_Z.Text) * PATM_FACT
            Case Else
                PATM = Calc_Patm(ZF, ZF, GP.PATM_METHOD)
        End Select

        ' P1's unit alone decides the offset, which is then added to both values. Absolute units
        ' take none; gauge units take PATM. For example, a PATM of 14.7 turns a gauge P1 of 50 and
        ' P2 of 10 into 64.7 and 24.7.
        If Pus_Is_Abs(P1_U) Then
            PATM_FACT = 0
        Else
            PATM_FACT = PATM
        End If

        If PATM_FACT < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_Z.Focus()
            Exit Function
        End If

        P1 = P1 + PATM_FACT
        P2 = P2 + PATM_FACT
        Get_Calc_Vars = 1

L1:
        On Error GoTo 0
        Exit Function

L2:
        Resume L1

    End Function
    ''' <summary>
    ''' Reads the older GC50/GC51 layout. With VERNO 0 (GC50) there is no elevation value or unit,
    ''' so the elevation becomes 0 in Feet; a nonzero VERNO (GC51) reads both. The match limits are
    ''' not in this layout, so DAT_QHI and DAT_QLO keep their values. On Error Resume Next lets
    ''' reading carry on past any failed field without a message.
    ''' </summary>
    Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)

        Dim HOLD As Single
        Dim K, I, J As Short
        Dim OUTSTR As String
        Dim LINE_1, LINE_Q, LINE_PMIN, LINE_PMAX, LINE_PSET, LINE_VEL, LINE_TYPE, LINE_Z As String
        Dim LINE_REG_UNITS As String
        Dim LINE_STEMP, LINE_SG, LINE_K, LINE_CPCV, LINE_PV, LINE_PATM, LINE_TMP_SCALE As String
        Dim LINE_TITLE, LINE_LOC, LINE_PREP, LINE_REVIEW, LINE_NOTES As String

        OUTSTR = ""
        On Error Resume Next
        CALC_OK = 0

        I = FreeFile()
        FileOpen(I, DATAFILE, OpenMode.Input)

        Input(I, LINE_1)
        LINE_1 = LineInput(I) 'PROGRAM VERSION #, PROGRAM COMPILE DATE

        Dim HOLD2 As Short
        ' This value is discarded. REG_CNT then counts a block of manufacturer entries that is
        ' skipped, and the loop reads REG_CNT + 1 items because it starts at 0. This local REG_CNT
        ' hides the REG_CNT that GRD_CellClick uses.
        Input(I, HOLD2)
        Dim REG_CNT As Short
        Input(I, REG_CNT)

        'REG MAN DATA
        For J = 0 To REG_CNT
            Input(I, OUTSTR)
        Next

        'SHARED DATA
        Input(I, HOLD)
        DAT_Q.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_PMIN.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_PMAX.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_PSET.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_VEL.Text = Format(HOLD, "0.##########")
        If VERNO Then
            Input(I, HOLD)
            DAT_Z.Text = Format(HOLD, "0.##########")
        Else
            DAT_Z.Text = "0"
        End If

        ' LST_TYPE_SelectedIndexChanged rebuilds LST_MAKE, so the maker text is kept in LINE_TYPE
        ' and selected only at the end.
        Input(I, K)
        Set_List_Itemdata(LST_TYPE, K)
        LINE_TYPE = LineInput(I)
        LINE_Q = LineInput(I)
        ' Convert_Legacy_Units maps each stored unit name before it is looked up in the current
        ' lists.
        LINE_Q = Convert_Legacy_Units(LINE_Q)
        Set_List(UNIT_LST_QUS, Trim(LINE_Q))
        LINE_PMIN = LineInput(I)
        LINE_PMIN = Convert_Legacy_Units(LINE_PMIN)
        Set_List(UNIT_LST_PUS1, Trim(LINE_PMIN))
        LINE_PMAX = LineInput(I)
        LINE_PMAX = Convert_Legacy_Units(LINE_PMAX)
        Set_List(UNIT_LST_PUS2, Trim(LINE_PMAX))
        LINE_VEL = LineInput(I)
        LINE_VEL = Convert_Legacy_Units(LINE_VEL)
        Set_List(UNIT_LST_VELUS, Trim(LINE_VEL))
        If VERNO Then
            LINE_Z = LineInput(I)
            LINE_Z = Convert_Legacy_Units(LINE_Z)
        Else
            LINE_Z = "Feet"
        End If

        Read_GP_GC60(I, GP, 0)
        ' Set_Patm(3) sets up the elevation-style controls, whatever method Read_GP_GC60 stored in
        ' GP.
        Set_Patm(3)

        LOCAL_TITLE = LineInput(I)
        LOCAL_PROJECT = LineInput(I)
        LOCAL_PREPARED = LineInput(I)
        LOCAL_REVIEWED = LineInput(I)

        LOCAL_NOTES = CalcNotes.Notes_IO(I)

        FileClose(I)
        On Error GoTo 0

        ' Drops any results. The elevation unit and the maker are chosen after this, from lists
        ' that Set_Patm and the type change have rebuilt.
        Clear_Form()

        Set_List(UNIT_LST_ZUS, LINE_Z)
        Set_List(LST_MAKE, LINE_TYPE)

    End Sub
    Sub Clear_All()
        ' Empties every input box, and each change also runs Clear_Form through the text-change
        ' handler. Unit lists, type, maker, GP and the title, project and notes fields keep their
        ' values.
        CALC_OK = 0
        DAT_PMAX.Text = ""
        DAT_PMIN.Text = ""
        DAT_PSET.Text = ""
        DAT_Q.Text = ""
        DAT_QHI.Text = ""
        DAT_QLO.Text = ""
        DAT_VEL.Text = ""
        DAT_Z.Text = ""
        Clear_Form()
        FILENAME = ""
        Text = FORM_TITLE & "..."
    End Sub

    ''' <summary>
    ''' Same Enter handling as the input boxes.
    ''' </summary>
    Private Sub LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_TYPE.KeyPress, LST_MAKE.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' UNIT_LST_PUS1 has its own handler because it also updates the UNITS_P label.
    ''' </summary>
    Private Sub UNIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged, UNIT_LST_VELUS.SelectedIndexChanged, UNIT_LST_PUS2.SelectedIndexChanged, UNIT_LST_ZUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress, UNIT_LST_VELUS.KeyPress, UNIT_LST_PUS1.KeyPress, UNIT_LST_PUS2.KeyPress, UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then CK_Calc()
    End Sub
    ''' <summary>
    ''' PrintPage handler that lays out the whole report on one page. It stores the event in
    ''' PRINT_EVENT for the Do_Print helpers, which advance PRINT_Y. It then prints headings, input
    ''' data, base properties, the grid rows, the comments and the notes. HasMorePages is always set
    ''' to False at LEAVE_SUB, so nothing continues onto a second page.
    ''' </summary>
    Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim PRINT_ERR As Short
        Dim I As Short

        APP_CANCEL = 0
        PRINT_ERR = 0
        Dim PRINT_DATA_FORMAT As Short = 1
        SKIP_DATE = 0

        PRINT_EVENT = e

        On Error GoTo ERR_HANDLER

        Calc_Line_Height(PRINT_EVENT)
        Do_Print_Title(FORM_TITLE, LOCAL_TITLE, PRINT_DATA_FORMAT)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_DATA_FORMAT)
        Do_Print_Filename(FILENAME, PRINT_DATA_FORMAT)

        '* SHOW BASIC DATA AND CONDITIONS ****************************************************
        Do_Print_Section_Title("Device Specifications...", PRINT_DATA_FORMAT, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Device Data...", 0, PRINT_DATA_FORMAT, 0)
        Do_One_Line("  Device Type", LST_TYPE.Text, PRINT_DATA_FORMAT, 0)
        Do_One_Line("  Manufacturer", LST_MAKE.Text, PRINT_DATA_FORMAT, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Target Operating Data...", 0, PRINT_DATA_FORMAT, 0)
        Do_One_Line("  Maximum Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, PRINT_DATA_FORMAT, 0)
        Do_One_Line("  Lower Match Limit", DAT_QLO.Text & "% Of Flow Rate", PRINT_DATA_FORMAT, 0)
        Do_One_Line("  Upper Match Limit", DAT_QHI.Text & "% Of Flow Rate", PRINT_DATA_FORMAT, 0)
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PRINT_DATA_FORMAT)
        Do_One_Line("  Set Pressure", DAT_PSET.Text & " " & UNIT_LST_PUS2.Text, PRINT_DATA_FORMAT, 0)
        ' Inlet pressure and velocity lines appear only when their labels are visible, that is,
        ' for regulators.
        If LBL_PMIN.Visible Then
            Do_One_Line("  Minimum Inlet Pressure", DAT_PMIN.Text & " " & UNIT_LST_PUS1.Text, PRINT_DATA_FORMAT, 0)
            Do_One_Line("  Maximum Inlet Pressure", DAT_PMAX.Text & " " & UNIT_LST_PUS1.Text, PRINT_DATA_FORMAT, 0)
        End If
        If LBL_VEL.Visible Then Do_One_Line("  Maximum Outlet Velocity", DAT_VEL.Text & " " & UNIT_LST_VELUS.Text, PRINT_DATA_FORMAT, 0)

        ' A flag of 1 selects a base property for Print_Base_Props to show; 0 leaves it out.
        Dim PROP_OK As BASE_PROP_OK
        PROP_OK.PB = 1
        PROP_OK.TB = 1
        PROP_OK.V = 0
        PROP_OK.SG = 1
        PROP_OK.CPCV = 1
        PROP_OK.HV = 0
        PROP_OK.PRP = 1
        PROP_OK.PATM = 1
        PROP_OK.PATM_METHOD = 1
        PROP_OK.ZF = 0
        PROP_OK.Z_METHOD = 0
        Print_Base_Props(GP, PROP_OK, PATM, ZF, PRINT_DATA_FORMAT, 1)

        '* SHOW CALC RESULTS ****************************************************************
        If GRD.Enabled Then
            Do_Print_Section_Title("Matching Devices (Dimensional Units As Shown Above)...", PRINT_DATA_FORMAT, 1)
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Dim COLHDR1, COLHDR2, COLHDR3, COLHDR4, COLHDR5, COLHDR6 As String
            ' Regulator rows print six columns, joining minimum and maximum flow, and minimum and
            ' maximum set pressure, as "min/max" pairs. Relief valve rows use a five-column layout
            ' with no velocity heading.
            Select Case Get_List_Itemdata(LST_TYPE)
                Case 0
                    With GRD
                        COLHDR1 = "   " & .Columns.Item(0).HeaderText
                        COLHDR2 = "Flow, Min/Max"
                        COLHDR3 = "Out Vel"
                        COLHDR4 = "In P, Max"
                        COLHDR5 = "Set P, Min/Max"
                        COLHDR6 = "Description"
                        Do_Print_Six_Line(COLHDR1, "", COLHDR2, "", COLHDR3, "", COLHDR4, "", COLHDR5, "", COLHDR6, "", PRINT_DATA_FORMAT, 20, 15, 10, 10, 15, 40)
                        For I = 0 To .RowCount - 1
                            COLHDR1 = "   " & .Rows(I).Cells(0).Value
                            COLHDR2 = .Rows(I).Cells(1).Value & "/" & .Rows(I).Cells(2).Value
                            COLHDR3 = .Rows(I).Cells(3).Value
                            COLHDR4 = .Rows(I).Cells(4).Value
                            COLHDR5 = .Rows(I).Cells(5).Value & "/" & .Rows(I).Cells(6).Value
                            COLHDR6 = .Rows(I).Cells(7).Value
                            Do_Print_Six_Line("", COLHDR1, "", COLHDR2, "", COLHDR3, "", COLHDR4, "", COLHDR5, "", COLHDR6, PRINT_DATA_FORMAT, 20, 15, 10, 10, 15, 40)
                        Next I
                    End With
                Case 1
                    With GRD
                        COLHDR1 = "   " & .Columns.Item(0).HeaderText
                        COLHDR2 = "Flow, Min/Max"
                        COLHDR3 = "In P, Max"
                        COLHDR4 = "Set P, Min/Max"
                        COLHDR5 = "Description"
                        Do_Print_Five_Line(COLHDR1, "", COLHDR2, "", COLHDR3, "", COLHDR4, "", COLHDR5, "", PRINT_DATA_FORMAT, 20, 15, 10, 15, 40)
                        For I = 0 To .RowCount - 1
                            COLHDR1 = "   " & .Rows(I).Cells(0).Value
                            COLHDR2 = .Rows(I).Cells(1).Value & "/" & .Rows(I).Cells(2).Value
                            COLHDR3 = .Rows(I).Cells(4).Value
                            COLHDR4 = .Rows(I).Cells(5).Value & "/" & .Rows(I).Cells(6).Value
                            COLHDR5 = .Rows(I).Cells(7).Value
                            Do_Print_Five_Line("", COLHDR1, "", COLHDR2, "", COLHDR3, "", COLHDR4, "", COLHDR5, PRINT_DATA_FORMAT, 20, 15, 10, 15, 40)
                        Next I
                    End With
            End Select
        End If

        '* SHOW CONSTANT REFERENCE INFORMATION **********************************************
        Do_Print_Notes_Title(PRINT_DATA_FORMAT)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '
        If MATCH_STYLE <> -1 Then
            ' The comment follows MATCH_STYLE. Any search since the last change prints its
            ' description; otherwise the line "No Match Performed" is printed.
            Do_Print_Notes("Comments:", 0, PRINT_DATA_FORMAT, 0)
            Select Case MATCH_STYLE
                Case 0
                    Do_Print_Notes("Matching devices were selected by comparing their flow and pressure ratings to the specified target values.", 0.1, PRINT_DATA_FORMAT, 0)
                Case 1
                    Do_Print_Notes("All devices associated with the specified device type and Manufacturer were listed. No operational values were considered.", 0.1, PRINT_DATA_FORMAT, 0)
            End Select
        Else
            Do_Print_Notes("*** No Match Performed ***", 0, PRINT_DATA_FORMAT, 0)
        End If
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        '
        Do_Print_Notes("References:", 0, PRINT_DATA_FORMAT, 0)
        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PRINT_DATA_FORMAT, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Notes:", 0, PRINT_DATA_FORMAT, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_DATA_FORMAT, 0)

        ' *** PRINTING ROUTINES FOLLOW ***************************************************
        Do_Print_Prgm(-PRINT_DATA_FORMAT)

        ' DoEvents lets a cancel request set APP_CANCEL to -1, which is reported as PRINT_ERR -2.
        Application.DoEvents()
        If APP_CANCEL = -1 Then
            PRINT_ERR = -2
        Else

        End If

LEAVE_SUB:
        ' Reached on success, on cancel, or when the user cancels after an error. It ends the
        ' print job on this page, closes SetPrint, clears the wait cursor and passes PRINT_ERR (0,
        ' -2 or -3) to Do_Print_Msg.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0
        Call Set_App_Wait(False)
        Call Do_Print_Msg(PRINT_ERR)

        Exit Sub

ERR_HANDLER:
        ' Retry resumes at the statement that failed. Cancel sets PRINT_ERR to -3 and leaves
        ' through LEAVE_SUB.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            PRINT_ERR = -3
            Resume LEAVE_SUB
        End If
        Resume

    End Sub
    Public Sub CK_Calc()
        ' Enter in any input comes here. Once List All Devices has set CALC_OK, Enter runs a
        ' match-mode search (style 0), not a full listing. Before that, Enter only clears the
        ' results.
        If CALC_OK Then
            CMD_MATCH_Click(CMD_MATCH, New System.EventArgs())
        Else
            Clear_Form()
        End If
    End Sub
    Sub Make_Grid()
        ' Match_Reg and Match_RV use these column names as cell keys, and the print code reads
        ' cells by position in this order, so neither the names nor the order can change safely.
        ' Number formats come from the DEC table.
        With GRD
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(WINDOW_TEXT)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .ColumnCount = 8
            .RowHeadersVisible = False
            '
            .Columns(0).Name = "ST_CODE"
            .Columns(0).HeaderText = "Size/Type Code"
            .Columns(1).Name = "Q_MIN"
            .Columns(1).HeaderText = "Flow Rate, Min"
            .Columns(1).DefaultCellStyle.Format = DEC(6).FORMAT_STR
            .Columns(2).Name = "Q_MAX"
            .Columns(2).HeaderText = "Flow Rate, Max"
            .Columns(2).DefaultCellStyle.Format = DEC(6).FORMAT_STR
            '
            .Columns(3).Name = "VEL_OUT"
            .Columns(3).HeaderText = "Outlet Velocity"
            .Columns(3).DefaultCellStyle.Format = DEC(14).FORMAT_STR
            '
            .Columns(4).Name = "PI_MAX"
            .Columns(4).HeaderText = "Inlet Pressure, Max"
            .Columns(4).DefaultCellStyle.Format = DEC(10).FORMAT_STR
            .Columns(5).Name = "PSET_MIN"
            .Columns(5).HeaderText = "Set Pressure, Min"
            .Columns(5).DefaultCellStyle.Format = DEC(10).FORMAT_STR
            .Columns(6).Name = "PSET_MAX"
            .Columns(6).HeaderText = "Set Pressure, Max"
            .Columns(6).DefaultCellStyle.Format = DEC(10).FORMAT_STR
            .Columns(7).Name = "DESC"
            .Columns(7).HeaderText = "Description"
        End With
    End Sub

    Private Sub GRD_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Scans REG from index 0 and adds a grid row for each accepted record, returning the row
    ''' count. Targets arrive in base units; QU, P1U, P2U and VELU are the user's unit factors used
    ''' to convert row values back. Records with DISPLAY off are skipped. Unless DEV_MAN is
    ''' "Any/All", only records whose maker equals DEV_MAN are considered. In list-all mode (nonzero
    ''' STYLE) every remaining record is accepted; in match mode the checks below must all pass.
    ''' </summary>
    Function Match_Reg(ByRef STYLE As Short, ByRef DEV_MAN As String, ByRef Q As Double, ByRef QU As Single, ByRef P1_MIN As Single, ByRef P1_MAX As Single, ByRef P1U As Single, ByRef P2 As Single, ByRef P2U As Single, ByRef VEL_MAX As Single, ByRef VELU As Single, ByRef PB As Single, ByRef TB As Single, ByRef PATM As Single, ByRef SG As Single, ByRef CPCV As Single, ByVal HI_REG_CK As Single, ByVal LO_REG_CK As Single) As Short
        Dim K, L, I, J As Short
        Dim SUCCESS As Boolean
        Dim P1_MAX_CK, P1_MIN_CK, P2_CK, Q_LO_CK, Q_HI_CK, VEL_CK As Single
        Dim Q_Limit_HI, Q_Limit_LO As Double
        Dim VEL As Single
        Dim P_FACT, P_UFACT, VEL_UFACT As Single
        Dim TF, M1, M2, M3, M4, M5 As Single
        Dim PSET_REF As Double
        Dim TB_REF As Single
        Dim DPMIN As Single

        J = 0
        Match_Reg = 0
        I = 0
        P_FACT = 1
        VEL_UFACT = 1
        TB_REF = TB
        If DEV_MAN <> "Any/All" Then I = 1

        ' *** SEARCH FOR MATCHES *****************************************************
        For L = 0 To UBound(REG)
            SUCCESS = False
            With REG(L)

                If .DISPLAY Then
                    If I Then
                        If MakeStr(.MAKE) <> DEV_MAN Then GoTo SKIP_MATCH
                    End If

                    ' Catalogue pressures are in the record's own unit, PUS. P2_CK takes the
                    ' lowest set pressure, PO_MIN, and Q_LO_CK the highest, PO_MAX, despite its
                    ' name. The grid shows them as Set Pressure Min and Max.
                    P_UFACT = Calc_Fact("PUS", .PUS, 0)
                    P1_MAX_CK = .PI_MAX * P_UFACT
                    P2_CK = .PO_MIN * P_UFACT
                    Q_LO_CK = .PO_MAX * P_UFACT

                    DPMIN = 0
                    ' With PREF(11) = 0, the record's DP becomes the required minimum difference
                    ' between inlet and set pressure. Otherwise the difference only has to be zero
                    ' or more.
                    If PREF(PREF_IDX_IGNORE_DP) = 0 Then DPMIN = .DP * P_UFACT
                    ' Velocity for the target flow through the record's diameter D, converted from
                    ' its unit DUS, at the absolute set pressure.
                    VEL = Calc_Velocity(Q, .D * Calc_Fact("DUS", .DUS, 0), PB, P2 + PATM, TB_REF, TB, VEL_UFACT, P_FACT, 0)

                    PSET_REF = 0
                    ' In "Q" mode, Calc_Reg rates the device at the absolute minimum inlet and set
                    ' pressures, and the flow limits below come from PSET_REF afterwards. A zero
                    ' return rejects the record in match mode only. List-all mode keeps the
                    ' record, and its limits then come from the zeroed PSET_REF.
                    If Calc_Reg("Q", L, .CG_C, PSET_REF, P1_MIN + PATM, P2 + PATM, PATM, PB, TB, SG, TB_REF, CPCV, 1, 0, 0, 0) = 0 Then
                        If STYLE = 0 Then GoTo SKIP_MATCH
                    End If

                    ' For example, a capacity of 1000 with an upper limit of 100 and a lower of 20
                    ' gives limits of 1000 and 200. A target of 500 passes; 1500 or 150 is
                    ' skipped.
                    Q_Limit_HI = PSET_REF * HI_REG_CK / 100
                    Q_Limit_LO = PSET_REF * LO_REG_CK / 100

                    If STYLE Then
                        SUCCESS = True
                    Else
                        ' Match mode needs all of these: a catalogue maximum inlet pressure of at
                        ' least the target maximum; a set-pressure range that covers the target
                        ' set pressure, ends included; a velocity no higher than VEL_MAX; a
                        ' minimum inlet pressure that exceeds the set pressure by at least DPMIN;
                        ' and a target flow inside the limits.
                        If P1_MAX_CK >= P1_MAX Then
                            If Q_LO_CK >= P2 Then
                                If P2_CK <= P2 Then
                                    If VEL <= VEL_MAX Then
                                        If P1_MIN - P2 >= DPMIN Then
                                            If Q > Q_Limit_HI Then
                                                GoTo SKIP_MATCH
                                            Else
                                                If Q < Q_Limit_LO Then
                                                    GoTo SKIP_MATCH
                                                Else
                                                    SUCCESS = True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If ' *** REG DISPLAY IS ON ***************************************
            End With

            If SUCCESS Then
                ' Rows are addressed by J from 0, which works because the caller has cleared the
                ' grid first.
                GRD.Rows.Add()
                GRD.Rows(J).Cells("ST_CODE").Value = MakeStr(REG(L).TYPE)
                GRD.Rows(J).Cells("Q_MIN").Value = Q_Limit_LO / QU
                GRD.Rows(J).Cells("Q_MAX").Value = Q_Limit_HI / QU
                GRD.Rows(J).Cells("VEL_OUT").Value = VEL / VELU
                GRD.Rows(J).Cells("PI_MAX").Value = P1_MAX_CK / P1U
                GRD.Rows(J).Cells("PSET_MIN").Value = P2_CK / P2U
                GRD.Rows(J).Cells("PSET_MAX").Value = Q_LO_CK / P2U
                GRD.Rows(J).Cells("DESC").Value = MakeStr(REG(L).DESC)
                J = J + 1
                Match_Reg = J
            End If

SKIP_MATCH:
        Next ' *** LOOP THROUGH REGULATOR DATA ***********************************************

    End Function

    ''' <summary>
    ''' Only switches the selection mode; CLEAR_ONLY is not read.
    ''' </summary>
    Sub Hilit_Col(ByRef CLEAR_ONLY As Short)
        GRD.SelectionMode = DataGridViewSelectionMode.FullColumnSelect
        Exit Sub
    End Sub

    Sub Hilit_Row(ByRef CLEAR_ONLY As Short)
        GRD.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Exit Sub
    End Sub
    ''' <summary>
    ''' Sets header texts only. The column names that the match functions need come from Make_Grid.
    ''' </summary>
    Sub Make_Grid_Reg()
        With GRD
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(WINDOW_TEXT)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .ColumnCount = 8
            .RowHeadersVisible = False
            '
            .Columns(0).HeaderText = "Size/Type Code"
            .Columns(1).HeaderText = "Flow, Min"
            .Columns(2).HeaderText = "Flow, Max"
            .Columns(3).HeaderText = "Out Velocity"
            .Columns(4).HeaderText = "In P, Max"
            .Columns(5).HeaderText = "Set P, Min"
            .Columns(6).HeaderText = "Set P, Max"
            .Columns(7).HeaderText = "Description"
        End With
    End Sub
    ''' <summary>
    ''' Same as Make_Grid_Reg, except that row-header visibility is left as it is.
    ''' </summary>
    Sub Make_Grid_RV()
        With GRD
            .DefaultCellStyle.SelectionBackColor = ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = Set_VB_Color(WINDOW_TEXT)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .ColumnCount = 8
            .Columns(0).HeaderText = "Size/Type Code"
            .Columns(1).HeaderText = "Flow, Min"
            .Columns(2).HeaderText = "Flow, Max"
            .Columns(3).HeaderText = "Out Velocity"
            .Columns(4).HeaderText = "In P, Max"
            .Columns(5).HeaderText = "Set P, Min"
            .Columns(6).HeaderText = "Set P, Max"
            .Columns(7).HeaderText = "Description"
        End With
    End Sub
    ''' <summary>
    ''' Relief-valve counterpart of Match_Reg over RLF, with the same maker filter, DISPLAY test,
    ''' unit handling and row layout. The target set pressure P2 is the relief pressure; inlet
    ''' pressures and the velocity limit are not tested. A record whose capacity cannot be
    ''' calculated is skipped in both modes.
    ''' </summary>
    Function Match_RV(ByRef STYLE As Short, ByRef DEV_MAN As String, ByRef Q As Double, ByRef QU As Single, ByRef P1_MIN As Single, ByRef P1_MAX As Single, ByRef P1U As Single, ByRef P2 As Single, ByRef P2U As Single, ByRef VEL_MAX As Single, ByRef VELU As Single, ByRef PB As Single, ByRef TB As Single, ByRef PATM As Single, ByRef SG As Single, ByRef CPCV As Single, ByVal HI_RLF_CK As Single, ByVal LO_RLF_CK As Single) As Short
        Dim K, L, I, J As Short
        Dim SUCCESS As Boolean
        Dim P1_MAX_CK, P1_MIN_CK, P2_CK, Q_LO_CK, Q_HI_CK, VEL_CK As Single
        Dim CV_CK As Single
        Dim Q_Limit_HI, Q_Limit_LO As Double
        Dim VEL As Single
        Dim PSET As Single
        Dim Q_REF As Double
        Dim P_FACT, P_UFACT, VEL_UFACT As Single
        Dim TB_REF As Single
        Dim DPMIN As Single

        J = 0
        Match_RV = 0
        I = 0
        PSET = P2
        P_FACT = 1
        VEL_UFACT = 1
        TB_REF = TB
        If DEV_MAN <> "Any/All" Then I = 1

        For L = 0 To UBound(RLF)
            SUCCESS = False
            With RLF(L)
                If .DISPLAY Then

                    If I Then
                        If MakeStr(.MAKE) <> DEV_MAN Then GoTo SKIP_MATCH
                    End If

                    P_UFACT = Calc_Fact("PUS", .PUS, 0)
                    P1_MAX_CK = .PI_MAX * P_UFACT
                    P2_CK = .PO_MIN * P_UFACT
                    Q_LO_CK = .PO_MAX * P_UFACT

                    ' Equation types 12, 13 and 14 size the valve by its area A, converted with
                    ' AUS. All other types use the record's CV.
                    Select Case RLF(L).EQ

                        Case 12, 13, 14
                            CV_CK = RLF(L).A * Calc_Fact("AUS", RLF(L).AUS, 0)

                        Case Else
                            CV_CK = RLF(L).CV

                    End Select

                    ' Velocity here is worked out at atmospheric pressure and only fills the grid;
                    ' it plays no part in the match.
                    VEL = Calc_Velocity(Q, .D_OUT * Calc_Fact("DUS", .AUS, 0), PB, PATM, TB_REF, TB, VEL_UFACT, P_FACT, 0)

                    Q_REF = 0
                    ' Capacity Q_REF is rated at the absolute set pressure discharging to PATM, on
                    ' the converted base pressure and temperature (PB, TB) passed in, as Match_Reg.
                    If Calc_Relief("Q", L, CV_CK, Q_REF, P2 + PATM, (PATM), TB_REF, PB, TB, PATM, GP.SG, GP.CPCV, 1, 0, 0, 1, 0) = 0 Then GoTo SKIP_MATCH


                    Q_Limit_HI = Q_REF * HI_RLF_CK / 100
                    Q_Limit_LO = Q_REF * LO_RLF_CK / 100

                    If STYLE Then
                        SUCCESS = True
                    Else
                        DPMIN = 0
                        ' Match mode needs all of these: DPMIN below the set pressure (with a
                        ' nonzero PREF(11), any set pressure above 0 qualifies); a set pressure
                        ' strictly inside the record's range; a catalogue maximum inlet pressure
                        ' above the set pressure; and a target flow inside the limits. Unlike
                        ' Match_Reg, the range ends are excluded, so a target equal to PO_MIN is
                        ' rejected.
                        If PREF(PREF_IDX_IGNORE_DP) = 0 Then DPMIN = .DP_MIN * P_UFACT ' DP IS IN PUS
                        If DPMIN < PSET Then
                            If P2 > P2_CK Then
                                If P2 < Q_LO_CK Then
                                    If P1_MAX_CK > P2 Then
                                        If Q > Q_Limit_HI Then
                                            GoTo SKIP_MATCH
                                        ElseIf Q < Q_Limit_LO Then
                                            GoTo SKIP_MATCH
                                        Else
                                            SUCCESS = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If ' *** REG DISPLAY IS ON ***************************************
            End With
            If SUCCESS Then
                GRD.Rows.Add()
                GRD.Rows(J).Cells("ST_CODE").Value = MakeStr(RLF(L).TYPE)
                GRD.Rows(J).Cells("Q_MIN").Value = Q_Limit_LO / QU
                GRD.Rows(J).Cells("Q_MAX").Value = Q_Limit_HI / QU
                GRD.Rows(J).Cells("VEL_OUT").Value = VEL / VELU
                GRD.Rows(J).Cells("PI_MAX").Value = P1_MAX_CK / P1U
                GRD.Rows(J).Cells("PSET_MIN").Value = P2_CK / P2U
                GRD.Rows(J).Cells("PSET_MAX").Value = Q_LO_CK / P2U
                GRD.Rows(J).Cells("DESC").Value = MakeStr(RLF(L).DESC)
                J = J + 1
                Match_RV = J
            End If
SKIP_MATCH:
        Next  ' *** LOOP THROUGH RELIEF VALVE DATA ***********************************************

    End Function

    ''' <summary>
    ''' Sets up the elevation row for an atmospheric pressure method. Method 0 disables the row; 11
    ''' relabels it "Atm Pressure:" and fills it with absolute pressure units; any other method
    ''' shows "Elevation:" with length units. LABEL_TYPE records whether the label already starts
    ''' with "A", so an existing pressure unit is kept. Otherwise Set_Pus_Abs derives the unit from
    ''' the rebuilt list's text.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim UNITS As String
        Dim LABEL_TYPE As Short

        ' The current unit is captured before the list is rebuilt, so it can be reselected
        ' afterwards.
        UNITS = UNIT_LST_ZUS.Text

        If VB.Left(LBL_Z.Text, 1) = "A" Then
            LABEL_TYPE = 1
        Else
            LABEL_TYPE = 0
        End If

        Select Case PA_METHOD
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                Me.UNIT_LST_ZUS.Enabled = False
            Case 11
                Me.LBL_Z.Text = "Atm Pressure:"
                Me.LBL_Z.Enabled = True
                Me.DAT_Z.Enabled = True
                Me.UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If LABEL_TYPE Then
                    Set_List(UNIT_LST_ZUS, UNITS)
                Else
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_ZUS.Text))
                End If
            Case Else
                Me.LBL_Z.Text = "Elevation:"
                Me.LBL_Z.Enabled = True
                Me.DAT_Z.Enabled = True
                Me.UNIT_LST_ZUS.Enabled = True
                Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Set_List(UNIT_LST_ZUS, UNITS)
        End Select
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reads the layout that Save_Data writes, for verno 60 or 61. The LINE_ names do not match
    ''' their contents: LINE_Q holds the PUS1 unit, LINE_PMIN the PUS2 unit and LINE_PMAX the flow
    ''' unit, following Save_Data's order. A verno above 60 passes flag 1 instead of 0 to
    ''' Read_GP_GC60. Errors pass silently under On Error Resume Next.
    ''' </summary>
    Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        Dim I, K As Short
        Dim OUTSTR As String
        Dim HOLD As Single
        Dim LINE_1, LINE_Q, LINE_PMIN, LINE_PMAX, LINE_PSET, LINE_VEL, LINE_TYPE, LINE_Z As String
        Dim LINE_REG_UNITS As String
        Dim LINE_STEMP, LINE_SG, LINE_K, LINE_CPCV, LINE_PV, LINE_PATM, LINE_TMP_SCALE As String
        Dim LINE_TITLE, LINE_LOC, LINE_PREP, LINE_REVIEW, LINE_NOTES As String

        OUTSTR = ""
        On Error Resume Next
        CALC_OK = 0

        I = FreeFile()
        FileOpen(I, DATAFILE, OpenMode.Input)
        Input(I, LINE_1)
        LINE_1 = LineInput(I)

        'SHARED DATA
        Input(I, HOLD)
        DAT_PMAX.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_PMIN.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_PSET.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_Q.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_QHI.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_QLO.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_VEL.Text = Format(HOLD, "0.##########")
        Input(I, HOLD)
        DAT_Z.Text = Format(HOLD, "0.##########")

        Dim INTVALUE As Short
        Input(I, INTVALUE)
        Set_List_Itemdata(LST_TYPE, INTVALUE)
        LINE_TYPE = LineInput(I)

        LINE_Q = LineInput(I)
        Set_List(UNIT_LST_PUS1, Trim(LINE_Q))

        LINE_PMIN = LineInput(I)
        Set_List(UNIT_LST_PUS2, Trim(LINE_PMIN))

        LINE_PMAX = LineInput(I)
        Set_List(UNIT_LST_QUS, Trim(LINE_PMAX))

        LINE_VEL = LineInput(I)
        Set_List(UNIT_LST_VELUS, Trim(LINE_VEL))

        LINE_Z = LineInput(I)

        If verno > 60 Then
            Read_GP_GC60(I, GP, 1)
        Else
            Read_GP_GC60(I, GP, 0)
        End If

        ' The elevation unit list is rebuilt for the stored method before LINE_Z is selected from
        ' it at the end.
        Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(I)

        LOCAL_PROJECT = LineInput(I)
        LOCAL_PREPARED = LineInput(I)
        LOCAL_REVIEWED = LineInput(I)

        LOCAL_NOTES = CalcNotes.Notes_IO(I)

        FileClose(I)
        On Error GoTo 0
        Call Clear_Form()
        ' The maker is selected only after the type change has rebuilt LST_MAKE.
        Set_List(LST_MAKE, LINE_TYPE)
        Set_List(UNIT_LST_ZUS, LINE_Z)
        Exit Sub
    End Sub
    Private Sub LST_TYPE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_TYPE.SelectedIndexChanged
        Dim J As Short

        ' Shows the inlet-pressure and velocity rows for regulators and hides them for relief
        ' valves. Turn_On_Match and the printout both depend on that visibility. The handler then
        ' rebuilds the grid and the maker list.
        Select Case Get_List_Itemdata(LST_TYPE)
            Case 0
                LBL_PMIN.Visible = True
                DAT_PMIN.Visible = True
                UNIT_LST_PUS1.Visible = True
                LBL_PMAX.Visible = True
                DAT_PMAX.Visible = True
                UNITS_P.Visible = True
                LBL_VEL.Visible = True
                DAT_VEL.Visible = True
                UNIT_LST_VELUS.Visible = True
            Case 1
                LBL_PMIN.Visible = False
                DAT_PMIN.Visible = False
                UNIT_LST_PUS1.Visible = False
                LBL_PMAX.Visible = False
                DAT_PMAX.Visible = False
                UNITS_P.Visible = False
                LBL_VEL.Visible = False
                DAT_VEL.Visible = False
                UNIT_LST_VELUS.Visible = False
        End Select

        Make_Grid()

        With LST_MAKE
            .Items.Clear()
            ' "Any/All" always comes first, with item data 0, and it is the string the match
            ' functions test to turn the maker filter off. Element 0 of REG_MAN and RLF_MAN holds
            ' the count as text. Blank names are skipped, and each item keeps its array index as
            ' item data. Selecting index 0 raises LST_MAKE's change handler, which clears the
            ' results.
            .Items.Add(New FNCT_LIST.LISTITEM("Any/All", 0))

            Select Case Get_List_Itemdata(LST_TYPE)

                Case 0
                    For J = 1 To Val(REG_MAN(0))
                        If REG_MAN(J) <> "" Then .Items.Add(New FNCT_LIST.LISTITEM(REG_MAN(J), J))
                    Next J
                    LST_MAKE.SelectedIndex = 0
                Case 1
                    For J = 1 To Val(RLF_MAN(0))
                        If RLF_MAN(J) <> "" Then .Items.Add(New FNCT_LIST.LISTITEM(RLF_MAN(J), J))
                    Next J
                    LST_MAKE.SelectedIndex = 0
            End Select

        End With

        Clear_Form()
    End Sub

    Private Sub LST_MAKE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_MAKE.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_PUS1.SelectedIndexChanged
        ' The maximum inlet pressure shares this unit, so its UNITS_P label is kept in step.
        Me.UNITS_P.Text = UNIT_LST_PUS1.Text
        Clear_Form()
    End Sub

    Private Sub IMG_ZA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IMG_AZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub CMD_ALL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ALL.Click
        ' Clear_Form must come first: it resets MATCH_STYLE and empties the grid that
        ' Turn_On_Match fills from row 0. Setting CALC_OK to 1 lets Enter in an input run a search
        ' afterwards.
        Clear_Form()
        CALC_OK = 1
        Turn_On_Match(1) 'Non-Zero Is Show All, Zero Is Match Mode
        GRD.Focus()
    End Sub
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click

        Set_Base_Props(0, GP)

        ' GP and the elevation row are refreshed, and the results dropped, only when
        ' Set_Base_Props leaves APP_CANCEL at 0.
        If APP_CANCEL = 0 Then
            Get_Base_Props(0, GP)
            Set_Patm(GP.PATM_METHOD)
            Clear_Form()
        End If
    End Sub
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' Setting CANCEL_OK to 1 makes FormClosed skip saving the .ini file.
        CANCEL_OK = 1
        Me.Close()
    End Sub
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        CANCEL_OK = 0
        Me.Close()
    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Show_Help_PDF(Me.Name)
    End Sub
    Private Sub CMD_MATCH_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_MATCH.Click
        ' Clears first, as CMD_ALL_Click does, but leaves CALC_OK unchanged. Errors from the focus
        ' call are ignored.
        Clear_Form()
        Turn_On_Match(0) 'Non-Zero Is Show All, Zero Is Match Mode
        On Error Resume Next
        GRD.Focus()
        On Error GoTo 0
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click

        ' CALC_OK is reset, the results dropped and the file name shown in the title only when
        ' Get_File reports success.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & VB.LCase(FILENAME) & "..."
        End If

        Exit Sub
    End Sub
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()
        ' Nothing prints if the print setup dialog leaves APP_CANCEL set.
        If APP_CANCEL Then Exit Sub
        Call Print_Calc(Me)
    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when no file is chosen; otherwise the data are written to
        ' FILENAME.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & VB.LCase(FILENAME) & "..."
        End If
        Exit Sub
    End Sub
    Private Sub GRD_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GRD.CellClick

        ' Opens the catalogue entry for the clicked row by matching column 0 against each record's
        ' TYPE. The search starts at index 1 and stops at the first hit, and DEV_REC must be above
        ' 0. So a record at index 0 is never opened, and a repeated code always opens its first
        ' entry. Header clicks, with a row index of -1, are ignored.
        If (e.RowIndex < 0) Then Exit Sub

        Dim I As Short
        Dim DEV_REC As Short
        Dim STYLE As String

        With GRD
            Select Case Get_List_Itemdata(LST_TYPE)
                Case 0
                    STYLE = MakeStr(.Rows(e.RowIndex).Cells(0).Value)
                    If DATA_PROP.RLUT_OK = 0 Then DEV_REC = 0
                    DEV_REC = -1
                    For I = 1 To REG_CNT
                        If MakeStr(REG(I).TYPE) = STYLE Then
                            DEV_REC = I
                            Exit For
                        End If
                    Next
                    If DEV_REC > 0 Then
                        Show_Device(1, 0, DEV_REC, "", "", "", "", "")
                    Else
                        MsgBox("No Data Available For The Selected Device.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                    End If
                Case 1
                    STYLE = MakeStr(.Rows(e.RowIndex).Cells(0).Value)
                    If DATA_PROP.RVLUT_OK = 0 Then DEV_REC = 0
                    DEV_REC = -1
                    For I = 1 To RLF_CNT
                        If MakeStr(RLF(I).TYPE) = STYLE Then
                            DEV_REC = I
                            Exit For
                        End If
                    Next
                    If DEV_REC > 0 Then
                        Show_Device(6, 0, DEV_REC, "", "", "", "", "")
                    Else
                        MsgBox("No Data Available For The Selected Device.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                    End If
            End Select
        End With
    End Sub
    Private Sub MatchDev_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LST_TYPE.Focus()
    End Sub
    Private Sub GRD_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GRD.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Select Case KeyAscii
            ' Enter opens the current row's device, just as a click would.
            Case Keys.Return
                If GRD.CurrentCell IsNot Nothing Then GRD_CellClick(GRD, New DataGridViewCellEventArgs(GRD.CurrentCell.ColumnIndex, GRD.CurrentCell.RowIndex))
                e.Handled = True
            Case Else
        End Select
    End Sub
    Private Sub GRD_KeyDown(sender As Object, e As KeyEventArgs) Handles GRD.KeyDown
        Select Case e.KeyCode
            ' Marking Enter as handled in KeyDown stops the grid moving to the next row, so
            ' KeyPress acts on the row the user was on.
            Case Keys.Return
                e.Handled = True
            Case Else
        End Select
    End Sub
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        ' Sends a file to the reader for its version tag: GC50 (no elevation) and GC51 (with
        ' elevation) go to Get_GC50, and GC60 and the current VER_NO go to Get_GC60 as 60 and 61.
        ' Returns 1 after a read, 0 for "CANCEL" and -1 for an unknown tag.
        File_Router = 0
        Select Case ver_str
            Case "GC50_MDEV"
                Call Get_GC50(filename, 0)
            Case "GC51_MDEV"
                Call Get_GC50(filename, 1)
            Case "GC60_MDEV"
                Call Get_GC60(filename, 60)
            Case VER_NO
                Call Get_GC60(filename, 61)
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1
                Exit Function
        End Select
        File_Router = 1
        Exit Function
    End Function
    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' Creates a second instance of this screen and passes both forms to Open_Duplicate_Form.
        Dim FRM_NEW As New MatchDev
        Open_Duplicate_Form(Me, FRM_NEW)
    End Sub
End Class
