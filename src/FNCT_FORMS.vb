Option Strict Off
Option Explicit On
Imports System.IO
''' <summary>
''' Keeps one record of position, size, selected tab and open state per calculator id in APPFORM,
''' and moves that record between the windows and a small per-window text file. Place_Form fills a
''' window's record from its file when it opens, places the window, restores its tab and tooltip
''' state, and numbers copies of the same window through their Tag. Save_Form does the reverse at
''' close, writing the same six values in the same order. Open_Duplicate_Form and Form_Initialize
''' work as a pair through a ".tmp" file: the first asks the source window to save its data there
''' before showing the new window, and the second, run while that window loads, passes the file to
''' the form's File_Router and then deletes it. The remaining routines colour input and result
''' fields, turn Enter into Tab, step through enabled tabs, open calculators by id and place context
''' menus.
''' </summary>
Module FNCT_FORMS

    ''' <summary>
    ''' Upper bound of APPFORM, so the table has entries 0 to 150; every FORM_ id below must stay at
    ''' or under this value to be used as an index.
    ''' </summary>
    Public Const FRM_CNT As Short = 150
    ''' <summary>
    ''' One record per calculator id. Save_Form copies X, Y, W and H straight from the form's Left,
    ''' Top, Width and Height, so they share the form's units. Place_Form rounds them back into
    ''' Short values.
    ''' </summary>
    Structure FORMS_DAT
        ''' <summary>
        ''' Declared Single but assigned True and False; after conversion a True is stored as -1 and
        ''' a False as 0.
        ''' </summary>
        Dim OPEN As Single
        Dim X As Single
        Dim Y As Single
        Dim W As Single
        Dim H As Single
        ''' <summary>
        ''' Place_Form only restores a tab when this is zero or more, and only on forms that have a
        ''' control named "TB".
        ''' </summary>
        Dim TAB_IDX As Short
        Dim STYLE As Short
        Dim NAME As String
        ''' <summary>
        ''' The form's WindowState stored as a number; Save_Form writes it whatever state the window
        ''' is in.
        ''' </summary>
        Dim win_state As Short
    End Structure
    ''' <summary>
    ''' Indexed by the FORM_ ids. Save_Form only copies a window's geometry into its entry when the
    ''' id is nonzero.
    ''' </summary>
    Public APPFORM(FRM_CNT) As FORMS_DAT

    ''' <summary>
    ''' Calculator ids. They are used both as APPFORM indexes and as the selector in Open_Form, so
    ''' each must be unique and no greater than FRM_CNT. Some numbers, such as 14, are not assigned.
    ''' </summary>
    Public Const FORM_CALCPIPEFLOW As Short = 1
    Public Const FORM_CALCBLOWDOWN As Short = 2
    Public Const FORM_SETBASE As Short = 3
    Public Const FORM_CALCORIFICE As Short = 4
    Public Const FORM_CALCPFACTOR As Short = 5
    Public Const FORM_CALCHOOP As Short = 6
    Public Const FORM_CALCEXT As Short = 7
    Public Const FORM_CALCPVT As Short = 8
    Public Const FORM_CALCZ As Short = 9
    Public Const FORM_CALCPVOL As Short = 10
    Public Const FORM_CALCGP As Short = 11
    Public Const FORM_SETPRINT As Short = 12
    Public Const FORM_CALCATMOP As Short = 13
    Public Const FORM_CALCBUOYANCY As Short = 15
    Public Const FORM_CALCSTEELDESIGN As Short = 16
    Public Const FORM_CALCPLASTICDESIGN As Short = 17
    Public Const FORM_CALCTHERMAL As Short = 18
    Public Const FORM_CALCBENDSTRESS As Short = 19
    Public Const FORM_CALCPETADJ As Short = 20
    Public Const FORM_SelectData As Short = 21
    Public Const FORM_CALCREG As Short = 22
    Public Const FORM_CALCCONE As Short = 23
    Public Const FORM_CALCFITTING As Short = 24
    Public Const FORM_CALCLOSS As Short = 25
    Public Const FORM_CALCREGRLF As Short = 26
    Public Const FORM_SETCOMP As Short = 27
    Public Const FORM_SETWT As Short = 28
    Public Const FORM_CALCNOTES As Short = 29
    Public Const FORM_CALCMONITOR As Short = 30
    Public Const FORM_PREFERENCES As Short = 31
    Public Const FORM_SETPREF As Short = 32
    Public Const FORM_CALCVALVE As Short = 33
    Public Const FORM_SETSMYS As Short = 34
    Public Const FORM_CALCENERGY As Short = 35
    Public Const FORM_SETMOE As Short = 36
    Public Const FORM_CALCRELIEF As Short = 37
    Public Const FORM_CALCRLFSYS As Short = 38
    Public Const FORM_CALCHDB As Short = 39
    Public Const FORM_VIEWPROP As Short = 40
    Public Const FORM_FINDVALUE As Short = 41
    Public Const FORM_SETGOTO As Short = 42
    Public Const FORM_SETPATH As Short = 43
    Public Const FORM_SETPROP As Short = 44
    Public Const FORM_SETDECIMALS As Short = 45
    Public Const FORM_COPYRIGHT As Short = 46
    Public Const FORM_CALCREGRLF2X As Short = 47
    Public Const FORM_SETREPORT As Short = 48
    Public Const FORM_SETEXPANSION As Short = 49
    Public Const FORM_CALCSONIC As Short = 50
    Public Const FORM_CALCCOMPRESSOR As Short = 51
    Public Const FORM_CALCWELLFLOW As Short = 52
    Public Const FORM_CALCTAP As Short = 53
    Public Const FORM_CALCQSTD As Short = 54
    Public Const FORM_CALCPIPETRAN As Short = 55
    Public Const FORM_CALCMETER As Short = 56
    Public Const FORM_SETBACKMOD As Short = 57
    Public Const FORM_SETNATIVEMOD As Short = 58
    Public Const FORM_CALCSERVICE As Short = 59
    Public Const FORM_CALCPIPEFILL As Short = 60
    Public Const FORM_POP_DEV As Short = 61
    Public Const FORM_CALCPAVE As Short = 62
    Public Const FORM_CALCTAVE As Short = 63
    Public Const FORM_CALCINTERPOLATE As Short = 64
    Public Const FORM_CALCEXTRAPOLATE As Short = 65
    Public Const FORM_CALCBASE As Short = 66
    Public Const FORM_CALCPIPEPERM As Short = 67
    Public Const FORM_CALCUNITS As Short = 68
    Public Const FORM_CALCPIPEVENT As Short = 69
    Public Const FORM_CALCFLOWLIMIT As Short = 70
    Public Const FORM_CALCMETERCAL As Short = 71
    Public Const FORM_CALCPID As Short = 72
    Public Const FORM_CALCQCOMP As Short = 73
    Public Const FORM_CALCVELOCITY As Short = 74
    Public Const FORM_CALCJTT As Short = 75
    Public Const FORM_CALCPULSE As Short = 76
    Public Const FORM_CALCMAOP As Short = 77
    Public Const FORM_CALCPIPEPURGE As Short = 78
    Public Const FORM_CALCREYNOLDS As Short = 79
    Public Const FORM_APPADD As Short = 80
    Public Const FORM_APPDEL As Short = 81
    Public Const FORM_SHOWDEVICE As Short = 82
    Public Const FORM_CALCVOLUME As Short = 83
    Public Const FORM_POP_PIPE As Short = 84
    Public Const FORM_SETREGNO As Short = 85
    Public Const FORM_SHOWDEMO As Short = 86
    Public Const FORM_CALCPAREA As Short = 87
    Public Const FORM_COLUMNS As Short = 88
    Public Const FORM_POP_FITTING As Short = 89
    Public Const FORM_TABLEREG As Short = 90
    Public Const FORM_POP_GROUP As Short = 91
    Public Const FORM_CALCROTARY As Short = 92
    Public Const FORM_CALCTURBINE As Short = 93
    Public Const FORM_POP_EFV As Short = 94

    ''' <summary>
    ''' The ids continue here up to 118, still under the FRM_CNT bound of 150.
    ''' </summary>
    Public Const FORM_VIEW_PROFILE As Short = 95
    Public Const FORM_CALCLONG As Short = 96
    Public Const FORM_CALCSTATION As Short = 97
    Public Const FORM_SETOUTPUT As Short = 98
    Public Const FORM_MATCHSTA As Short = 99
    Public Const FORM_MATCHDEV As Short = 100
    Public Const FORM_CALCTHERM As Short = 101
    Public Const FORM_CALCREGRLFRLF As Short = 102
    Public Const FORM_MATCHMETER As Short = 103
    Public Const FORM_CALCULTRA As Short = 104
    Public Const FORM_CALCHEATER As Short = 105
    Public Const FORM_CALCREGCAP As Short = 106
    Public Const FORM_CALCHYDRATE As Short = 107
    Public Const FORM_CALCANODE As Short = 108
    Public Const FORM_CALCRSTRENGTH As Short = 109
    Public Const FORM_CALCWOBBE As Short = 110
    Public Const FORM_POP_ANODE As Short = 111
    Public Const FORM_CALCIMPRESSED As Short = 112
    Public Const FORM_CALCINTERCHANGE As Short = 113
    Public Const FORM_SETTRANPRINT As Short = 114
    Public Const FORM_CALCTABLE As Short = 115
    Public Const FORM_CALCLOWER As Short = 116
    Public Const FORM_CALCHDD As Short = 117
    Public Const FORM_CALCEFV As Short = 118

    Public Const FORM_T_1 As Short = 60
    Public Const FORM_T_3 As Short = 180
    Public Const FORM_T_6 As Short = 360
    Public Const SCROLL_BAR_W As Short = 345

    Public OPEN_CNT As Short, OPEN_FRM() As Short
    ''' <summary>
    ''' Style codes; 7 and 8 are not assigned, so a new code must not reuse any value already in
    ''' this list.
    ''' </summary>
    Public Const SHARE_STYLE_PIPE As Short = 1
    Public Const SHARE_STYLE_STA As Short = 2
    Public Const SHARE_STYLE_REG As Short = 3
    Public Const SHARE_STYLE_RV As Short = 4
    Public Const SHARE_STYLE_METER As Short = 5
    Public Const SHARE_STYLE_VOL As Short = 6
    Public Const SHARE_STYLE_GP As Short = 9

    ''' <summary>
    ''' Tooltip texts applied by Set_Calc and Set_Calc_Tip_. Several constants have the same
    ''' wording, so code that compares tooltip text cannot tell them apart.
    ''' </summary>
    Public Const TT_CALC As String = "Click To Indicate As Calculated Item"
    Public Const TT_CALC_METHOD As String = "Select An Item From The List"
    Public Const TT_CK_BOX As String = "Click To Select Or Unselect The Option"
    Public Const TT_COMP As String = "Double-Click An Item To Edit Or Use Command Buttons Below To Edit The List"
    Public Const TT_DATA As String = "Type A Value"
    Public Const TT_DATA_SEL As String = "Type A Value Or Click '?' To Display A Selection Screen"
    Public Const TT_DATA_LIST As String = "Type A Value Or Select An Item From The List"
    Public Const TT_DATA_PROP As String = "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection Screen"
    Public Const TT_DATA_PROP_LIST As String = "Type A Value Or Select An Item From The List" 'removed list from selection to prevent odd select greater listing due to disclaimers
    Public Const TT_LIST As String = "Select An Item From The List"
    Public Const TT_LIST_SEL As String = "Select An Item From The List Or Click '?' To Display A Selection Screen"
    Public Const TT_LIST_EQ As String = "Select An Item From The List"
    Public Const TT_UNIT As String = "Dimensional Units - Select A Unit From The List"
    Public Const TT_RESULT As String = "Calculated Value"
    Public Const TT_TAB As String = "Click To Display The Associated Data"
    Public Const TT_CMD_BASE As String = "Click To Display The Base Conditions"
    Public Const TT_CMD_CALC As String = "Click To Calculate The Results"
    Public Const TT_CMD_CANCEL As String = "Click To Exit Without Saving Changes"
    Public Const TT_CMD_CLEAR As String = "Click To Clear The Data Values"
    Public Const TT_CMD_CLOSE As String = "Click To Exit & Save Changes"
    Public Const TT_CMD_HELP As String = "Click To View Help Information For This Screen"
    Public Const TT_CMD_NOTES As String = "Click To Display The Calculation Notes"
    Public Const TT_CMD_OPEN As String = "Click To Open A Saved File"
    Public Const TT_CMD_PRINT As String = "Click To Print The Current Data & Results"
    Public Const TT_CMD_SAVE As String = "Click To Save The Current Data To A File"
    Public Const TT_CMD_COMP_ADD As String = "Click To Add An Item To The List"
    Public Const TT_CMD_COMP_CLEAR As String = "Click To Clear The List"
    Public Const TT_CMD_COMP_DEL As String = "Click To Delete The Selected Item From The List"
    Public Const TT_CMD_COMP_INSERT As String = "Click To Insert An Item To The List"
    Public Const TT_CMD_APPLY_SEL As String = "Click To Apply The Selected Value"
    Public Const TT_CMD_SEL_DEV As String = "Click To Display A Selection Screen"
    Public Const TT_CMD_SEL_PIPE As String = "Click To Display A Selection Screen"
    Public Const TT_CMD_SEL_PROP As String = "Click To Display A Selection Screen"
    Public Const TT_CMD_SHOW_DEV As String = "Click To Display The Device Data"
    Public Const TT_CMD_SHOW_PIPE As String = "Click To Display The Device Data"
    Public Const TT_CMD_SHOW_PROP As String = "Click To Display The Device Data"

    ''' <summary>
    ''' 13 is the carriage-return character code that the Enter key produces in a KeyPress event.
    ''' </summary>
    Public Const KEY_IDX_ENTER As Short = 13

    ''' <summary>
    ''' Restores a window's saved bounds and tab, or places it at the fractions X and Y of the main
    ''' window's free space, then marks it open and numbers it among copies of itself. A nonzero INI
    ''' reloads the record from its file first. A nonzero resize_ok applies the saved size as well
    ''' as the position. When PREF(10) is nonzero, all placement is skipped and only the open flag
    ''' and numbering run.
    ''' </summary>
    Sub Place_Form(ByRef FRM As Object, ByRef FRM_NO As Short, ByRef X As Single, ByRef Y As Single, ByRef INI As Short, Optional ByVal resize_ok As Short = 0)
        Dim VET_TOP As Short, VET_LEFT As Short, VET_WIDTH As Short, VET_HEIGHT As Short, ok As Short, pt As Short, pw As Integer, ph As Integer, tmp As Short, c_open As Form, INI_FILE As String, io_fnum As Short, ERR_ As Exception, VTEMP As Integer

        'restore last known location
        If PREF(PREF_IDX_IGNORE_SCREEN) = 0 Then

            'build ini file string
            If INI Then
                ' The file name is the lower-cased form name plus "_frm.ini", the same formula
                ' Save_Form uses when writing, so the two agree however the name is cased.
                INI_FILE = INI_PATH & LCase(FRM.Name) & "_frm.ini"

                'check for file
                If File_Ck(INI_FILE, 0) Then
                    ' The record is only reloaded when the file exists. Otherwise it keeps
                    ' whatever is already in memory, either from an earlier Save_Form in this
                    ' session or the zeros of a never-used entry.
                    With APPFORM(FRM_NO)
                        ' Reads six numbers in the order Save_Form writes them: X, Y, W, H,
                        ' TAB_IDX, win_state. If a read fails, the fields read so far keep their
                        ' new values, the rest keep their old ones, the exception is swallowed and
                        ' the file is still closed in Finally.
                        Try

                            'open ini file
                            io_fnum = FreeFile()
                            ' Opens the same path built into INI_FILE above.
                            FileOpen(io_fnum, INI_PATH & LCase(FRM.Name) & "_frm.ini", OpenMode.Input)

                            ' Each value passes through the Integer VTEMP before it is assigned to
                            ' the record field.
                            Input(io_fnum, VTEMP)
                            .X = VTEMP
                            Input(io_fnum, VTEMP)
                            .Y = VTEMP
                            Input(io_fnum, VTEMP)
                            .W = VTEMP
                            Input(io_fnum, VTEMP)
                            .H = VTEMP
                            Input(io_fnum, VTEMP)
                            .TAB_IDX = VTEMP
                            Input(io_fnum, VTEMP)
                            .win_state = VTEMP

                        Catch ERR_
                        Finally
                            'close ini file
                            FileClose(io_fnum)

                        End Try


                        ' The form name is recorded only when a saved file was found.
                        .NAME = FRM.name

                    End With

                End If

            End If

            ' ok chooses between restoring the saved position (1) and automatic placement (0).
            ok = 0

            'set form to last known screen position
            VET_LEFT = System.Math.Round(APPFORM(FRM_NO).X)
            VET_TOP = System.Math.Round(APPFORM(FRM_NO).Y)
            ' Both saved coordinates must be nonzero. A window saved with Left 0 or Top 0, or an
            ' entry never filled, counts as having no saved position and is placed automatically.
            ' For example, X=0 and Y=200 gives automatic placement.
            If VET_LEFT <> 0 And VET_TOP <> 0 Then

                ' With PREF(0) zero, the saved point must lie within the primary screen's size,
                ' bounds included, or it is rejected. For example, Left 2500 on a 1920-wide
                ' screen, or any negative value, falls back to automatic placement. With PREF(0)
                ' nonzero, any nonzero position is accepted.
                If PREF(PREF_IDX_EXT_DISPLAY) = 0 Then
                    Select Case VET_LEFT
                        Case 0 To System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width

                            Select Case VET_TOP
                                Case 0 To System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height

                                    ok = 1

                            End Select

                    End Select
                Else
                    ok = 1
                End If

            End If

            If ok Then

                'resize calculators to last known settings
                If resize_ok Then
                    'use saved dimensions
                    VET_WIDTH = System.Math.Round(APPFORM(FRM_NO).W)
                    VET_HEIGHT = System.Math.Round(APPFORM(FRM_NO).H)
                Else
                    'use form dimensions
                    VET_WIDTH = FRM.Width
                    VET_HEIGHT = FRM.Height
                End If

                ' Applies location and size in a single call, so the window is not moved and
                ' resized in separate steps.
                FRM.SetBounds(VET_LEFT, VET_TOP, VET_WIDTH, VET_HEIGHT)

            Else
                'place new form automatically
                If Y > 0 Then

                    ' Only runs when Y is above zero; a Y of zero leaves Top as it is. ph is the
                    ' main window's height less its title, menu and twice the border and 3D sizes.
                    ' pw is the spare height times Y, rounded into an Integer. Example: height 800
                    ' with 100 of deductions gives ph 700; a form 300 high with Y 0.5 gives pw
                    ' 200. A form as tall as ph or taller gets 0.
                    ph = LantaNia.Height - WIN_TITLE - WIN_MENU - (WIN_3D_Y + WIN_BWIDTH_Y) * 2
                    If FRM.Height < ph Then
                        pw = (ph - FRM.Height) * Y
                    Else
                        pw = 0
                    End If
                    ' An MDI child's Top is relative to the parent's client area, so the offset
                    ' alone is used. A top-level form needs screen coordinates, so the main
                    ' window's Top and its title, menu and border sizes are added.
                    If FRM.MdiParent IsNot Nothing Then
                        FRM.Top = pw
                    Else
                        FRM.Top = LantaNia.Top + pw + WIN_TITLE + WIN_MENU + WIN_BWIDTH_Y + WIN_3D_Y
                    End If

                End If

                If X > 0 Then

                    ' ph is reused for the width: the main window's width less twice the 3D and
                    ' border widths. Example: width 1000 with 20 deducted gives 980; a form 480
                    ' wide with X 0.25 gives pw 125. An X of zero leaves Left unchanged.
                    ph = LantaNia.Width - (WIN_3D_X + WIN_BWIDTH_X) * 2

                    If FRM.Width < ph Then
                        pw = (ph - FRM.Width) * X
                    Else
                        pw = 0
                    End If
                    ' The same MDI rule as for Top: a child uses the offset alone, a top-level
                    ' form adds the main window's Left and border widths.
                    If FRM.MdiParent IsNot Nothing Then
                        FRM.Left = pw
                    Else
                        FRM.Left = LantaNia.Left + pw + WIN_BWIDTH_X + WIN_3D_X
                    End If
                End If

            End If

            ' The tab is restored on both the restored and the automatic paths. An entry never
            ' filled has TAB_IDX 0, so it selects the first tab.
            With APPFORM(FRM_NO)

                If .TAB_IDX >= 0 Then
                    Try
                        ' Controls.ContainsKey matches on the control's Name. Any error while
                        ' setting the index, such as an index past the last tab, is ignored by the
                        ' Catch.
                        If FRM.controls.containskey("TB") Then

                            FRM.TB.SelectedIndex = .TAB_IDX
                        End If

                    Catch ERR_
                        'do nothing no tab to reset
                    End Try


                End If

            End With

            ' Precondition: the form must expose a TT member. The call is late-bound and sits
            ' outside any Try, so a form without TT makes Place_Form fail here.
            If PREF(PREF_IDX_SHOW_TT) Then
                FRM.TT.ACTIVE = True
            Else
                FRM.TT.ACTIVE = False
            End If

        End If

        ' Set even when PREF(10) skipped the placement, so every placed form is marked open.
        APPFORM(FRM_NO).OPEN = True

        'build form count
        tmp = 0
        pt = 0

        ' Counts open forms with this form's Name and finds the highest numeric Tag among them.
        ' With two matching windows whose highest Tag is 1, the title gains " (1)" and this form's
        ' Tag becomes "2". A single match gets Tag "1" and keeps its title.
        For Each c_open In Application.OpenForms
            If c_open.Name = FRM.NAME Then
                tmp += 1

                ' Val of a Tag that is Nothing, empty or not a number gives 0, so untagged windows
                ' never raise pt.
                If Val(c_open.Tag) > pt Then
                    pt = Val(c_open.Tag)
                End If

            End If
        Next

        If tmp > 1 Then
            ' An empty format string gives the plain number text, so the suffix reads like " (1)".
            FRM.Text = FRM.Text & " (" & Format(pt, "") & ")"
            FRM.Tag = Format(pt + 1, "")
        Else
            FRM.Tag = "1"
        End If

    End Sub

    '******************************************************************************
    ' SEGMENT: FNCT_FORMS
    ' FUNCTION: SAVE_FORM
    ' PURPOSE:
    '     USED TO SAVE THE FORM POSITION INTO THE FORM'S .INI FILE
    '******************************************************************************

    Sub Save_Form(ByRef frm As Form, ByRef FRM_NO As Short, ByRef TABNO As Short, ByRef INI As Short)

        Dim io_fnum As Short, selected_tab As Short

        ' Geometry and tab are copied only for a nonzero id and only in the Normal state. A
        ' minimized or maximized window therefore keeps its last normal bounds for the next
        ' restore, while win_state is recorded in any state.
        With APPFORM(FRM_NO)

            If FRM_NO Then
                Select Case frm.WindowState
                    Case FormWindowState.Normal
                        .X = frm.Left
                        .Y = frm.Top
                        .W = frm.Width
                        .H = frm.Height
                        .TAB_IDX = TABNO
                End Select
                .win_state = frm.WindowState
            End If

        End With

        ' Marked closed even for id 0, where no geometry was copied.
        APPFORM(FRM_NO).OPEN = False

        'clear the active data pointers from Share
        Clear_Share(APPFORM(FRM_NO).STYLE)

        'save parameters
        If INI Then

            ' Writes the six values in the exact order Place_Form reads them, so adding or
            ' reordering a field means changing both routines. Output mode replaces any previous
            ' file. Write errors are ignored, and the file is closed in Finally.
            Try

                'open ini file
                io_fnum = FreeFile()
                ' Same file name formula as Place_Form.
                FileOpen(io_fnum, INI_PATH & LCase(frm.name) & "_frm.ini", OpenMode.Output)

                With APPFORM(FRM_NO)
                    PrintLine(io_fnum, .X)
                    PrintLine(io_fnum, .Y)
                    PrintLine(io_fnum, .W)
                    PrintLine(io_fnum, .H)
                    PrintLine(io_fnum, .TAB_IDX)
                    PrintLine(io_fnum, .win_state)

                End With

            Catch ERR_ As Exception
                'do nothing
            Finally
                'close ini file
                FileClose(io_fnum)
            End Try

        End If
        ' frm is ByRef, so this clears the caller's variable. The form object itself is not closed
        ' here.
        frm = Nothing

        'clear active form
        SHARED_FORM = Nothing
        ' -1 lies outside the 0 to 150 index range, so it cannot match any calculator id.
        SHARED_FORMNO = -1

    End Sub

    ''' <summary>
    ''' Centres a window on FRM2 by fractions of its own size and marks its id open. It does not
    ''' read the saved file or number copies. Example with Y 0.5: FRM2 Top 100 and Height 600, form
    ''' Height 200, gives Top 100+300-100 = 300, so the two vertical centres line up.
    ''' </summary>
    Sub Place_Form_Fixed(ByRef frm As Form, ByRef FRM_NO As Short, ByRef X As Single, ByRef Y As Single, ByRef FRM2 As Form)

        APPFORM(FRM_NO).OPEN = True

        With frm
            .Top = FRM2.Top + (FRM2.Height / 2 - .Height * Y)
            .Left = FRM2.Left + (FRM2.Width / 2 - .Width * X)
        End With

    End Sub

    '******************************************************************************
    ' SEGMENT: FNCT_FORMS
    ' FUNCTION: SET_CALC
    ' PURPOSE:
    '     USED TO SET CALCULATED VALUES IN THE CALCULATOR TEXT BOX....
    '         THIS IS USED AS A BINARY SWITCH TO INDICATE CALCULATED VALUES...
    '******************************************************************************

    Sub Set_Calc(ByRef DAT As Object, ByRef STYLE As Short, ByRef LST_OK As Short, ByRef TT As ToolTip)
        ' STYLE 0 styles the field for input and STYLE 1 for a result; any other STYLE changes
        ' nothing. For input, LST_OK picks the tooltip. For a result, LST_OK 0 makes the field
        ' read-only.
        Dim CUR_STR As String

        ' A control without a ReadOnly property, such as a combo box, fails that one line; Resume
        ' Next skips it and styling continues.
        On Error Resume Next

        'SELECT CASE THE CALCULATION STATUS OF THE TEXT BOX...
        Select Case STYLE
            Case 0      'WRITTEN FOR INPUT VALUES

                With DAT

                    'PURPOSE:
                    'THIS SETS THE COLOR OF THE TEXT BOX TO INDICATE THE VARIABLE
                    'IS BEING ENTERED BY THE USER....

                    .BackColor = Set_VB_Color(WINDOW_BACKGROUND)
                    .ForeColor = Set_VB_Color(WINDOW_TEXT)
                    .READONLY = False                       ' SET THE CONTROLS STYLE...

                    'LST_OK IS 1 IF DATA CAN BE EITHER ENTERED OR SELECTED....
                    'LST_OK IS 0 IF DATA IS JUST ENTERED, WITH NO SELECTION....

                    Select Case LST_OK
                        ' Beyond the 0 and 1 described above, 2 gives the units tip, 3 the
                        ' selection-screen tip and 4 the property tip; any other value gets the
                        ' plain data tip.
                        Case 1
                            TT.SetToolTip(DAT, TT_DATA_LIST)
                        Case 2
                            TT.SetToolTip(DAT, TT_UNIT)
                        Case 3
                            TT.SetToolTip(DAT, TT_DATA_SEL)
                        Case 4
                            TT.SetToolTip(DAT, TT_DATA_PROP)
                        Case Else
                            TT.SetToolTip(DAT, TT_DATA)
                    End Select

                    CUR_STR = .Text         'SAVE A TEMP STRING TO CONTAIN THE CURRENT ENTRY...
                    .TabStop = True         'TURN ON THE TABSTOP ON THE CONTROL SINCE THIS IS USED
                    'FOR DATA ENTRY
                    .Text = CUR_STR         'SET THE CONTROLS TEXT NOW

                End With

            ' The result style sets no ForeColor, so the text colour stays as the input style or
            ' the designer left it.
            Case 1      'WRITTEN FOR SYSTEM CALCULATED VALUES


                With DAT

                    'PURPOSE:
                    'THIS SETS THE COLOR OF THE TEXT BOX TO INDICATE THE VARIABLE
                    'IS BEING CALCULATED AND IS A SYSTEM GENERATED VARIABLE...

                    .BackColor = Set_VB_Color(CALC_COLOR)
                    'SET THE CONTROLS STYLE...

                    If LST_OK = 0 Then         'IF ONLY CALCULATED VALUES CAN BE ENTERED...
                        ' When LST_OK is nonzero, ReadOnly is not touched, so a field switched
                        ' here from input stays editable.
                        .READONLY = True       'SET THE RESULTS TO READ ONLY
                    End If

                    TT.SetToolTip(DAT, TT_RESULT)

                    CUR_STR = .Text         'SAVE A TEMP STRING TO CONTAIN THE CURRENT ENTRY...
                    .TabStop = False        'TURN OFF THE TABSTOP ON THE CONTROL SINCE THIS IS USED
                    'FOR DATA DISPLAY
                    .Text = CUR_STR         'SET THE CONTROLS TEXT NOW

                End With
        End Select

        ' Ends the Resume Next region, so later errors in the caller are no longer skipped.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Selects the whole entry from the start when a field gets focus, so typing replaces it. Any
    ''' text up to 32000 characters is selected in full.
    ''' </summary>
    Sub Form_Got_Focus(ByVal CTRL As Object)

        CTRL.SelectionStart = 0
        CTRL.SelectionLength = 32000

    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab keystroke so focus moves to the next tab stop. Handled stops the
    ''' carriage return from reaching the control. Returns 13 for Enter and 0 for any other key.
    ''' </summary>
    Function Key_Press(ByVal CTRL As Object, ByVal eventArgs As KeyPressEventArgs) As Short

        'DESCRIPTION:
        'Key press event handling code used by "most" calculators
        'ENTER - moves to the next tab stop

        Dim KeyAscii As Short
        Dim key_idx As Short

        KeyAscii = Asc(eventArgs.KeyChar)
        key_idx = 0

        eventArgs.KeyChar = Chr(KeyAscii)

        'key is enter
        If KeyAscii = KEY_IDX_ENTER Then
            key_idx = KeyAscii
            FNCT_APP.Send_Key("{TAB}")
            eventArgs.Handled = True

        End If

        Key_Press = key_idx

    End Function

    ''' <summary>
    ''' New Font(prototype, style) keeps the family and size but replaces the whole style, so any
    ''' bold or italic on the label is dropped. Values other than 0 and 1 leave the font as it is.
    ''' </summary>
    Sub Set_Font_Underline(ByVal ITEM_LBL As System.Windows.Forms.Label, ByVal UNDER_STYLE As Short)

        ' Change the font of the label if it is underlined.
        Select Case UNDER_STYLE
            Case 0
                ITEM_LBL.Font = New Font(ITEM_LBL.Font, FontStyle.Regular)
            Case 1
                ITEM_LBL.Font = New Font(ITEM_LBL.Font, FontStyle.Underline)
        End Select

    End Sub

    ''' <summary>
    ''' Closes every open form except the one named "LantaNia". The forms are first copied into an
    ''' array because closing them while looping over Application.OpenForms would change that
    ''' collection during enumeration. The array has Count+1 slots and is filled from slot 1.
    ''' </summary>
    Sub Close_All()
        Dim femppt As Short
        Dim frm() As System.Windows.Forms.Form, c_frm As System.Windows.Forms.Form
        ReDim frm(Windows.Forms.Application.OpenForms.Count)
        femppt = 0
        For Each c_frm In Application.OpenForms
            Select Case c_frm.Name
                Case "LantaNia"
                Case Else
                    femppt += 1
                    frm(femppt) = c_frm
            End Select
        Next

        For i As Short = 1 To femppt
            frm(i).Close()
        Next

        frm = Nothing
    End Sub

    ''' <summary>
    ''' Measures text by giving the shared CMND.TLBL label the requested font size, with its family
    ''' and style kept, then reading its Width. Each call leaves that label with the new font and
    ''' text. The result is only the text's width while the label sizes itself to its contents.
    ''' </summary>
    Function Get_Text_Width(ByVal STR_VAL As String, ByVal FONT_SIZE As Single) As System.Int64

        CMND.TLBL.Font = New Font(CMND.TLBL.Font.FontFamily, FONT_SIZE, CMND.TLBL.Font.Style)
        CMND.TLBL.Text = STR_VAL
        Get_Text_Width = CMND.TLBL.Width
    End Function

    ''' <summary>
    ''' Like Key_Press, Enter becomes a Tab and is marked handled. Unlike Key_Press, any other key
    ''' calls the form's Clear_Form when CLEAR is True, and the return value is the character code
    ''' for every key, not 0. Enter never triggers the clear.
    ''' </summary>
    Function Form_Key_Press_Clear(ByRef GC_FORM As Object, ByVal eventargs As KeyPressEventArgs, Optional ByVal CLEAR As Boolean = False) As Short
        Dim KeyAscii As Short

        KeyAscii = Asc(eventargs.KeyChar)
        If KeyAscii = 13 Then 'enter key
            FNCT_APP.Send_Key("{TAB}")
            eventargs.Handled = True
        Else
            If CLEAR Then 'clear
                GC_FORM.Clear_Form()
            End If
        End If

        Form_Key_Press_Clear = KeyAscii
    End Function

    'DESCRIPTION:
    'Sets the calculation tooltip
    Sub Set_Calc_Tip_(ByRef LBL As System.Windows.Forms.Control, ByRef STYLE As Short, ByRef TT As System.Windows.Forms.ToolTip)
        ' Chooses a tooltip for a label from STYLE: 0 gives the calculated-item prompt, 1 gives
        ' the result text, and any other value assigns empty tip text.
        Dim tip_str As String

        tip_str = ""
        Select Case STYLE
            Case 0      'WRITTEN FOR INPUT VALUES
                tip_str = TT_CALC
            Case 1      'WRITTEN FOR SYSTEM CALCULATED VALUES
                tip_str = TT_RESULT
        End Select

        TT.SetToolTip(LBL, tip_str)
    End Sub

    ''' <summary>
    ''' Opens a calculator by id by calling the main window's menu handler with a Nothing sender.
    ''' Ids with no case here, such as the settings and selection ids, do nothing.
    ''' </summary>
    Sub Open_Form(ByRef IDX As Short)

        Select Case IDX

            Case FORM_CALCGP               'GAS PROPERTIES
                LantaNia.mnu_gp_prop_Click(Nothing, New System.EventArgs())
            Case FORM_CALCTHERM            'PROPERTY
                LantaNia.mnu_gp_thermo_Click(Nothing, New System.EventArgs())
            Case FORM_CALCZ                'Z FACTOR
                LantaNia.mnu_gp_zfactor_Click(Nothing, New System.EventArgs())
            Case FORM_CALCSONIC            'SPEED OF SOUND
                LantaNia.mnu_gp_sos_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPVT              'PVT FACTOR
                LantaNia.mnu_gp_pvt_Click(Nothing, New System.EventArgs())
            Case FORM_CALCATMOP            'ATM PRESSURE
                LantaNia.Mnu_gp_patm_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPAVE             'AVERAGE PIPELINE PRESSURE
                LantaNia.mnu_gp_pave_Click(Nothing, New System.EventArgs())
            Case FORM_CALCTAVE             'AVERAGE PIPELINE TEMP
                LantaNia.Mnu_gp_tave_Click(Nothing, New System.EventArgs())
            Case FORM_CALCJTT             'JOULE-THOMSON COEFF
                LantaNia.mnu_gp_jt_Click(Nothing, New System.EventArgs())

            ' FORM_SETBASE matches this case but runs nothing; the hydrate line below belongs to
            ' the next case.
            Case FORM_SETBASE
            Case FORM_CALCHYDRATE           'VAPOR PRESSURE OF WATER OVER HYDRATES
                LantaNia.mnu_gp_hydrate_Click(Nothing, New System.EventArgs())

            Case FORM_CALCPFACTOR          'PRESSURE FACTOR
                LantaNia.mnu_meter_fpf_Click(Nothing, New System.EventArgs())
            Case FORM_CALCQSTD
                LantaNia.mnu_meter_qstd_Click(Nothing, New System.EventArgs())
            Case FORM_CALCBASE            'BASE CONDITIONS
                LantaNia.mnu_meter_qbase_Click(Nothing, New System.EventArgs())
            Case FORM_CALCQCOMP
                LantaNia.mnu_meter_qcompare_Click(Nothing, New System.EventArgs())
            Case FORM_CALCORIFICE          'ORIFICE FLOW
                LantaNia.mnu_meter_orifice_Click(Nothing, New System.EventArgs())
            Case FORM_CALCMETER                     'DIA
                LantaNia.mnu_meter_dia_Click(Nothing, New System.EventArgs())
            Case FORM_CALCROTARY               'ROTARY
                LantaNia.mnu_meter_rotary_Click(Nothing, New System.EventArgs())
            Case FORM_CALCTURBINE         'TURBINE
                LantaNia.mnu_meter_turbine_Click(Nothing, New System.EventArgs())
            Case FORM_CALCULTRA              'SONIC VELOCITY METER
                LantaNia.mnu_meter_sos_Click(Nothing, New System.EventArgs())
            Case FORM_CALCCONE                  'V-CONE METER
                LantaNia.mnu_meter_cone_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPULSE                 'CORIO
                LantaNia.mnu_meter_pulse_Click(Nothing, New System.EventArgs())
            Case FORM_MATCHMETER
                LantaNia.mnu_meter_match_Click(Nothing, New System.EventArgs())
            Case FORM_CALCFLOWLIMIT
                LantaNia.mnu_meter_flowlimit_Click(Nothing, New System.EventArgs())

            Case FORM_CALCPIPEFLOW         'PIPELINE FLOW
                LantaNia.mnu_pipe_flow_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPIPETRAN         'PIPELINE TRANSFER
                LantaNia.mnu_pipe_tran_Click(Nothing, New System.EventArgs())
            Case FORM_CALCSERVICE           'GAS SERVICE LINE
                LantaNia.mnu_pipe_service_Click(Nothing, New System.EventArgs())
            Case FORM_CALCBLOWDOWN         'BLOW DOWN
                LantaNia.mnu_pipe_blowdown_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPVOL               'PIPE VOLUME
                LantaNia.mnu_pipe_volume_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPIPEFILL
                LantaNia.mnu_pipe_fill_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPIPEVENT
                LantaNia.mnu_pipe_vent_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPIPEPURGE
                LantaNia.mnu_pipe_purge_Click(Nothing, New System.EventArgs())
            Case FORM_CALCSTEELDESIGN       'STEEL DESIGN
                LantaNia.mnu_pipe_sdesign_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPLASTICDESIGN     'PLASTIC DESIGN
                LantaNia.mnu_pipe_pdesign_Click(Nothing, New System.EventArgs())
            Case FORM_CALCMAOP              'MAOP UPRATE TEST
                LantaNia.mnu_pipe_maop_Click(Nothing, New System.EventArgs())
            Case FORM_CALCBENDSTRESS        'BENDING STRESS
                LantaNia.mnu_pipe_bending_Click(Nothing, New System.EventArgs())
            Case FORM_CALCHOOP             'HOOP STRESS
                LantaNia.mnu_pipe_hoop_Click(Nothing, New System.EventArgs())
            Case FORM_CALCEXT            'EXTERNAL LOADS
                LantaNia.mnu_pipe_external_Click(Nothing, New System.EventArgs())
            Case FORM_CALCBUOYANCY          'BUOYANCY
                LantaNia.mnu_pipe_buoy_Click(Nothing, New System.EventArgs())
            Case FORM_CALCTHERMAL        'THERMAL EXPANSION
                LantaNia.mnu_pipe_thermal_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPIPEPERM           'PERMEABILITY
                LantaNia.mnu_pipe_perm_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPID             'PIPELINE DELAY
                LantaNia.mnu_pipe_pid_Click(Nothing, New System.EventArgs())
            Case FORM_CALCPAREA             'VOLUME COMPARISON
                LantaNia.mnu_pipe_parea_Click(Nothing, New System.EventArgs())
            Case FORM_CALCLONG
                LantaNia.mnu_pipe_totalstress_Click(Nothing, New System.EventArgs())
            Case FORM_CALCLOWER
                LantaNia.mnu_pipe_lower_Click(Nothing, New System.EventArgs())
            Case FORM_CALCHDD
                LantaNia.mnu_pipe_hdd_Click(Nothing, New System.EventArgs())
            Case FORM_CALCREG           'REGULATOR
                LantaNia.mnu_vf_reg_Click(Nothing, New System.EventArgs())
            Case FORM_CALCMONITOR
                LantaNia.mnu_vf_regmon_Click(Nothing, New System.EventArgs())
            Case FORM_CALCREGRLF       'REGRLF
                LantaNia.mnu_vf_regrlf_Click(Nothing, New System.EventArgs())
            Case FORM_CALCREGRLF2X       'REGRLF
                LantaNia.mnu_vf_regrlf2_Click(Nothing, New System.EventArgs())
            Case FORM_CALCFITTING       'FITTING
                LantaNia.mnu_vf_fitting_Click(Nothing, New System.EventArgs())
            Case FORM_CALCVALVE         'VALVE
                LantaNia.mnu_vf_valve_Click(Nothing, New System.EventArgs())
            Case FORM_CALCRELIEF        'RELIEF VALVE
                LantaNia.mnu_vf_rlfvlv_Click(Nothing, New System.EventArgs())
            Case FORM_CALCRLFSYS       'RELEIF SYSTEM
                LantaNia.mnu_vf_rlfvlvsys_Click(Nothing, New System.EventArgs())
            Case FORM_CALCEFV
                LantaNia.mnu_vf_efv_Click(Nothing, New System.EventArgs())
            Case FORM_CALCSTATION
                LantaNia.mnu_vf_calcsta_Click(Nothing, New System.EventArgs())
            Case FORM_MATCHSTA
                LantaNia.mnu_vf_matchsta_Click(Nothing, New System.EventArgs())
            Case FORM_MATCHDEV
                LantaNia.mnu_vf_matchdev_Click(Nothing, New System.EventArgs())

            Case FORM_CALCLOSS           'LOSS FLOW
                LantaNia.mnu_misc_loss_Click(Nothing, New System.EventArgs())
            Case FORM_CALCCOMPRESSOR        'COMPRESSOR
                LantaNia.mnu_misc_comp_Click(Nothing, New System.EventArgs())
            Case FORM_CALCWELLFLOW
                LantaNia.mnu_misc_well_Click(Nothing, New System.EventArgs())
            Case FORM_CALCTAP
                LantaNia.mnu_misc_tap_Click(Nothing, New System.EventArgs())
            Case FORM_CALCVELOCITY           'VELOCITY
                LantaNia.mnu_misc_velocity_Click(Nothing, New System.EventArgs())
            Case FORM_CALCREYNOLDS           'REYNOLDS NUMBER
                LantaNia.mnu_misc_reynolds_Click(Nothing, New System.EventArgs())
            Case FORM_CALCHEATER        'HEATER
                LantaNia.mnu_misc_heater_Click(Nothing, New System.EventArgs())
            Case FORM_CALCVOLUME        'VOLUME DMTR
                LantaNia.mnu_misc_volume_Click(Nothing, New System.EventArgs())
            Case FORM_CALCANODE                  'anode
                LantaNia.mnu_misc_anode_Click(Nothing, New System.EventArgs())
            Case FORM_CALCRSTRENGTH             'REMAIN STRENGTH
                LantaNia.mnu_misc_rstrength_Click(Nothing, New System.EventArgs())
            Case FORM_CALCIMPRESSED
                LantaNia.mnu_misc_impressed_Click(Nothing, New System.EventArgs())
            Case FORM_CALCWOBBE
                LantaNia.mnu_misc_wobbe_Click(Nothing, New System.EventArgs())
            Case FORM_CALCINTERCHANGE
                LantaNia.mnu_misc_interchange_Click(Nothing, New System.EventArgs())

            Case FORM_CALCUNITS            'UNITS CONVERSION
                LantaNia.mnu_util_units_Click(Nothing, New System.EventArgs())
            Case FORM_CALCENERGY          'ENERGY CONVERSION
                LantaNia.mnu_util_energy_Click(Nothing, New System.EventArgs())
            Case FORM_CALCINTERPOLATE       'INTERPOLATE FORM
                LantaNia.mnu_util_interpolate_Click(Nothing, New System.EventArgs())
            Case FORM_CALCEXTRAPOLATE          'EXTRAPOLATE FORM
                LantaNia.mnu_util_extrapolate_Click(Nothing, New System.EventArgs())

        End Select

    End Sub

    ''' <summary>
    ''' Opens the menu at 30% of the sender's width and height, measured from its client origin.
    ''' PointToScreen on the sender's own Left and Top, minus those values, gives that origin in
    ''' screen coordinates. Example: Left 10, Top 20, origin at screen (300,200), size 100x40 gives
    ''' (330,212). If the menu would pass the right edge of that point's monitor, the direction
    ''' number changes from 7 to 4.
    ''' </summary>
    Sub Show_Context_Menu_(ByVal context_menu As System.Windows.Forms.ContextMenuStrip, ByVal sender As Object)
        Dim location_point As System.Drawing.Point
        Dim screendirection As Short
        Dim screenpoint As System.Drawing.Rectangle
        Dim currentlocation As System.Drawing.Point
        Dim screenrightedge As Integer
        location_point = sender.pointtoscreen(New Point(sender.left, sender.top))
        currentlocation = location_point
        'relocate
        currentlocation.X = currentlocation.X - sender.left + sender.width * 0.3
        currentlocation.Y = currentlocation.Y - sender.top + sender.height * 0.3
        screendirection = 7
        'move to the next monitor if the context menu is going to be bigger than the screen
        screenpoint = Screen.GetBounds(currentlocation)
        ' The point's offset within its monitor plus the menu's width. Example: a 1920-wide
        ' screen, X 1800 and a menu 200 wide give 2000, which is over 1920, so the menu is opened
        ' in the other direction.
        screenrightedge = currentlocation.X - screenpoint.X + context_menu.Width
        If screenrightedge > screenpoint.Width Then
            'reposition to the left
            screendirection = 4
        End If
        context_menu.Show(currentlocation, screendirection)
    End Sub
    ''' <summary>
    ''' Same steps and results as Show_Context_Menu_; a change to one should be made to both so the
    ''' two entry points keep behaving alike.
    ''' </summary>
    Sub Show_Context_Menu(ByVal context_menu As System.Windows.Forms.ContextMenuStrip, ByVal sender As Object)
        Dim location_point As System.Drawing.Point
        Dim screendirection As Short
        Dim screenpoint As System.Drawing.Rectangle
        Dim currentlocation As System.Drawing.Point
        Dim screenrightedge As Integer
        location_point = sender.pointtoscreen(New Point(sender.left, sender.top))
        currentlocation = location_point
        'relocate
        currentlocation.X = currentlocation.X - sender.left + sender.width * 0.3
        currentlocation.Y = currentlocation.Y - sender.top + sender.height * 0.3
        screendirection = 7
        'move to the next monitor if the context menu is going to be bigger than the screen
        screenpoint = Screen.GetBounds(currentlocation)
        screenrightedge = currentlocation.X - screenpoint.X + context_menu.Width
        If screenrightedge > screenpoint.Width Then
            'reposition to the left
            screendirection = 4
        End If
        context_menu.Show(currentlocation, screendirection)
    End Sub
    '******************************************************************************
    ' SEGMENT: FNCT_FORMS
    ' FUNCTION: OPEN_DUPLICATE_FORM
    ' PURPOSE:
    '      DUPLICATES THE WINDOW DATA INTO A NEW WINDOW
    '
    ' NARRATIVE:
    ' This code will save the screen data for the active window into a
    ' temp .INI file.  Then create a new window of the form_2 and load the
    ' values from the .INI file for form_2.
    '******************************************************************************
    Sub Open_Duplicate_Form(ByVal form_1 As Object, ByVal form_2 As Object)

        'save the data from the current window into a temp ini file
        form_1.Save_Data(INI_PATH & form_1.Name & ".tmp")

        'show the new window
        form_2.Show()            'and show... this will fire the Form_Load sub for the new
        '  calculator form

        'Generic form location code
        form_2.Top = form_1.Top + WIN_TITLE
        ' Order matters. The data file is written before Show because Show runs the new form's
        ' load, which reads and deletes the form name plus ".tmp" through Form_Initialize. Both
        ' names come from the form Name without lower-casing, so two windows of one class meet on
        ' the same file. The copy is then offset down and right by WIN_TITLE from the original.
        form_2.Left = form_1.Left + WIN_TITLE

    End Sub

    '******************************************************************************
    ' SEGMENT: FNCT_FORMS
    ' FUNCTION: FORM_INITIALIZE_REV1
    ' PURPOSE:  INITAL FORM LOAD SETTINGS
    '      LOADS THE CALCULATOR DATA FROM A TEMPORARY DUPLICATE FILE IF ONE
    '       EXISTS, OTHERWISE FROM THE CALCULATOR'S .INI FILE.
    '******************************************************************************
    Sub Form_Initialize_rev1(ByVal calc_form As Object, ByVal calc_verno As String, ByRef frm_ini_path As String)

        ' A temporary duplicate file wins. It is passed by full path with the caller's calc_verno,
        ' then deleted so the next window of that calculator loads its normal data. Otherwise
        ' Get_INI supplies a version and File_Router gets the bare name. A negative flag shows an
        ' error box. In this variant frm_ini_path always ends as Get_Path(a_calc) plus "\", and no
        ' flag is returned.
        Dim a_calc As String, ini_VERSION As String, find_flag As Short

        find_flag = 0
        a_calc = calc_form.NAME
        frm_ini_path = INI_PATH

        'Open form control file
        If File.Exists(frm_ini_path & a_calc & ".tmp") Then
            find_flag = calc_form.File_Router(frm_ini_path & a_calc & ".tmp", calc_verno)

            ' The delete runs only after File_Router returns; an exception from File_Router
            ' propagates and leaves the file in place.
            File.Delete(frm_ini_path & a_calc & ".tmp")

        Else


            ini_VERSION = Get_INI(a_calc)

            'open INIT file, and get calculator version number
            find_flag = calc_form.File_Router(a_calc, ini_VERSION)
        End If

        If find_flag < 0 Then
            MsgBox("Unsupported Or Missing Initialization File - Check Path Settings.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
        End If

        frm_ini_path = Get_Path(a_calc) & "\"

    End Sub




    '******************************************************************************
    ' SEGMENT: FNCT_FORMS
    ' FUNCTION: FORM_INITIALIZE
    ' PURPOSE:
    '      LOADS THE CALCULATOR DATA FROM A TEMPORARY DUPLICATE FILE IF ONE
    '       EXISTS, OTHERWISE FROM THE CALCULATOR'S .INI FILE, AND RETURNS
    '       THE RESULT FLAG.
    '******************************************************************************
    Function Form_Initialize(ByVal calc_form As Object, ByVal calc_verno As String, ByRef frm_ini_path As String) As Short

        ' Same loading steps as Form_Initialize_rev1, but returns find_flag. frm_ini_path stays
        ' INI_PATH when a ".tmp" file was used and becomes Get_Path plus "\" only on the normal
        ' path.
        Dim a_calc As String, ini_VERSION As String, find_flag As Short

        find_flag = 0
        a_calc = calc_form.NAME
        frm_ini_path = INI_PATH

        'Open form control file
        If File.Exists(frm_ini_path & a_calc & ".tmp") Then
            find_flag = calc_form.File_Router(frm_ini_path & a_calc & ".tmp", calc_verno)

            File.Delete(frm_ini_path & a_calc & ".tmp")

        Else


            ini_VERSION = Get_INI(a_calc)

            'open INIT file, and get calculator version number
            find_flag = calc_form.File_Router(a_calc, ini_VERSION)

            frm_ini_path = Get_Path(a_calc) & "\"
        End If

        If find_flag < 0 Then
            MsgBox("Unsupported Or Missing Initialization File - Check Path Settings.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "LantaNia Error...")
        End If

        ' Callers get the File_Router flag; a negative value has already been reported to the user
        ' above.
        Form_Initialize = find_flag

    End Function

    ''' <summary>
    ''' Selects the nearest enabled tab before the current one, wrapping to search from the last tab
    ''' down. Example: 4 tabs on tab 0 gives c_idx -1, so the first loop does nothing and the second
    ''' selects tab 3 if it is enabled. If the current tab is the only enabled one, the wrap selects
    ''' it again. If no tab is enabled, tab_n stays -1.
    ''' </summary>
    Sub Tab_Back(ByVal tb As Object)
        Dim n As Short, tab_n As Short = -1, c_idx As Short
        c_idx = tb.SelectedIndex - 1

        For n = c_idx To 0 Step -1
            If tb.tabpages(n).enabled Then
                tab_n = n
                Exit For
            End If
        Next

        If tab_n = -1 Then
            For n = tb.tabcount - 1 To 0 Step -1
                If tb.tabpages(n).enabled Then
                    tab_n = n
                    Exit For
                End If
            Next
        End If
        tb.SelectedIndex = tab_n

    End Sub

    ''' <summary>
    ''' Mirrors Tab_Back going forward. From the last tab, the first loop finds nothing and the
    ''' search restarts at tab 0. Example: 3 tabs on tab 0 with tab 1 disabled selects tab 2. With
    ''' no tab enabled, SelectedIndex is set to -1.
    ''' </summary>
    Sub Tab_Next(ByVal TB As Object)
        Dim n As Short, tab_n As Short = -1, c_idx As Short
        c_idx = TB.SelectedIndex + 1
        For n = c_idx To TB.tabcount - 1
            If TB.tabpages(n).enabled Then
                tab_n = n
                Exit For
            End If
        Next

        If tab_n = -1 Then
            For n = 0 To TB.tabcount - 1
                If TB.tabpages(n).enabled Then
                    tab_n = n
                    Exit For
                End If
            Next
        End If
        TB.SelectedIndex = tab_n

    End Sub

End Module
