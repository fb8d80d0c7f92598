Option Strict Off
Option Explicit On

''' <summary>
''' Form that solves the thin-wall relation S = P·D/(2T) for one unknown among diameter, wall
''' thickness, pressure and hoop stress, then ties hoop stress to SMYS and shows the longitudinal
''' and radial stresses. Clicking a red label chooses the unknown through Calc_Click. Calculate
''' reads every field, converts it to base units, calls Calc_Hoop and writes the answer back in
''' display units. State is kept by Save_Data and the Get_GC* readers that File_Router picks, and
''' passed to other calculators through SHARED_PIPE_DATA, which Deactivate writes and the first
''' Paint reads.
''' </summary>
Friend Class CalcHoopStress
	Inherits System.Windows.Forms.Form
	
    '=================================================		
    'HOOPCALC.FRM - ROUTINES TO CALCULATE THE HOOP
    '    STRESS - USES NOTATION OF ASME B31G 1991.
    '=================================================		
    Private CALC_ITEM As Short
	''' <summary>
	''' Pairs with CALC_ITEM, which holds 0 for diameter, 1 for thickness, 2 for pressure and 3 for
	''' hoop stress, the same numbers as the label Tags. This field holds 3 when hoop stress is
	''' taken as SMYS times percent SMYS, 4 when SMYS is solved and 5 when percent SMYS is solved.
	''' Both start at the Short default of 0 until a label click or a file load sets them. The label
	''' click handlers keep CALC_ITEM away from 3 while this field is 3.
	''' </summary>
	Private CALC_ITEM_2 As Short
	''' <summary>
	''' Path of the opened or saved calculation file. When it is empty, Close does not offer to
	''' save.
	''' </summary>
	Private CALC_FILENAME As String
	''' <summary>
	''' Set to -1 at the end of Load so that only the first Paint pulls in shared data; Paint then
	''' sets it to 0.
	''' </summary>
	Private FIRST_PAINT As Short
	''' <summary>
	''' These five notes strings are passed to Show_Notes, written at the end of every Save_Data
	''' record and printed by Print_Handler.
	''' </summary>
	Private LOCAL_NOTES As String
	Private LOCAL_TITLE As String
	''' <summary>
	''' Becomes 1 once the Calculate button has been pressed. CK_Calc then recalculates whenever
	''' Enter is pressed in a field. Load, Clear_All and the file readers reset it to 0, so after
	''' those Enter only clears the results.
	''' </summary>
	Private CALC_OK As Short
	Private LOCAL_PROJECT As String
	Private LOCAL_PREPARED As String
	Private LOCAL_REVIEWED As String
    ''' <summary>
    ''' Becomes 1 only when Calculate runs to its end, and Clear_Form resets it. Print_Handler
    ''' prints the notes that say which value was calculated only while it is set.
    ''' </summary>
    Private CALC_DONE As Short
    '=================================================	
    'VER_NO = Program Vesion String - Always Save The Version Number That
    '    The File Was Saved In So We Can Have Upd(Many) Files And Still
    '    Preserve Backwards Compatability - This Also keeps old files from
    '    being opened in a later version and then saved in this version.
    'VER_NO = LANTANIA X VERSION + LANTANIA VERSION + ITEM TYPE STRING
    'X VERSION WILL ONLY INCREMENT WITH MAJOR CHANGES IN FILE STRUCTURE SUCH
    '    THAT ALL THE CALCULATOR SAVE FILES WILL BE AFFECTED.
    'LANTANIA VERSION IS THE VERSION NUMBER FOR THE OVERALL PROGRAM AND
    '    WILL CHANGE IN TANDEM WITH ANY MAJOR RELEASE OF THE PROGRAM.
    'ITEM TYPE STRING IS A SEPARATE STRING FOR EACH CALCULATOR.
    'BE SURE TO UPDATE ROUTINE File_Router() FOR ANY CHANGES.
    Private Const VER_NO As String = "GC60_HOP"
	'FORM_TITLE = NAME OF THE CALCULATOR
	'FILE_EXT = FILE EXTENTION FOR SAVE/OPEN DIALIOGS
	Private CANCEL_OK As Short
    ''' <summary>
    ''' Passed to Form_Initialize. On a normal close it is joined with the form Name and ".ini" to
    ''' give the file that FormClosed saves to.
    ''' </summary>
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' Holds 1 while Load runs, so that Clear_Form returns early when filling the lists raises
    ''' change events.
    ''' </summary>
    Private FORM_LOADING As Short
    ''' <summary>
    ''' Every Clear_Form sets it, even during loading; the first Paint, an open and a save set it
    ''' back to 0. Close asks about saving only when it is nonzero and a file name exists.
    ''' </summary>
    Private CHANGED As Short
    ''' <summary>
    ''' The same number indexes FNCT_FORMS.APPFORM and is passed to Place_Form, Save_Form and
    ''' Ck_Shared_Form.
    ''' </summary>
    Private Const FORMNO As Short = 6 'Form Identifier For Sharing
    Private Const FORM_TITLE As String = "Hoop Stress"
    Private Const FILE_EXT As String = "hop"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The form becomes an MDI child of the main LantaNia form, which is shown. This also
        ' happens for copies opened from the context menu.
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    ''' <summary>
    ''' Reads every input, multiplies each by its Calc_Fact unit factor to reach common base units,
    ''' checks the values, solves for the chosen unknown, then divides by the same factors to
    ''' display the results. Any runtime error jumps to L1.
    ''' </summary>
    Private Sub Calculate()
		On Error GoTo L1

        Dim CALCFLAG As String
        Dim CODE As String
        Dim CALC_MODE As Short
        Dim ROUGH As Single
        Dim D1 As Single
        Dim ID As Single
        Dim OD As Single
        Dim PUS_FACT As Single
        Dim SUS_FACT As Single
        Dim SMYS As Single
        Dim PSMYS As Single
        Dim DUS_FACT As Single
        Dim P As Single
        Dim S As Single
        Dim T As Single

        ' A negative item value means no method is chosen. The list built in Load holds item
        ' values 0, 1 and 3.
        CALC_MODE = FNCT_LIST.Get_List_Itemdata(Me.LST_METHOD)
        If Not (CALC_MODE >= 0) Then
            MsgBox("No Calculation Method Selected.", MsgBoxStyle.Critical, "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If

        'UNIT ADJUSTMENT FACTORS...
        SUS_FACT = FNCT_CALCFACT.Calc_Fact("PUS", (UNIT_LST_SUS.Text), 0.0#)
        ' Hoop stress uses the "PUS" factor set, the same category that Load uses to fill
        ' UNIT_LST_SUS. The same factor divides the results on output, so they appear in the hoop
        ' stress unit.
        S = FNCT_CVAL.CVal(DAT_HOOP.Text) * SUS_FACT
        PUS_FACT = FNCT_CALCFACT.Calc_Fact("PUS", (UNIT_LST_PUS.Text), 0.0#)
        P = FNCT_CVAL.CVal(DAT_P.Text) * PUS_FACT
        DUS_FACT = FNCT_CALCFACT.Calc_Fact("DUS", (UNIT_LST_DUS.Text), 0.0#)
        ' The code text may be an entry in the pipe property data or just a typed number.
        CODE = DAT_LST_OD.Text
			
        ' When Find_D recognises the code, the diameter and wall thickness come from the values it
        ' leaves in OD, T, ID and ROUGH. Text typed in DAT_THICK is then not used for the solve.
        If FNCT_PROP.Find_D(CODE, OD, T, ID, ROUGH, 0.0#, 0.0#) = True Then
            'FOUND IN DEFAULT PIPE PROPERTY FILE...
            Select Case CALC_MODE
                Case 0 'ID
                    D1 = ID
                Case 1 'OD
                    D1 = OD
                Case 2 'ND
                    ' Nominal diameter is the numeric value of the code text, converted with the
                    ' dimension factor.
                    D1 = FNCT_CVAL.CVal(CODE) * DUS_FACT
                Case 3 'AD
                    ' Average diameter is the outside diameter less one wall thickness: OD 12.75
                    ' and T 0.25 give 12.5.
                    D1 = OD - T
            End Select
        Else
            'NO DIMENSIONAL DATA AVAILABLE FOR D1.
            D1 = FNCT_CVAL.CVal(CODE) * DUS_FACT
            T = FNCT_CVAL.CVal(DAT_THICK.Text) * DUS_FACT
        End If
			
        ' SMYS is converted with the factor for its own unit list, which can differ from the hoop
        ' stress unit.
        SMYS = FNCT_CVAL.CVal(DAT_SMYS.Text) * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_SMYSUS.Text, 0.0#)

        ' A percentage typed as 72 becomes the fraction 0.72.
        PSMYS = FNCT_CVAL.CVal(DAT_PSMYS.Text) / 100
			
        ' Each check skips the value being solved, because that field is an output and may be
        ' blank or old. The hoop stress check is also skipped in mode 3, where S is replaced by
        ' SMYS times percent further down.
        If D1 <= 0 And CALC_ITEM <> 0 Then
            MsgBox("Unacceptable Outside Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Sub
        End If
        If T <= 0 And CALC_ITEM <> 1 Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Sub
        End If
        If S <= 0 And CALC_ITEM <> 3 And CALC_ITEM_2 <> 3 Then
            MsgBox("Unacceptable Hoop Stress Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_HOOP.Focus()
            Exit Sub
        End If
        If P <= 0 And CALC_ITEM <> 2 Then
            MsgBox("Unacceptable Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub
        End If
			
        ' SMYS and percent SMYS must both be positive unless one of them is the unknown. This
        ' holds in every mode, because only items 4 and 5 are exempt.
        If SMYS <= 0 And CALC_ITEM_2 <> 4 Then
            MsgBox("Unacceptable SMYS Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_SMYS.Focus()
            Exit Sub
        End If
        If PSMYS <= 0 And CALC_ITEM_2 <> 5 Then
            MsgBox("Unacceptable Percent SMYS Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PSMYS.Focus()
            Exit Sub
        End If

        ' Turns CALC_ITEM into the letter Calc_Hoop expects. Any other value stops here with a
        ' message.
        Select Case CALC_ITEM
            Case 0
                CALCFLAG = "D"
            Case 1
                CALCFLAG = "T"
            Case 2
                CALCFLAG = "P"
            Case 3
                CALCFLAG = "S"
            Case Else
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
        End Select

        ' This must come after the checks and before Calc_Hoop, so that the derived stress drives
        ' the solve. SMYS 52000 at 72 percent gives S = 52000 × 0.72 = 37440.
        If CALC_ITEM_2 = 3 Then S = SMYS * PSMYS 'USE SPECIFIED PERCENT OF SMYS
			
        ' Only the argument named by CALCFLAG changes. Solving for pressure with S 37440, T 0.25
        ' and D 12.75 gives P = 37440 × 0.25 × 2 / 12.75 ≈ 1468.2.
        Calc_Hoop(CALCFLAG, S, P, D1, T)
        ' Only the solved field is rewritten. It is divided by its unit factor to get back to the
        ' unit the user picked, and the DEC slot sets the number format.
        Select Case CALC_ITEM
            Case 0
                Me.DAT_LST_OD.Text = Format(D1 / DUS_FACT, DEC(1).FORMAT_STR)
            Case 1
                Me.DAT_THICK.Text = Format(T / DUS_FACT, DEC(1).FORMAT_STR)
            Case 2
                DAT_P.Text = Format(P / PUS_FACT, DEC(10).FORMAT_STR)
            Case 3
                DAT_HOOP.Text = Format(S / SUS_FACT, DEC(33).FORMAT_STR)
        End Select
			
        ' Second stage. Mode 3 shows the derived hoop stress, mode 4 works SMYS back from S and
        ' the percentage, and mode 5 works the percentage out from S and SMYS.
        Select Case CALC_ITEM_2
            Case 3
                DAT_HOOP.Text = Format(S / SUS_FACT, DEC(33).FORMAT_STR)
            Case 4
                ' Both the typed text and the converted value are tested. A zero or negative case
                ' shows the row of X characters instead of a number.
                If CVal(DAT_PSMYS.Text) <> 0 Then
                    If PSMYS > 0 Then
                        ' Dividing by the SMYS unit factor gives the result in the unit shown in
                        ' UNIT_LST_SMYSUS. S = 36000 in base units at 72 percent with a factor of
                        ' 1 gives 50000.
                        SMYS = S / (PSMYS * FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_SMYSUS.Text, 0.0#)) 'CALCULATE NEW SMYS VALUE
                        Me.DAT_SMYS.Text = Format(SMYS, DEC(33).FORMAT_STR)
                    Else
                        DAT_SMYS.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
                    End If
                Else
                    Me.DAT_SMYS.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
                End If
            Case 5
                ' The text colour is reset before the new percentage is written. Set_Calc_Color
                ' then chooses a colour from the percentage.
                Me.DAT_PSMYS.ForeColor = FNCT_COLOR.Set_VB_Color(-2147483640)
                If CVal(DAT_SMYS.Text) <> 0 Then
                    If SMYS > 0 Then
                        ' S and SMYS are both in base units, so the ratio has no unit. S 25500 and
                        ' SMYS 35000 give 72.86 percent.
                        PSMYS = (S / SMYS) * 100
                        DAT_PSMYS.ForeColor = FNCT_COLOR.Set_VB_Color(FNCT_CALC.Set_Calc_Color(PSMYS, 72, 0))
                        Me.DAT_PSMYS.Text = Format(PSMYS, DEC(35).FORMAT_STR)
                    Else
                        DAT_PSMYS.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
                    End If
                Else
                    DAT_PSMYS.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
                End If
        End Select

        ' The longitudinal stresses are fixed fractions of the hoop stress: 0.3 for restrained
        ' pipe and 0.5 for unrestrained pipe. S 25500 shows 7650 and 12750 in the hoop stress
        ' unit.
        Me.DAT_RES.Text = Format(S * 0.3 / SUS_FACT, DEC(33).FORMAT_STR)
        Me.DAT_UNRES.Text = Format(S * 0.5 / SUS_FACT, DEC(33).FORMAT_STR)
			
        ' The radial stress shown has the size of the pressure, converted with the hoop stress
        ' factor so that it appears in stress units. With both factors at 1, P 1000 shows 1000.
        Me.DAT_RAD.Text = Format(P / SUS_FACT, DEC(33).FORMAT_STR)

        ' Marks the results as current. This removes the asterisks that Clear_Form puts on the
        ' button and lets Print_Handler print the notes about calculated items.
        CALC_DONE = 1
        Me.CMD_CALC.Text = "Ca&lculate"
L0:
        On Error GoTo 0
        Exit Sub
' A runtime error during conversion or arithmetic ends here. Fields written before the error keep
' their new text, and Resume L0 leaves the routine.
L1: 
        FNCT_APP.Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume L0
    End Sub
	
    ''' <summary>
    ''' Chooses the unknown from the label Tag. Tags 0 to 3 set CALC_ITEM and tags 4 to 5 set
    ''' CALC_ITEM_2. The whole group is unmarked first, then the clicked label and field are marked.
    ''' The file readers call this to replay saved choices. It always ends with Clear_Form, because
    ''' changing the unknown makes the shown results out of date.
    ''' </summary>
    Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)

        Dim PLACE As Short
        ' The designer stores Tag as a string; with Option Strict Off it is converted to Short
        ' here.
        PLACE = LBL.Tag

        Select Case PLACE
            Case 0 To 3
                'ND,OD,ID,AD
                FNCT_FORMS.Set_Font_Underline(CALC_LBL_OD, 0)
                FNCT_FORMS.Set_Font_Underline(CALC_LBL_THICK, 0)
                FNCT_FORMS.Set_Font_Underline(CALC_LBL_P, 0)
                FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_OD, 0, TT)
                FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_THICK, 0, TT)
                FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_P, 0, TT)

                FNCT_FORMS.Set_Calc(DAT_LST_OD, 0, 4, TT)
                FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
                FNCT_FORMS.Set_Calc(DAT_P, 0, 0, TT)
                ' In mode 3 the hoop field stays as the derived value, so it is not reset with the
                ' other inputs.
                If CALC_ITEM_2 <> 3 Then
                    FNCT_FORMS.Set_Font_Underline(CALC_LBL_HOOP, 0)
                    FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_HOOP, 0, TT)
                    FNCT_FORMS.Set_Calc(DAT_HOOP, 0, 0, TT)
                End If

                CALC_ITEM = PLACE
                ' When the diameter is solved, the pipe code becomes an output, so the pipe
                ' selection and information buttons are turned off.
                If CALC_ITEM <> 0 Then
                    Me.CMD_SEL_PIPE.Enabled = True 'ENABLE PIPE SELECTION
                    Me.CMD_PIPE_INFO.Enabled = True
                Else
                    Me.CMD_SEL_PIPE.Enabled = False 'DISABLE PIPE SELECTION
                    Me.CMD_PIPE_INFO.Enabled = False
                End If
                FNCT_FORMS.Set_Font_Underline(LBL, 1)
                FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
                FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
                ' Changing the unknown can change where the thickness comes from, so Set_Wall_T
                ' decides again.
                Set_Wall_T()
            Case 4, 5
                'SMYS,PSMYS - MUST BE THE SAME UNTIL WE START CALCULATING OTHER
                'PARAMETERS BASED ON PERCENT OF SMYS.
                FNCT_FORMS.Set_Font_Underline(CALC_LBL_PSMYS, 0)
                FNCT_FORMS.Set_Font_Underline(CALC_LBL_SMYS, 0)
                FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_PSMYS, 0, TT)
                FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_SMYS, 0, TT)
                FNCT_FORMS.Set_Calc(DAT_PSMYS, 0, 0, TT)
                FNCT_FORMS.Set_Calc(DAT_SMYS, 0, 3, TT)

                ' Clicking the other strength label selects it. Clicking the label that is already
                ' chosen switches back to mode 3, where hoop stress comes from SMYS times percent.
                If PLACE <> CALC_ITEM_2 Then
                    CALC_ITEM_2 = PLACE
                    ' Leaving mode 3 makes hoop stress an input again, unless hoop stress is the
                    ' pipe-data unknown.
                    If CALC_ITEM <> 3 Then
                        FNCT_FORMS.Set_Font_Underline(CALC_LBL_HOOP, 0)
                        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_HOOP, 0, TT)
                        FNCT_FORMS.Set_Calc(DAT_HOOP, 0, 0, TT)
                    End If

                    Select Case CALC_ITEM_2
                        Case 4
                            ' The SMYS selection button is off while SMYS is the computed value.
                            CMD_SMYS.Enabled = False
                        Case 5
                            CMD_SMYS.Enabled = True
                    End Select

                    FNCT_FORMS.Set_Font_Underline(LBL, 1)
                    FNCT_FORMS.Set_Calc_Tip_(LBL, 1, TT)
                    FNCT_FORMS.Set_Calc(DAT, 1, 0, TT)
                    ' Red is the colour the designer gives to labels that can be clicked to choose
                    ' the unknown.
                    CALC_LBL_HOOP.ForeColor = FNCT_COLOR.Set_VB_Color(255) 'RED
                Else
                    ' In mode 3 the hoop label turns black, and CALC_LBL_HOOP_Click ignores clicks
                    ' on it.
                    CALC_ITEM_2 = 3
                    FNCT_FORMS.Set_Font_Underline(CALC_LBL_HOOP, 0)
                    CALC_LBL_HOOP.ForeColor = FNCT_COLOR.Set_VB_Color(-2147483630) 'BLACK
                    CMD_SMYS.Enabled = True
                    If CALC_ITEM <> 3 Then
                        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_HOOP, 1, TT)
                        FNCT_FORMS.Set_Calc(DAT_HOOP, 1, 0, TT)
                    Else
                        ' Hoop stress cannot be derived and solved at the same time, so if it was
                        ' the unknown, pressure becomes the unknown.
                        CALC_ITEM = 2
                        FNCT_FORMS.Set_Font_Underline(CALC_LBL_P, 1)
                        FNCT_FORMS.Set_Calc_Tip_(CALC_LBL_P, 1, TT)
                        FNCT_FORMS.Set_Calc(DAT_P, 1, 0, TT)
                    End If
                End If
        End Select

        ' Moves focus away from a field that has just become the computed one.
        If DAT.Focused Then Me.SelectNextControl(DAT, True, True, True, True)
        Clear_Form()
    End Sub

    Public Sub CALC_LBL_HOOP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_HOOP.Click
        ' In mode 3 hoop stress is derived from SMYS, so its label cannot be chosen as the
        ' unknown.
        If CALC_ITEM_2 <> 3 Then Calc_Click(CALC_LBL_HOOP, DAT_HOOP)
    End Sub
    Private Sub CALC_LBL_OD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_OD.Click
        Calc_Click(CALC_LBL_OD, DAT_LST_OD)
    End Sub
    Private Sub CALC_LBL_P_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P.Click
        Calc_Click(CALC_LBL_P, DAT_P)
    End Sub
    Private Sub CALC_LBL_PSMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PSMYS.Click
        Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS)
    End Sub
    Private Sub CALC_LBL_SMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_SMYS.Click
        Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
    End Sub
    Private Sub CALC_LBL_THICK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_THICK.Click
        Calc_Click(CALC_LBL_THICK, DAT_THICK)
    End Sub
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Results are cleared first, so a failed check leaves the result boxes empty and the
        ' button starred. CALC_OK is set even if Calculate stops early.
        Clear_Form()
        CALC_OK = 1
        Calculate()
    End Sub
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click

        ' HOOP_OPEN is cleared when the form runs in the mode marked by the "&Apply..." caption.
        If Me.CMD_CLOSE.Text = "&Apply..." Then HOOP_OPEN = 0
        ' While this is set, FormClosed skips the ini save and Deactivate skips sharing data.
        CANCEL_OK = 1 'CANCEL BUTTON CLICKED...
        Me.Close()
    End Sub
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        'SAVE THE DATA AND RESULTS TO DISK ON CLOSE...
        If CALC_FILENAME <> "" And CHANGED <> 0 Then
            ' Style 35 is Yes/No/Cancel with a question icon. Cancel keeps the form open, Yes
            ' saves to the calculation file (a failed save keeps the form open), and No closes
            ' without saving to the file. The ini save in FormClosed still runs in both cases.
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", 35, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    'DO NOTHING...
                    Exit Sub
                Case MsgBoxResult.Yes
                    'SAVE DATA...
                    If Not Save_Data(CALC_FILENAME) Then Exit Sub
            End Select
        End If

        ' In apply mode, values go back through the globals DESIGN_P and LONG_P. They are filled
        ' only while DESIGN_P holds -1, so values already there are kept.
        If Me.CMD_CLOSE.Text = "&Apply..." Then
            Dim FORCE_TEST As Single
            FORCE_TEST = DESIGN_P
            If FORCE_TEST = -1 Then
                'INITIALIZE FORCE VALUES
                DESIGN_P = CVal(DAT_HOOP.Text) * Calc_Fact("PUS", (UNIT_LST_SUS.Text), 0)
                ' LONG_P takes the restrained or unrestrained longitudinal result, following the
                ' option button. It is converted back to base units with the hoop stress factor,
                ' the same factor that divided it for display.
                If OPT_RES.Checked = True Then
                    LONG_P = CVal(DAT_RES.Text) * Calc_Fact("PUS", (UNIT_LST_SUS.Text), 0)
                Else
                    LONG_P = CVal(DAT_UNRES.Text) * Calc_Fact("PUS", (UNIT_LST_SUS.Text), 0)
                End If
            End If
            HOOP_OPEN = 0 ' HOOP IS CLOSED NOW...
        End If
        ' Zero lets FormClosed write the ini file.
        CANCEL_OK = 0 ' SAVE DATA FOR THIS CALCULATOR...
        Me.Close()
    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        ' Help is looked up by the form Name.
        FNCT_HELP.Show_Help_PDF(Me.Name)
    End Sub
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' When a file has been opened, CALC_OK is set to 0 so that pressing Enter does not
        ' recalculate the loaded values before the user asks for it.
        If FNCT_FILE.Get_File(Me, 1, CALC_FILENAME, FILE_EXT, FORM_TITLE) = True Then
            CALC_OK = 0 ' MAKE SURE RESULTS DO NOT PRINT
            Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(CALC_FILENAME) & "..."
        End If
    End Sub
    Private Sub CMD_PIPE_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PIPE_INFO.Click
        Dim PIPECODE As String
        Dim TYPECODE As Short
        PIPECODE = Me.DAT_LST_OD.Text
        ' Returns -1 for codes missing from the property data, such as a plain typed diameter.
        TYPECODE = FNCT_PROP.Get_Pipe_Idx(PIPECODE)
        If TYPECODE <> -1 Then
            FNCT_APP.Show_Device(0, 0, TYPECODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()
        ' A nonzero APP_CANCEL after the dialog means printing was abandoned.
        If APP_CANCEL <> 0 Then Exit Sub
        Print_Calc(Me)
    End Sub
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when no file was chosen. Otherwise the data is written to
        ' CALC_FILENAME and, once it is written, the title shows its name in lower case.
        If File_IO(2, FILE_EXT, CALC_FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            If Not Save_Data(CALC_FILENAME) Then Exit Sub
            Me.Text = FORM_TITLE & " - " & LCase(CALC_FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
        ' The global passes the current code into SelectPipe and brings the chosen code back when
        ' APP_CANCEL is 0.
        PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL = 0 Then
            FNCT_LIST.Set_List(Me.DAT_LST_OD, PIPE_SELECT_LAST_CODE)
        End If
    End Sub

    Private Sub CMD_SMYS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SMYS.Click
        ' The SET_SELECT_* globals carry the value and unit into SelectData and back. When the
        ' choice is accepted, CK_Calc recalculates if Calculate has already been used.
        SET_SELECT_VAL = DAT_SMYS.Text
        SET_SELECT_UNIT = UNIT_LST_SMYSUS.Text
        SET_SELECT_STYLE = 2
        SelectData.ShowDialog()
        If APP_CANCEL = 0 Then
            DAT_SMYS.Text = SET_SELECT_VAL
            UNIT_LST_SMYSUS.Text = SET_SELECT_UNIT
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Four arrangements of S = P·D/(2T). Only the ByRef variable named by CALC_VAR changes, and an
    ''' unknown letter changes nothing. Calculate checks that the other values are positive, so no
    ''' divisor is zero. P 1000, D 12.75 and T 0.25 give S = 1000 × 12.75 / 2 / 0.25 = 25500, and
    ''' solving for T with those values returns 0.25.
    ''' </summary>
    Private Sub Calc_Hoop(ByRef CALC_VAR As String, ByRef S As Single, ByRef P As Single, ByRef D As Single, ByRef T As Single)
        '=================================================		
        ' Calculate - based on ASME B31.8 Code for the
        ' Transport of Natural Gas And Other Gas By Pipelines

        Select Case CALC_VAR
            Case "S" 'SOLVE FOR HOOP STRESS
                S = P * D / 2 / T
            Case "P" 'SOLVE FOR PRESSURE
                P = S * T * 2 / D
            Case "D" 'SOLVE FOR DIAMETER
                D = S * T * 2 / P
            Case "T" 'SOLVE FOR WALL THICKNESS
                T = P * D / 2 / S
        End Select

    End Sub
    Private Sub DAT_HOOP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HOOP.Enter
        Form_Got_Focus(DAT_HOOP)
    End Sub
    Private Sub DAT_LST_OD_SelectedIndexChanged_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        '=================================================
        ' When the user changes the pipe Size/Code - Set
        '    the wall thickness unit accordingly.
        '=================================================
        Dim CODE As String
        Dim ID As Single
        Dim ROUGH As Single
        Dim T1 As Single
        Dim OD As Single

        CODE = Me.DAT_LST_OD.Text
        If FNCT_PROP.Find_D(CODE, OD, T1, ID, ROUGH, 0.0#, 0.0#) = True Then
            'FOUND IN DEFAULT PIPE PROPERTY FILE...
            DAT_THICK.Text = Format(T1 / FNCT_CALCFACT.Calc_Fact("DUS", (UNIT_LST_DUS.Text), 0.0#), FNCT_DEC.DEC(1).FORMAT_STR)
            FNCT_FORMS.Set_Calc(DAT_THICK, 1, 0, TT)
        Else
            FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
        End If

        Clear_Form()
    End Sub
    Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress
        ' A typed code may not be in the property data, so thickness becomes an input again until
        ' Set_Wall_T decides otherwise.
        FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
        ' Form_Key_Press_Clear returns the key pressed, and only Enter leads to CK_Calc. The other
        ' key handlers on this form follow the same pattern.
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        Form_Got_Focus(Me.DAT_P)
    End Sub
    Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_PSMYS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PSMYS.Enter
        Form_Got_Focus(DAT_PSMYS)
    End Sub
    Private Sub DAT_PSMYS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PSMYS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_SMYS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SMYS.Enter
        Form_Got_Focus(DAT_SMYS)
    End Sub
    Private Sub DAT_SMYS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SMYS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter
        Form_Got_Focus(DAT_THICK)
    End Sub
    Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THICK.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' When another window becomes active, the inputs are published as text in SHARED_PIPE_DATA.
    ''' Another calculator's first Paint reads them, as this form's Paint does. Nothing is published
    ''' after Cancel or when PREF(2) is 0.
    ''' </summary>
    Private Sub CalcHoopStress_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        'CHECK THE CANCEL FLAG. IF TRUE, THEN DO NOT SAVE DATA WHEN
        'THE USER CLICKS THE CANCEL BUTTON. IF FALSE, THEN SAVE DATA
        'WHEN THE USER ACTIVATES ANOTHER CALCULATOR WINDOW...
        If CANCEL_OK <> 0 Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub 'SHARE DATA IS OFF

        'ADD CODE TO WRITE CALCULATION RESULTS TO THE TEMP INI FILE...
        FNCT_SHARED.SHARED_FORMNO = FORMNO 'NUMBER FOR EACH UNIQUE FORM
        FNCT_SHARED.SHARED_FORM = Me 'INSTANCE OF THIS FORM

        'CLEAR RESULTS
        Clear_Share(FNCT_FORMS.APPFORM(FORMNO).STYLE)

        'ASSIGN VALUES:
        With SHARED_PIPE_DATA
            ' The values are copied as the text shown, together with their unit names and without
            ' conversion, so the reading form applies the units again.
            .CODE = DAT_LST_OD.Text
            .THICK = DAT_THICK.Text
            .DUS = UNIT_LST_DUS.Text
            .P1 = DAT_P.Text
            .PUS = UNIT_LST_PUS.Text
            .HOOP = DAT_HOOP.Text
            .HUS = UNIT_LST_SUS.Text
            .SMYS = DAT_SMYS.Text
            .SUS = UNIT_LST_SMYSUS.Text
            .PSMYS = DAT_PSMYS.Text
        End With
    End Sub
    Private Sub CalcHoopStress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' FORM_LOADING is raised before the lists are filled, so their change events do not clear
        ' anything. The button starts starred because there are no results yet.
        CALC_OK = 0
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        FNCT_FORMS.Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        FNCT_HELP.Enable_Help_CMD(Me.Name, CMD_HELP)
        FNCT_FORMS.APPFORM(FORMNO).STYLE = 1
        FNCT_LIST.Make_List_Prop(Me.DAT_LST_OD, "PIPE", -1)
        FNCT_LIST.Make_List_Units(Me.UNIT_LST_DUS, "DUS", -1)
        FNCT_LIST.Make_List_Units(Me.UNIT_LST_PUS, "PUS", -1)
        FNCT_LIST.Make_List_Units(Me.UNIT_LST_SUS, "PUS", -1) 'HOOP STRESS
        FNCT_LIST.Make_List_Units(Me.UNIT_LST_SMYSUS, "PUS", -1)
        With Me.LST_METHOD
            .Items.Clear()
            ' Only item values 0, 1 and 3 are offered. Calculate, the method handler and
            ' Print_Handler also handle value 2, nominal diameter.
            .Items.Add(New FNCT_LIST.LISTITEM("Based On Inside Diameter Value (Theoretically Correct)", 0))
            .Items.Add(New FNCT_LIST.LISTITEM("Based On Outside Diameter Value (Traditional Industry)", 1))
            .Items.Add(New FNCT_LIST.LISTITEM("Based On Average Diameter Value (API 1102)", 3))
        End With

        FNCT_DEC.DEC(35).FORMAT_STR = FNCT_DEC.Set_Dec(2) '%SMYS
        FNCT_DEC.DEC(33).FORMAT_STR = FNCT_DEC.Set_Dec(0) '(STRESS-P)

        Form_Initialize(Me, VER_NO, FRM_INI_PATH)

        'SET CALCULATED BOX COLORS:
        DAT_RAD.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
        DAT_RES.BackColor = FNCT_COLOR.Set_VB_Color(8454143)
        DAT_UNRES.BackColor = FNCT_COLOR.Set_VB_Color(8454143)

        ' These are set last, so the first Paint after loading pulls in shared data and later
        ' edits clear the results.
        FIRST_PAINT = -1
        FORM_LOADING = 0
    End Sub
    Private Sub CalcHoopStress_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim OD As Single
        Dim WALL As Single
        Dim ROUGH As Single
        Dim ID As Single
        ' Shared data is applied only on the first paint and only when PREF(2) is on.
        ' Ck_Shared_Form returning 0 means no update, 2 means the same calculator (copied by
        ' Set_Shared_Form), and any other value copies the fields one by one.
        If FIRST_PAINT <> 0 Then
            If PREF(PREF_IDX_SHARE_DATA) <> 0 Then
                Select Case FNCT_SHARED.Ck_Shared_Form(FORMNO)
                    Case SHARE_FORMNO.NONE
                        'NO UPDATE IF WE CLEAR SHARED VALUES...
                    Case SHARE_FORMNO.SAME
                        'SHARE DATA IF WE ARE THE SAME CALCULATOR
                        Set_Shared_Form(Me)
                    Case Else
                        With SHARED_PIPE_DATA
                            If MakeStr(.CODE) <> "" Then
                                'CHECK TO SEE IF SHARED CODE IN DB
                                If FNCT_PROP.Get_Pipe_Idx(.CODE) < 0 Then
                                    DAT_LST_OD.Text = .CODE
                                    If .THICK <> "" Then DAT_THICK.Text = .THICK
                                    If Not CALC_LBL_THICK.Font.Underline Then
                                        FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
                                    End If
                                Else
                                    'PIPE CODE FOUND IN PROPERTY DATABASE
                                    DAT_LST_OD.Text = .CODE

                                    ' A known code takes its thickness from the third value Find_D
                                    ' returns, the same position Calculate reads as T, and the
                                    ' field is marked as computed.
                                    FNCT_PROP.Find_D(.CODE, OD, WALL, ID, ROUGH, 0.0#, 0.0#)
                                    DAT_THICK.Text = Format(WALL / FNCT_CALCFACT.Calc_Fact("DUS", .DUS, 0.0#), FNCT_DEC.DEC(1).FORMAT_STR)
                                    FNCT_FORMS.Set_Calc(DAT_THICK, 1, 0, TT)
                                End If
                                FNCT_LIST.Set_List(UNIT_LST_DUS, .DUS)
                                ' The handler is called directly so the thickness unit label and
                                ' Set_Wall_T are refreshed even if Set_List leaves the selection
                                ' unchanged.
                                Me.UNIT_LST_DUS_SelectedIndexChanged(Me.UNIT_LST_DUS, New System.EventArgs())
                            End If
                            If .P1 <> "" Then
                                DAT_P.Text = .P1
                                FNCT_LIST.Set_List(UNIT_LST_PUS, .PUS)
                            End If
                            If .HOOP <> "" Then
                                DAT_HOOP.Text = .HOOP
                                FNCT_LIST.Set_List(UNIT_LST_SUS, .HUS)
                                Me.UNIT_LST_SUS_SelectedIndexChanged(Me.UNIT_LST_SUS, New System.EventArgs())
                            End If
                            If .SMYS <> "" Then
                                DAT_SMYS.Text = .SMYS
                                FNCT_LIST.Set_List(UNIT_LST_SMYSUS, .SUS)
                            End If
                            If .PSMYS <> "" Then
                                DAT_PSMYS.Text = .PSMYS
                            End If
                        End With
                End Select
            End If
            FIRST_PAINT = 0
            CHANGED = 0
        End If
    End Sub
    Private Sub CalcHoopStress_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A normal close writes the current state to the ini file. Save_Form runs whether or not
        ' the form was cancelled.
        If CANCEL_OK = 0 Then
            'NO CHANGES ARE SAVED FOR CANCELED FORM ...
            Save_Data(FRM_INI_PATH & Me.Name & ".ini")
        End If
        FNCT_FORMS.Save_Form(Me, FORMNO, 0, 1)
    End Sub
    ''' <summary>
    ''' Writes the record that Get_GC60 reads back in the same order: the type line, the program
    ''' version line, five numbers, the pipe code, four unit names, the method value, both unknown
    ''' selectors, the option flag, then the notes. A failed open or write is reported, and the
    ''' result tells the caller whether the file was written.
    ''' </summary>
    Public Function Save_Data(ByRef FILE As String) As Boolean
        '=================================================
        ' Save State Variables to DISK
        '=================================================
        Dim FILENUM As Short
        On Error GoTo SAVE_ERR
        FILENUM = FreeFile()
        FileOpen(FILENUM, FILE, OpenMode.Output)
        ' File_Router matches the first line, VER_NO, to choose a reader. Get_GC60 skips the
        ' second line with LineInput.
        PrintLine(FILENUM, VER_NO)
        PrintLine(FILENUM, FNCT_GLOBAL.PRGM_VER)
        ' WriteLine writes numbers in the delimited form that Input reads back. The text fields
        ' below use PrintLine and are written as plain lines.
        WriteLine(FILENUM, FNCT_CVAL.CVal(DAT_THICK.Text))
        WriteLine(FILENUM, FNCT_CVAL.CVal(DAT_P.Text))
        WriteLine(FILENUM, FNCT_CVAL.CVal(DAT_HOOP.Text))
        WriteLine(FILENUM, FNCT_CVAL.CVal(DAT_SMYS.Text))
        WriteLine(FILENUM, FNCT_CVAL.CVal(DAT_PSMYS.Text))
        PrintLine(FILENUM, DAT_LST_OD.Text)

        PrintLine(FILENUM, UNIT_LST_DUS.Text)
        PrintLine(FILENUM, UNIT_LST_PUS.Text)
        PrintLine(FILENUM, UNIT_LST_SUS.Text)
        PrintLine(FILENUM, UNIT_LST_SMYSUS.Text)
        PrintLine(FILENUM, FNCT_LIST.Get_List_Itemdata(LST_METHOD))

        ' Both selectors are stored so the reader can replay them through Calc_Click.
        PrintLine(FILENUM, CALC_ITEM)
        PrintLine(FILENUM, CALC_ITEM_2)
        ' 0 means the restrained result is chosen and 1 the unrestrained result.
        If OPT_RES.Checked = True Then
            PrintLine(FILENUM, 0)
        Else
            PrintLine(FILENUM, 1)
        End If
        'NOTES TO FOLLOW
        PrintLine(FILENUM, LOCAL_TITLE)
        PrintLine(FILENUM, LOCAL_PROJECT)
        PrintLine(FILENUM, LOCAL_PREPARED)
        PrintLine(FILENUM, LOCAL_REVIEWED)
        PrintLine(FILENUM, LOCAL_NOTES)
        FileClose(FILENUM)
        CHANGED = 0
        On Error GoTo 0
        Save_Data = True
        Exit Function
SAVE_ERR:
        FileClose(FILENUM)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Function
    ''' <summary>
    ''' Reads the oldest layout: a type field, five numbers that are skipped, then hoop stress,
    ''' pressure, thickness and percent, then six strings for units, code and SMYS, then both
    ''' selectors, the title and the notes. This layout has no project, preparer, reviewer or
    ''' method, so those are blanked and the method is set to item value 1.
    ''' </summary>
    Public Sub Get_GC40(ByRef DATAFILE As String)
        '=================================================
        ' Opens A File From The Disk...
        '=================================================
        Dim FILENUM As Short
        Dim TEMP As String
        Dim TYPECODE As Short
        Dim TEMP_SNG As Single

        TEMP = ""

        ' Errors are skipped, so a short file leaves the fields after the break as they were.
        On Error Resume Next
        CALC_OK = 0
        FILENUM = FreeFile()

        FileOpen(FILENUM, DATAFILE, OpenMode.Input)
        Input(FILENUM, TEMP) 'FILE TYPE

        For TYPECODE = 0 To 4
            Input(FILENUM, TEMP_SNG)
        Next TYPECODE

        'READ DATA VALUES FIRST...
        For TYPECODE = 0 To 3
            Input(FILENUM, TEMP_SNG)
            Select Case TYPECODE
                Case 0
                    ' The format "0.##########" keeps up to ten decimals and drops trailing zeros,
                    ' so 0.25 shows as "0.25".
                    DAT_HOOP.Text = Format(TEMP_SNG, "0.##########")
                Case 1
                    DAT_P.Text = Format(TEMP_SNG, "0.##########")
                Case 2
                    DAT_THICK.Text = Format(TEMP_SNG, "0.##########")
                Case 3
                    DAT_PSMYS.Text = Format(TEMP_SNG, "0.##########")
            End Select
        Next TYPECODE

        For TYPECODE = 0 To 5
            Input(FILENUM, TEMP)
            Select Case TYPECODE
                Case 0
                    TEMP = Convert_Legacy_Units(TEMP)
                    FNCT_LIST.Set_List(UNIT_LST_SUS, TEMP)
                Case 1
                    TEMP = Convert_Legacy_Units(TEMP)
                    FNCT_LIST.Set_List(UNIT_LST_PUS, TEMP)
                Case 2
                    TEMP = Convert_Legacy_Units(TEMP)
                    FNCT_LIST.Set_List(UNIT_LST_DUS, TEMP)
                Case 3
                    DAT_LST_OD.Text = TEMP
                Case 4
                    TEMP = Convert_Legacy_Units(TEMP)
                    FNCT_LIST.Set_List(UNIT_LST_SMYSUS, TEMP)
                Case 5
                    DAT_SMYS.Text = TEMP
            End Select
        Next TYPECODE

        ' The value read here is set again by Calc_Click from the label Tag.
        Input(FILENUM, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2
                Calc_Click(CALC_LBL_P, DAT_P)
            Case 3
                Calc_Click(CALC_LBL_HOOP, DAT_HOOP)
        End Select

        Input(FILENUM, TYPECODE)
        ' The current CALC_ITEM_2 is tested first because Calc_Click switches back to mode 3 when
        ' the current strength label is clicked again. Replaying a matching value must therefore
        ' do nothing.
        Select Case TYPECODE
            Case CALC_ITEM_2
                'DO NOTHING
            Case 4
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 5
                Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS)
        End Select

        LOCAL_TITLE = LineInput(FILENUM)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENUM)
        FileClose(FILENUM)
        On Error GoTo 0

        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""

        ' After the choices are replayed, the thickness source is decided again and the results
        ' are cleared until the next Calculate.
        Set_Wall_T()
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, 1)
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Called after every input or unit change. CHANGED is set before the loading check, so it is
    ''' raised even while loading.
    ''' </summary>
    Sub Clear_Form()
        CHANGED = 1
        'make sure the form is active
        If FORM_LOADING Then Exit Sub
        DAT_RES.Text = ""
        DAT_RAD.Text = ""
        DAT_UNRES.Text = ""

        CALC_DONE = 0
        Me.CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
    ''' <summary>
    ''' Reads the layout with a header of variable length. After the header, the fields come in the
    ''' same order Save_Data writes them, and stored unit names go through Convert_Legacy_Units.
    ''' </summary>
    Public Sub Get_GC50(ByRef DATAFILE As String)
        '=================================================
        ' Opens A File From The Disk...
        '=================================================
        Dim FILENUM As Short
        Dim TEMP As String
        Dim TYPECODE As Short
        Dim TEMP_SNG As Single
        Dim LOOPER1 As Short
        Dim LOOPER2 As Short

        TEMP = ""

        On Error Resume Next
        CALC_OK = 0

        FILENUM = FreeFile()
        FileOpen(FILENUM, DATAFILE, OpenMode.Input)

        Input(FILENUM, TEMP) 'DATATYP_STR
        TEMP = LineInput(FILENUM)

        ' The last field number of a second group of header fields, which is skipped below.
        Input(FILENUM, LOOPER2)

        'SKIP VERSION #......
        Input(FILENUM, LOOPER1)
        ' 0 To LOOPER1 skips LOOPER1 + 1 fields, so LOOPER1 = 2 skips three.
        For TYPECODE = 0 To LOOPER1
            Input(FILENUM, TEMP)
        Next TYPECODE

        ' Skips the fields numbered 100 to LOOPER2; nothing is skipped when LOOPER2 is below 100.
        ' LOOPER2 = 101 skips two.
        For TYPECODE = 100 To LOOPER2
            Input(FILENUM, TEMP)
        Next TYPECODE
        Input(FILENUM, TEMP_SNG)
        DAT_THICK.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG)
        DAT_P.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG)
        DAT_HOOP.Text = Format(TEMP_SNG, "0.##########")

        Input(FILENUM, TEMP_SNG)
        DAT_SMYS.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG)
        DAT_PSMYS.Text = Format(TEMP_SNG, "0.##########")

        Input(FILENUM, TEMP)
        DAT_LST_OD.Text = TEMP

        Input(FILENUM, TEMP)
        ' Older unit names are mapped to entries in the current lists before Set_List selects
        ' them.
        TEMP = Convert_Legacy_Units(TEMP)
        FNCT_LIST.Set_List(Me.UNIT_LST_DUS, TEMP)

        Input(FILENUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        FNCT_LIST.Set_List(UNIT_LST_PUS, TEMP)

        Input(FILENUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        FNCT_LIST.Set_List(UNIT_LST_SUS, TEMP)

        Input(FILENUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        FNCT_LIST.Set_List(UNIT_LST_SMYSUS, TEMP)

        Input(FILENUM, TYPECODE)
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, TYPECODE)

        Input(FILENUM, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2
                Calc_Click(CALC_LBL_P, DAT_P)
            Case 3
                Calc_Click(CALC_LBL_HOOP, DAT_HOOP)
        End Select

        Input(FILENUM, TYPECODE)
        Select Case TYPECODE
            Case CALC_ITEM_2
                'DO NOTHING
            Case 4
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 5
                Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS)
        End Select

        Input(FILENUM, TYPECODE)
        ' 0 chooses the restrained result and any other value the unrestrained result.
        If TYPECODE <> 0 Then
            OPT_UNRES.Checked = True
        Else
            OPT_RES.Checked = True
        End If
        LOCAL_TITLE = LineInput(FILENUM)
        LOCAL_PROJECT = LineInput(FILENUM)
        LOCAL_PREPARED = LineInput(FILENUM)
        LOCAL_REVIEWED = LineInput(FILENUM)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENUM)
        FileClose(FILENUM)
        On Error GoTo 0

        Set_Wall_T()
        Clear_Form()
    End Sub
    ''' <summary>
    ''' Renames the diameter label after the method. Print_Handler prints that label's text.
    ''' </summary>
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        Dim T1 As String
        Dim DUMMY As Long
        T1 = ""
        DUMMY = FNCT_LIST.Get_List_Itemdata(Me.LST_METHOD)

        Select Case DUMMY
            Case 0
                T1 = "Inside Diameter:"
            Case 1
                T1 = "Outside Diameter:"
            Case 2
                T1 = "Nominal Diameter:"
            Case 3
                T1 = "Average Diameter:"
        End Select
        CALC_LBL_OD.Text = T1
        Clear_Form()
    End Sub
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Decides where the thickness comes from. If thickness is the unknown, nothing changes. If
    ''' diameter is the unknown, thickness is an input. Otherwise Set_Dat_Lst_OD is given the pipe
    ''' code, the dimension unit and the thickness box.
    ''' </summary>
    Sub Set_Wall_T()
        Select Case CALC_ITEM
            Case 1
                Exit Sub
            Case 0
                FNCT_FORMS.Set_Calc(DAT_THICK, 0, 0, TT)
            Case Else
                Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
        End Select
    End Sub
    ''' <summary>
    ''' Page routine for printing. It fills one page through shared print state (PRINT_EVENT,
    ''' PRINT_Y, PRINT_LSPACE), reading the controls as they are shown, so it prints exactly what is
    ''' displayed.
    ''' </summary>
    Public Sub Print_Handler(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim STUF As String
        Dim CALC_MODE As Short
        Dim PRINT_IO As Short
        Dim PRINT_Y_2 As String

        PRINT_Y_2 = ""

        Dim PRINT_RESULTS As Short
        APP_CANCEL = 0
        PRINT_RESULTS = 0
        PRINT_IO = 1

        SKIP_DATE = 0

        PRINT_EVENT = e

        On Error GoTo Print_Err
				
        Calc_Line_Height(PRINT_EVENT)
        Do_Print_Title("Hoop Stress Calculation", LOCAL_TITLE, PRINT_IO)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PRINT_IO)
        Do_Print_Filename(CALC_FILENAME, PRINT_IO)

        Do_Print_Calc_Title(0, PRINT_IO, "")

        ' Each PRINT_Y step leaves one blank line.
        PRINT_Y += PRINT_LSPACE

        CALC_MODE = FNCT_LIST.Get_List_Itemdata(Me.LST_METHOD)
        Do_One_Line("Calculation Method", (LST_METHOD.Text), PRINT_IO, 0)

        PRINT_Y += PRINT_LSPACE
        PRINT_Y_2 = "  " & Get_Print_Lbl(CALC_LBL_OD.Text)

        Do_Print_Notes("Pipe Data...", 0.0#, PRINT_IO, 0)
        ' The mode passed to Do_Print_Pipe is the method value, except that inside diameter passes
        ' 1 and outside diameter passes 0.
        Select Case CALC_MODE
            Case 0 'ID
                Do_Print_Pipe((Me.DAT_LST_OD.Text), "  Pipe Size/Type Code", PRINT_Y_2, (UNIT_LST_DUS.Text), 1, 0, PRINT_Y_2, PRINT_IO)
            Case 1 'OD
                Do_Print_Pipe((Me.DAT_LST_OD.Text), "  Pipe Size/Type Code", PRINT_Y_2, (UNIT_LST_DUS.Text), 0, 0, PRINT_Y_2, PRINT_IO)
            Case 2 'ND
                Do_Print_Pipe((Me.DAT_LST_OD.Text), "  Pipe Size/Type Code", PRINT_Y_2, (UNIT_LST_DUS.Text), 2, 0, PRINT_Y_2, PRINT_IO)
            Case 3 'AD
                Do_Print_Pipe((Me.DAT_LST_OD.Text), "  Pipe Size/Type Code", PRINT_Y_2, (UNIT_LST_DUS.Text), 3, 0, PRINT_Y_2, PRINT_IO)
        End Select

        Do_One_Line("  Pipe Wall Thickness", (Me.DAT_THICK.Text) & " " & (Me.UNIT_LST_DUS.Text), PRINT_IO, 0)
        Do_One_Line("  Pressure", (Me.DAT_P.Text) & " " & (Me.UNIT_LST_PUS.Text), PRINT_IO, 0)
        Do_One_Line("  Hoop Stress", (Me.DAT_HOOP.Text) & " " & UNIT_LST_SUS.Text, PRINT_IO, 0)

        PRINT_Y += PRINT_LSPACE
        Do_Print_Notes("Pipe Strength...", 0.0#, PRINT_IO, 0)
        Do_One_Line("  Specified Minimum Yield Strength", (Me.DAT_SMYS.Text) & " " & UNIT_LST_SMYSUS.Text, PRINT_IO, 0)
        Do_One_Line("  Percent SMYS", (Me.DAT_PSMYS.Text), PRINT_IO, 0)
        PRINT_Y += PRINT_LSPACE
        Do_Print_Notes("Calculated Values...", 0.0#, PRINT_IO, 0)

        ' Each result line is printed only while its label is visible.
        If LBL_RES.Visible = True Then
            Do_One_Line("  " & Get_Print_Lbl((LBL_RES.Text)), DAT_RES.Text & " " & UNITS_RES.Text, PRINT_IO, 0)
        End If
        If LBL_UNRES.Visible = True Then
            Do_One_Line("  " & Get_Print_Lbl((LBL_UNRES.Text)), DAT_UNRES.Text & " " & UNITS_UNRES.Text, PRINT_IO, 0)
        End If
        If LBL_RAD.Visible = True Then
            Do_One_Line("  " & Get_Print_Lbl((LBL_RAD.Text)), DAT_RAD.Text & " " & UNITS_RAD.Text, PRINT_IO, 0)
        End If
        Do_Print_Notes_Title(PRINT_IO)

        PRINT_Y += PRINT_LSPACE
        ' Without a completed calculation, only the "not completed" line is printed instead of the
        ' notes about calculated items.
        If CALC_DONE <> 0 Then
            Select Case CALC_ITEM
                Case 0
                    Do_Print_Notes("The Outside Diameter value was calculated.", 0.0#, PRINT_IO, 0)
                Case 1
                    Do_Print_Notes("The Wall Thickness value was calculated.", 0.0#, PRINT_IO, 0)
                Case 2
                    Do_Print_Notes("The Pressure value was calculated.", 0.0#, PRINT_IO, 0)
                Case 3
                    Do_Print_Notes("The Hoop Stress value was calculated.", 0.0#, PRINT_IO, 0)
            End Select
            Select Case CALC_ITEM_2
                Case 4
                    Do_Print_Notes("The Specified Minimum Yield Strength value was calculated.", 0.0#, PRINT_IO, 0)
                Case 5
                    Do_Print_Notes("The Percent SMYS value was calculated.", 0.0#, PRINT_IO, 0)
            End Select
            PRINT_Y += PRINT_LSPACE
            Do_Print_Notes("Comments:", 0.0#, PRINT_IO, 0)
            Do_Print_Notes("These calculations are only valid for circular pipe.", 0.1, PRINT_IO, 0)
            Select Case CALC_MODE
                Case 0
                    Do_Print_Notes("These calculations are based on the inside diameter value.", 0.1, PRINT_IO, 0)
                Case 1
                    Do_Print_Notes("These calculations are based on the outside diameter value.", 0.1, PRINT_IO, 0)
                Case 2
                    Do_Print_Notes("These calculations are based on the nominal diameter value.", 0.1, PRINT_IO, 0)
                Case 3
                    Do_Print_Notes("These calculations are based on the average diameter value.", 0.1, PRINT_IO, 0)
            End Select

        Else
            Do_Print_Notes("*** Calculation Not Completed ***", 0.0#, PRINT_IO, 0)
        End If
        PRINT_Y += PRINT_LSPACE
        Do_Print_Notes("References:", 0.0#, PRINT_IO, 0)
        ' The reference line depends on the method: item 3 gets the derived note, and every other
        ' method gets the API text.
        Select Case FNCT_LIST.Get_List_Itemdata(Me.LST_METHOD)
            Case 3
                STUF = "Derived. See the Calculation Reference for documentation."
            Case Else
                STUF = "American Petroleum Institute, Steel Pipelines Crossing Railroads and Highways, API Recommended Practice 1102, Sixth Ed, 1993."
        End Select
        Do_Print_Notes("Calculation Method - " & STUF, 0.1, PRINT_IO, 0)
        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Calculation Notes:", 0.0#, PRINT_IO, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, PRINT_IO, 0)

        Do_Print_Prgm(-PRINT_IO)
        ' DoEvents lets a pending cancel set APP_CANCEL before it is tested.
        System.Windows.Forms.Application.DoEvents()
        If APP_CANCEL = -1 Then
            PRINT_RESULTS = -2
        End If

Print_Done: 
        ' One page only. PRINT_RESULTS passes 0 for success, -2 for a cancel and -3 for an error
        ' to Do_Print_Msg.
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0
        Set_App_Wait(0)
        Do_Print_Msg(PRINT_RESULTS)
        Exit Sub
Print_Err: 
        ' Style 53 is Retry/Cancel with an exclamation icon. Retry uses a bare Resume to run the
        ' failing statement again, and Cancel leaves through Print_Done.
        If MsgBox("Unknown Print Error.", 53, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = -1
            PRINT_RESULTS = -3
            Resume Print_Done
        End If
        Resume
    End Sub
    ''' <summary>
    ''' Blanks the inputs, the notes and the file name. Units, method and the chosen unknowns are
    ''' kept.
    ''' </summary>
    Public Sub Clear_All()
        CALC_OK = 0

        DAT_LST_OD.Text = ""
        DAT_THICK.Text = ""
        DAT_P.Text = ""
        DAT_HOOP.Text = ""
        DAT_SMYS.Text = ""
        DAT_PSMYS.Text = ""

        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Clear_Form()

        CALC_FILENAME = ""
        Me.Text = FORM_TITLE & "..."
    End Sub
    ''' <summary>
    ''' Before the Calculate button has been used, Enter only clears the results; afterwards it
    ''' recalculates straight away.
    ''' </summary>
    Sub CK_Calc()
        If CALC_OK <> 0 Then
            CMD_CALC_Click(Me.CMD_CALC, New System.EventArgs()) 'RECALCULATE...
        Else
            Clear_Form()
        End If
    End Sub
    ''' <summary>
    ''' Reads the same layout as Get_GC50, field for field, including the legacy unit conversion.
    ''' </summary>
    Public Sub Get_GC51(ByRef DATAFILE As String)
        '=================================================
        ' Opens A File From The Disk...
        '=================================================
        Dim FILENUM As Short
        Dim TEMP As String
        Dim TYPECODE As Short
        Dim TEMP_SNG As Single
        Dim LOOPER1 As Short
        Dim LOOPER2 As Short

        TEMP = ""

        On Error Resume Next
        CALC_OK = 0

        FILENUM = FreeFile()
        FileOpen(FILENUM, DATAFILE, OpenMode.Input)

        Input(FILENUM, TEMP) 'DATATYP_STR
        TEMP = LineInput(FILENUM)

        Input(FILENUM, LOOPER2)

        'SKIP VERSION #......
        Input(FILENUM, LOOPER1)
        For TYPECODE = 0 To LOOPER1
            Input(FILENUM, TEMP)
        Next TYPECODE

        For TYPECODE = 100 To LOOPER2
            Input(FILENUM, TEMP)
        Next TYPECODE
        Input(FILENUM, TEMP_SNG)
        DAT_THICK.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG)
        DAT_P.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG)
        DAT_HOOP.Text = Format(TEMP_SNG, "0.##########")

        Input(FILENUM, TEMP_SNG)
        DAT_SMYS.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG)
        DAT_PSMYS.Text = Format(TEMP_SNG, "0.##########")

        Input(FILENUM, TEMP)
        DAT_LST_OD.Text = TEMP

        Input(FILENUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        FNCT_LIST.Set_List(Me.UNIT_LST_DUS, TEMP)

        Input(FILENUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        FNCT_LIST.Set_List(UNIT_LST_PUS, TEMP)

        Input(FILENUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        FNCT_LIST.Set_List(UNIT_LST_SUS, TEMP)

        Input(FILENUM, TEMP)
        TEMP = Convert_Legacy_Units(TEMP)
        FNCT_LIST.Set_List(UNIT_LST_SMYSUS, TEMP)

        Input(FILENUM, TYPECODE)
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, TYPECODE)

        Input(FILENUM, CALC_ITEM)
        Select Case CALC_ITEM
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2
                Calc_Click(CALC_LBL_P, DAT_P)
            Case 3
                Calc_Click(CALC_LBL_HOOP, DAT_HOOP)
        End Select

        Input(FILENUM, TYPECODE)
        Select Case TYPECODE
            Case CALC_ITEM_2
                'DO NOTHING
            Case 4
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 5
                Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS)
        End Select

        Input(FILENUM, TYPECODE)
        If TYPECODE <> 0 Then
            OPT_UNRES.Checked = True
        Else
            OPT_RES.Checked = True
        End If
        LOCAL_TITLE = LineInput(FILENUM)
        LOCAL_PROJECT = LineInput(FILENUM)
        LOCAL_PREPARED = LineInput(FILENUM)
        LOCAL_REVIEWED = LineInput(FILENUM)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENUM)
        FileClose(FILENUM)
        On Error GoTo 0

        Set_Wall_T()
        Clear_Form()
    End Sub
    Private Sub OPT_AP1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_RES.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    Private Sub OPT_AP2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles OPT_UNRES.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    Private Sub UNIT_LST_DUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_DUS.SelectedIndexChanged
        UNITS_THICK.Text = UNIT_LST_DUS.Text
        Set_Wall_T()
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_DUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_DUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    Private Sub UNIT_LST_SMYSUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_SMYSUS.SelectedIndexChanged
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_SMYSUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_SMYSUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    Private Sub UNIT_LST_SUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_SUS.SelectedIndexChanged
        UNITS_RES.Text = UNIT_LST_SUS.Text
        UNITS_RAD.Text = UNIT_LST_SUS.Text
        UNITS_UNRES.Text = UNIT_LST_SUS.Text
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_SUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_SUS.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True) = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
    ''' <summary>
    ''' Reads exactly what Save_Data writes. Unit names are used as stored, without legacy
    ''' conversion.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String)
        '=================================================
        ' Opens A File From The Disk...
        '=================================================
        Dim FILENUM As Short
        Dim TEMP As String
        Dim TEMP_INT As Short
        Dim TEMP_SNG As Single

        TEMP = ""

        On Error Resume Next
        CALC_OK = 0

        FILENUM = FreeFile()
        FileOpen(FILENUM, DATAFILE, OpenMode.Input)

        Input(FILENUM, TEMP) 'DATATYP_STR
        ' Skips the program version line that Save_Data writes second.
        TEMP = LineInput(FILENUM)

        'IGNORE COMPATIBILITY VERSION NUMBER FOR NOW...
        Input(FILENUM, TEMP_SNG) 'DAT_THICK
        DAT_THICK.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG) 'DAT_P
        DAT_P.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG) 'DAT_HOOP
        DAT_HOOP.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG) 'DAT_SMYS
        DAT_SMYS.Text = Format(TEMP_SNG, "0.##########")
        Input(FILENUM, TEMP_SNG) 'DAT_PSMYS
        DAT_PSMYS.Text = Format(TEMP_SNG, "0.##########")

        Input(FILENUM, TEMP)
        DAT_LST_OD.Text = TEMP

        Input(FILENUM, TEMP)
        FNCT_LIST.Set_List(UNIT_LST_DUS, TEMP)

        Input(FILENUM, TEMP)
        FNCT_LIST.Set_List(UNIT_LST_PUS, TEMP)

        Input(FILENUM, TEMP)
        FNCT_LIST.Set_List(UNIT_LST_SUS, TEMP)

        Input(FILENUM, TEMP)
        FNCT_LIST.Set_List(UNIT_LST_SMYSUS, TEMP)

        Input(FILENUM, TEMP_INT)
        FNCT_LIST.Set_List_Itemdata(LST_METHOD, TEMP_INT)

        Input(FILENUM, TEMP_INT)
        Select Case TEMP_INT
            Case 0
                Calc_Click(CALC_LBL_OD, DAT_LST_OD)
            Case 1
                Calc_Click(CALC_LBL_THICK, DAT_THICK)
            Case 2
                Calc_Click(CALC_LBL_P, DAT_P)
            Case 3
                Calc_Click(CALC_LBL_HOOP, DAT_HOOP)
        End Select

        Input(FILENUM, TEMP_INT)
        ' Mode 3 has no label to replay through Calc_Click, so the derived hoop stress state is
        ' set up directly: black label, hoop field marked as computed.
        Select Case TEMP_INT
            Case CALC_ITEM_2
                'DO NOTHING
            Case 3
                'ALLOW SMYS TO BE CALCULATED ...
                CALC_ITEM_2 = 3
                CALC_LBL_HOOP.ForeColor = FNCT_COLOR.Set_VB_Color(-2147483630) 'BLACK
                Set_Font_Underline(CALC_LBL_HOOP, 0)
                Set_Calc_Tip_(Me.CALC_LBL_HOOP, 1, TT)
                Set_Calc(Me.DAT_HOOP, 1, 0, TT)
            Case 4
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 5
                Calc_Click(Me.CALC_LBL_PSMYS, Me.DAT_PSMYS)
        End Select

        Input(FILENUM, TEMP_INT)
        If TEMP_INT <> 0 Then
            OPT_UNRES.Checked = True
        Else
            OPT_RES.Checked = True
        End If
        LOCAL_TITLE = LineInput(FILENUM)
        LOCAL_PROJECT = LineInput(FILENUM)
        LOCAL_PREPARED = LineInput(FILENUM)
        LOCAL_REVIEWED = LineInput(FILENUM)
        LOCAL_NOTES = CalcNotes.Notes_IO(FILENUM)
        FileClose(FILENUM)
        On Error GoTo 0

        Set_Wall_T()
        Clear_Form()
    End Sub

    Private Sub DAT_HOOP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DAT_HOOP.KeyPress
        If FNCT_FORMS.Form_Key_Press_Clear(Me, e, True) = Keys.Return Then
            CK_Calc()
        End If
    End Sub

    Private Sub CalcHoopStress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.LST_METHOD.Focus()
    End Sub

    ''' <summary>
    ''' Choosing a code from the list decides the thickness source again and clears the results.
    ''' </summary>
    Private Sub DAT_LST_OD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
        '=================================================
        ' When the user changes the pipe Size/Code - Set
        '    the wall thickness unit accordingly.
        '=================================================

        Call Set_Wall_T()
        Call Clear_Form()


    End Sub

    ''' <summary>
    ''' Picks the reader from the version string: each older format has its own reader and VER_NO
    ''' goes to Get_GC60. "CANCEL" returns 0 and anything else returns -1.
    ''' </summary>
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        '=================================================
        ' File Router - Opens The Save File & Redirects To
        '    The Appropriate File Version To Open...
        '    Note: This routine is only concerned with the
        '    file version and not concerned with what
        '    calculator the file was saved from...
        '
        ' RETURN CODES:
        '    1 = File Opened...
        '    0 = Cancel Selected...
        '   -1 = Invalid File...
        '=================================================
        Dim RET_VAL As Short
        Dim VER_TYPE As String
        RET_VAL = 0

        VER_TYPE = ver_str

        Select Case VER_TYPE
            Case "GC40_HOP"
                Get_GC40(filename)
                RET_VAL = 1
            Case "GC50_HOP"
                Get_GC50(filename)
                RET_VAL = 1
            Case "GC51_HOP"
                Get_GC51(filename)
                RET_VAL = 1
            Case VER_NO
                Get_GC60(filename)
                RET_VAL = 1
            Case "CANCEL"
                'Do nothing...
            Case Else
                RET_VAL = -1 'No file is open
        End Select

        Return RET_VAL

    End Function

    Private Sub CMD_CON_MEN_Click(sender As Object, e As EventArgs) Handles CMD_CON_MEN.Click
        ' Opens the context menu that holds the duplicate command.
        Show_Context_Menu(Me.CON_MEN, sender)
    End Sub

    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' The constructor makes the new instance an MDI child as well, and both forms are passed
        ' to Open_Duplicate_Form.
        Dim newform As New CalcHoopStress()
        Open_Duplicate_Form(Me, newform)
    End Sub
End Class
