Option Strict Off
Option Explicit On


Partial Friend Class CalcPDesign
	Inherits System.Windows.Forms.Form
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    ''' <summary>
    ''' Reads every input and converts it to calculation units. It validates all inputs except the
    ''' one being solved, then runs Calc_API_T with the combined service factor. Finally it writes
    ''' the solved value back in display units. It returns 1 on success and 0 when a check fails or
    ''' no item is selected.
    ''' </summary>
    Private Function Calculate_API_T() As Short
        Dim CALC_VAR As String
        Dim D As Single
        Dim DUS_FACT As Single
        Dim TUS As String
        Dim T As Single
        Dim S As Single
        Dim HDS_FACT As Single
        Dim D_FACT As Single
        Dim P As Single
        Dim PDUS As String
        Dim TSF As Single
        Dim TUSF As String
        Dim DSF As Single
        Dim DUSF As String
        Dim T_OUT As Single
        'Set default return value
        Calculate_API_T = 0
        'Determine Diameter Units and Conversion Factor
        TUS = UNIT_LST_DUS.Text
        ' Input diameter and thickness are multiplied by this factor. The solved D or T is divided
        ' by the same factor, so a value makes the round trip in the user's selected units.
        DUS_FACT = FNCT_CALCFACT.Calc_Fact("DUS", TUS, 0)
        'Check for US List Values and assign variable values
        TUS = DAT_LST_OD.Text
        Dim COMP_D As Single
        Dim COMP_ROUGH As Single
        ' When the text is a known size code, D and T come from the lookup and the thickness box
        ' is not read. Otherwise the text is taken as a plain diameter number and the typed
        ' thickness is used.
        If FNCT_PROP.Find_D(TUS, D, T, COMP_D, COMP_ROUGH, 0, 0) = False Then
            D = FNCT_CVAL.CVal(TUS) * DUS_FACT
            T = FNCT_CVAL.CVal(DAT_THICK.Text) * DUS_FACT
        End If
        'Enduse and Design Pressure Units
        TUS = UNIT_LST_PUS.Text
        PDUS = UNIT_LST_DPUS.Text
        HDS_FACT = FNCT_CALCFACT.Calc_Fact("PUS", TUS, 0)
        S = FNCT_CVAL.CVal(DAT_HDS.Text) * HDS_FACT
        ' Design pressure has its own unit list, separate from the strength unit, so it gets its
        ' own factor. D_FACT is kept for converting a solved pressure back to display units.
        D_FACT = FNCT_CALCFACT.Calc_Fact("PUS", PDUS, 0)
        P = FNCT_CVAL.CVal(DAT_DP.Text) * D_FACT
        'Get TSF and DF
        '(only for calculation, do not alter display)
        TUSF = DAT_LST_TSF.Text
        Dim TUSF_POS As Short
        ' List entries may carry text after the number. Only the part up to the first space is
        ' parsed. For example, "0.5 abc" gives a position of 4, so "0.5 " goes to CVal. With no
        ' space, InStr returns 0 and the whole text is used.
        TUSF_POS = InStr(1, TUSF, " ")
        If TUSF_POS Then TUSF = Strings.Left(TUSF, TUSF_POS)
        TSF = FNCT_CVAL.CVal(TUSF)
        DUSF = DAT_LST_DF.Text
        Dim DUSF_POS As Short
        DUSF_POS = InStr(1, DUSF, " ")
        If DUSF_POS Then DUSF = Strings.Left(DUSF, DUSF_POS)
        DSF = FNCT_CVAL.CVal(DUSF)
        'Check Results and display values
        If D <= 0 And CALC_ITEM <> CalcSel.M_OD Then
            MsgBox("Unacceptable Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_OD.Focus()
            Exit Function
        End If
        If P <= 0 And CALC_ITEM <> CalcSel.M_P Then
            MsgBox("Unacceptable Design Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_DP.Focus()
            Exit Function
        End If
        If S <= 0 And CALC_ITEM <> CalcSel.M_S Then
            MsgBox("Unacceptable Hydrostatic Strength Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_HDS.Focus()
            Exit Function
        End If
        If T <= 0 And CALC_ITEM <> CalcSel.M_T Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Function
        End If
        ' The wall must be less than half the diameter. For example, D = 4 with T = 2 gives 4 >=
        ' 4, which is rejected. The check is skipped when thickness or diameter is the unknown.
        If 2 * T >= D And CALC_ITEM <> CalcSel.M_T And CALC_ITEM <> CalcSel.M_OD Then
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_THICK.Focus()
            Exit Function
        End If
        ' Neither service factor can be solved for, so both checks apply to every item.
        If DSF <= 0 Then
            MsgBox("Unacceptable Fluid Service Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_DF.Focus()
            Exit Function
        End If
        If TSF <= 0 Then
            MsgBox("Unacceptable Temperature Service Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_LST_TSF.Focus()
            Exit Function
        Else
            Select Case CALC_ITEM
                Case CalcSel.M_OD
                    CALC_VAR = "D"
                Case CalcSel.M_T
                    CALC_VAR = "T"
                Case CalcSel.M_S
                    CALC_VAR = "S"
                Case CalcSel.M_P
                    CALC_VAR = "P"
                Case Else
                    MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Exit Function
            End Select
            ' The fluid and temperature factors are merged into one multiplier. For example, 0.32
            ' × 1.0 = 0.32, which is passed as the single factor argument.
            T_OUT = DSF * TSF
            Calc_API_T(CALC_VAR, D, T, S, P, T_OUT)
            ' Only the solved variable is read back from D, T, S or P after the call. Each one is
            ' divided by the same factor it was scaled by on input.
            Select Case CALC_ITEM
                Case CalcSel.M_OD
                    DAT_LST_OD.Text = Format(D / DUS_FACT, FNCT_DEC.DEC(1).FORMAT_STR)
                Case CalcSel.M_T
                    DAT_THICK.Text = Format(T / DUS_FACT, FNCT_DEC.DEC(1).FORMAT_STR)
                Case CalcSel.M_S
                    DAT_HDS.Text = Format(S / HDS_FACT, FNCT_DEC.DEC(33).FORMAT_STR)
                Case CalcSel.M_P
                    DAT_DP.Text = Format(P / D_FACT, FNCT_DEC.DEC(10).FORMAT_STR)
            End Select
            Calculate_API_T = 1
        End If
    End Function
	''' <summary>
	''' Solves P = (2·S·T / (D − T))·FET for whichever of D, T, S or P is named by CALC_VAR. The
	''' four cases are rearrangements of that one equation. For example, S = 1000, T = 0.2, D = 2
	''' and FET = 0.32 give P = 71.11. Solving T from those D, S, P and FET gives 2 / (1 +
	''' 640/71.11) = 0.2 again. P, T and D − T must be nonzero for the divisions, and an unknown
	''' CALC_VAR changes nothing.
	''' </summary>
	Private Sub Calc_Design_T(ByRef CALC_VAR As String, ByRef D As Single, ByRef T As Single, ByRef S As Single, ByRef P As Single, ByRef FET As Single)
        Select Case CALC_VAR
            Case "D" 'CALCULATE DESIGN DIAMETER
                D = 2 * S * T * FET / P + T
            Case "T" 'find thickness for a known diameter 
                T = D / (1 + ((2 * S * FET) / P))
            Case "S" 'this calculates the hoop stress of the material 
                S = P * (D - T) / (2 * T * FET)
            Case "P" 'this calculates an allowable pressure P
                P = ((2 * S * T) / (D - T)) * FET
        End Select
    End Sub
	''' <summary>
	''' Solves P = (2·S / (DR − 1))·FET. For example, DR = 11, S = 1000 and FET = 0.32 give P = 64,
	''' and solving DR from P = 64 returns 2·1000·0.32/64 + 1 = 11. DR must not be 1, and P must be
	''' nonzero when solving DR.
	''' </summary>
	Private Sub Calc_Design_DR(ByRef CALC_VAR As String, ByRef DR As Single, ByRef S As Single, ByRef P As Single, ByRef FET As Single)
        Select Case CALC_VAR
            Case "DR" 'CALCULATE DIMENSIONAL RATIO
                DR = ((2 * S * FET) / P) + 1
            Case "S" 'CALCULATE HOOP STRESS
                S = P * (DR - 1) / (2 * FET)
            Case "P" 'CALCULATE ALLOWABLE PRESSURE
                P = ((2 * S) / (DR - 1)) * FET
        End Select
    End Sub
    ''' <summary>
    ''' Each caption label is passed together with the input it describes, so Calc_Click works on
    ''' that label and field pair.
    ''' </summary>
    Public Sub CALC_LBL_DP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_DP.Click
        Calc_Click(CALC_LBL_DP, DAT_DP)
    End Sub
    Private Sub CALC_LBL_HDS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_HDS.Click
        Calc_Click(CALC_LBL_HDS, DAT_HDS)
    End Sub
    Private Sub CALC_LBL_OD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_OD.Click
        Calc_Click(CALC_LBL_OD, DAT_LST_OD)
    End Sub
    Private Sub CALC_LBL_THICK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_THICK.Click
        Calc_Click(CALC_LBL_THICK, DAT_THICK)
    End Sub
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' The form is cleared before CALC_OK is raised and Calculate runs, so this run starts from
        ' cleared results.
        Clear_Form()
        CALC_OK = 1
        Calculate()
    End Sub
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' The prompt appears only for a calculation loaded from or saved to a file that has
        ' changed. Cancel aborts the close, and No closes without saving.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If
        ' When the Close button carries the Apply caption, the design pressure and its unit are
        ' written to the shared globals and DESIGN_P_OPEN is cleared. The match is exact,
        ' including the ampersand.
        If CMD_CLOSE.Text = "&Apply..." Then 'APPLY FUNCTION
            DESIGN_P = FNCT_CVAL.CVal(DAT_DP.Text)
            DESIGN_PUS = UNIT_LST_DPUS.Text
            DESIGN_P_OPEN = 0
        End If
        ' Clearing the flag here lets FormClosed write the ini file and lets Deactivate share
        ' values.
        CANCEL_OK = 0
        Me.Close()
    End Sub
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Show_Help_PDF(Me.Name)
    End Sub
	Private Sub CMD_INFO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INFO.Click
        Dim PIPEI As Short
        ' Get_Pipe_Idx returns -1 when the code has no table entry, so only known codes open the
        ' device view.
        PIPEI = FNCT_PROP.Get_Pipe_Idx(DAT_LST_OD.Text)
        If PIPEI <> -1 Then
            Show_Device(0, 0, PIPEI, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = True Then
            ' A successful open resets the calculation flag and clears the form, and the title
            ' then shows the lower-cased file name.
            CALC_OK = 0
            Clear_Form()
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()
        ' APP_CANCEL is set by the dialog that was just shown. The calculation prints only when
        ' that dialog was not cancelled.
        If APP_CANCEL Then Exit Sub
        Print_Calc(Me)
    End Sub
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' File_IO returns "CANCEL" when the user backs out. In that case nothing is saved and the
        ' title is unchanged.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data(FILENAME)
            CHANGED = 0
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub
    Private Sub CMD_SEL_HDS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_HDS.Click
        SET_SELECT_VAL = DAT_HDS.Text
        SET_SELECT_UNIT = UNIT_LST_PUS.Text
        ' The selector style is chosen from the method's item data as set in Load. Ids 6 to 9
        ' match no case, so SET_SELECT_STYLE keeps whatever value it already held.
        Select Case Get_List_Itemdata(LST_METHOD)
            Case 0, 1
                SET_SELECT_STYLE = 11
            Case 2 To 4
                SET_SELECT_STYLE = 8
            Case 5
                SET_SELECT_STYLE = 12
        End Select
        SelectData.ShowDialog()
        If APP_CANCEL Then Exit Sub
        ' The chosen strength and unit are copied back only after the dialog is accepted, and then
        ' CK_Calc runs with the new values.
        DAT_HDS.Text = SET_SELECT_VAL
        Set_List(UNIT_LST_PUS, SET_SELECT_UNIT)
        CK_Calc()
    End Sub
	Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
        ' The current code seeds the pipe selector. The list is updated only when the selection is
        ' accepted.
        PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL Then Exit Sub
        Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)
    End Sub
    Private Sub DAT_DP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DP.Enter
        Form_Got_Focus(DAT_DP)
    End Sub
	Private Sub DAT_DP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_DP.KeyPress
		Dim KeyAscii As Short
		' Form_Key_Press_Clear returns the key code, and Return triggers CK_Calc. The same pattern
		' is repeated in every input's KeyPress handler.
		KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = System.Windows.Forms.Keys.Return Then CK_Calc()
	End Sub
    Private Sub DAT_HDS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_HDS.Enter
        Form_Got_Focus(DAT_HDS)
    End Sub
	Private Sub DAT_HDS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_HDS.KeyPress
		Dim KeyAscii As Short
		KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = System.Windows.Forms.Keys.Return Then CK_Calc()
	End Sub
	Private Sub DAT_LST_DF_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_DF.SelectedIndexChanged
        ' Errors from reading the method's item data are ignored here, and CK_Calc runs whether or
        ' not that read succeeds.
        On Error Resume Next
        Select Case Get_List_Itemdata(LST_METHOD)
            Case 5
            Case Else
        End Select
        On Error GoTo 0
        CK_Calc()
    End Sub
    Private Sub DAT_LST_DF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_DF.KeyPress
        Dim KeyAscii As Short
        KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub
	''' <summary>
	''' On a table hit, this fills the thickness converted to display units. It also fills the
	''' strength when the lookup returns a nonzero SMYS. Set_Calc receives 1 for the thickness when it
	''' came from the table and 0 when it did not.
	''' </summary>
	Private Sub DAT_LST_OD_SelectedIndexChanged_rev1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim D_X, T_X, COMP_D, COMP_ROUGH, EFF, SMYS As Single
        Dim CODE As String
        'Check For List Item
        CODE = DAT_LST_OD.Text
        If FNCT_PROP.Find_D(CODE, D_X, T_X, COMP_D, COMP_ROUGH, EFF, SMYS) Then
            DAT_THICK.Text = Format(T_X / FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), FNCT_DEC.DEC(1).FORMAT_STR)
            If Not SMYS = 0 Then DAT_HDS.Text = Format(SMYS / FNCT_CALCFACT.Calc_Fact("PUS", UNIT_LST_PUS.Text, 0), FNCT_DEC.DEC(33).FORMAT_STR)
            Set_Calc(DAT_THICK, 1, 0, TT)
        Else
            Set_Calc(DAT_THICK, 0, 0, TT)
        End If
        CK_Calc()
    End Sub
    Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress
        Dim KeyAscii As Short
        ' Any keystroke in the size field passes 0 to Set_Calc for the thickness before the key is
        ' handled.
        Set_Calc(DAT_THICK, 0, 0, TT)
        KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub
    Private Sub DAT_LST_TSF_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_TSF.SelectedIndexChanged
        CK_Calc()
    End Sub
    Private Sub DAT_LST_TSF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_TSF.KeyPress
        Dim KeyAscii As Short
        KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub
    Private Sub DAT_THICK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_THICK.Enter
        Form_Got_Focus(DAT_THICK)
    End Sub
    Private Sub DAT_THICK_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_THICK.KeyPress
        Dim KeyAscii As Short
        KeyAscii = Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = System.Windows.Forms.Keys.Return Then CK_Calc()
    End Sub
    ''' <summary>
    ''' Leaving the form publishes its pipe and pressure values under FORMNO, unless it is
    ''' being cancelled or PREF(2) is off. When the diameter caption contains "Ratio", the code,
    ''' thickness and unit are not written, so they stay as Clear_Share left them.
    ''' </summary>
    Private Sub CalcPDesign_Deactivate(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK <> 0 Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
        SHARED_FORMNO = FORMNO
        SHARED_FORM = Me
        Clear_Share(APPFORM(FORMNO).STYLE)
        With SHARED_PIPE_DATA
            If InStr(1, CALC_LBL_OD.Text, "Ratio") = 0 Then
                .CODE = DAT_LST_OD.Text
                .THICK = DAT_THICK.Text
                .DUS = UNIT_LST_DUS.Text
            End If
            .P1 = DAT_DP.Text
            .PUS = UNIT_LST_DPUS.Text
        End With
    End Sub
	''' <summary>
	''' Sets up units, the method list and number formats under the FORM_LOADING flag, then arms the
	''' one-time shared-data import in Paint through FIRST_PAINT.
	''' </summary>
	Private Sub CalcPDesign_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CALC_OK = 0
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        Enable_Help_CMD(Me.Name, CMD_HELP)
        APPFORM(FORMNO).STYLE = 1
        Make_List_Units(UNIT_LST_DUS, "DUS", -1)
        Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        Make_List_Units(UNIT_LST_DPUS, "PUS", -1)
        With LST_METHOD
            .Items.Clear()
            ' The second argument is the method id that Get_List_Itemdata returns. The list is in
            ' alphabetical order, which differs from id order, so branches must test ids and not
            ' positions.
            .Items.Add(New LISTITEM("API 15LE - Dimension Ratio Method", 4))
            .Items.Add(New LISTITEM("API 15LE - Wall Thickness Method", 3))
            .Items.Add(New LISTITEM("ASME B31.8 - 2007", 5))
            .Items.Add(New LISTITEM("CSA Z662 12.4.2 - Distribution Pipe (DR) - HDB Rated", 8))
            .Items.Add(New LISTITEM("CSA Z662 12.4.2 - Distribution Tubing (WT) - HDB Rated", 9))
            .Items.Add(New LISTITEM("Plastics Pipe Institute", 2))
            .Items.Add(New LISTITEM("US DOT 192.121 - 2011 - Dimension Ratio Method", 1))
            .Items.Add(New LISTITEM("US DOT 192.121 - 2011 - Wall Thickness Method", 0))
            .Items.Add(New LISTITEM("US DOT 192.121 - 2019 - Dimension Ratio Method", 7))
            .Items.Add(New LISTITEM("US DOT 192.121 - 2019 - Wall Thickness Method", 6))
        End With
        ' The DEC(33) format is set before Form_Initialize runs, and Calculate_API_T and the
        ' thickness lookup use it when displaying strength.
        DEC(33).FORMAT_STR = Set_Dec(0)
        Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        FIRST_PAINT = -1
        FORM_LOADING = 0
    End Sub
    Private Sub CalcPDesign_Paint(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim D, T, ID, ROUGH As Single
        If FIRST_PAINT = 0 Then GoTo EXIT_SUB
        If PREF(PREF_IDX_SHARE_DATA) Then
            ' A result of 0 imports nothing and 2 calls Set_Shared_Form. Any other result copies
            ' the shared pipe and pressure values into the fields.
            Select Case Ck_Shared_Form(FORMNO)
                Case Is = SHARE_FORMNO.NONE
                Case Is = SHARE_FORMNO.SAME
                    Set_Shared_Form(Me)
                Case Else
                    With SHARED_PIPE_DATA
                        If MakeStr(.CODE) <> "" Then
                            Set_List(UNIT_LST_DUS, .DUS)
                            ' A code with no table entry keeps the shared thickness text. A known
                            ' code takes its thickness from Find_D instead.
                            If Get_Pipe_Idx(.CODE) < 0 Then
                                DAT_LST_OD.Text = .CODE
                                If .THICK <> "" Then DAT_THICK.Text = .THICK
                            Else
                                DAT_LST_OD.Text = .CODE
                                Find_D(.CODE, D, T, ID, ROUGH, 0, 0)
                                DAT_THICK.Text = Format(T / FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), FNCT_DEC.DEC(1).FORMAT_STR)
                            End If
                            ' The unit handler is called directly, so its handling runs for the
                            ' unit just restored.
                            UNIT_LST_DUS_SelectedIndexChanged(UNIT_LST_DUS, New System.EventArgs())
                        End If
                        If .P1 <> "" Then
                            DAT_DP.Text = .P1
                            Set_List(UNIT_LST_DPUS, .PUS)
                        End If
                    End With
            End Select
        End If
        FIRST_PAINT = 0
        ' CHANGED is cleared only after the one-time import, not on later repaints.
        CHANGED = 0
EXIT_SUB:
    End Sub
	Private Sub CalcPDesign_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim FILE_NAME As String
        ' The ini file is named after the form inside FRM_INI_PATH. It is written only when the
        ' form was not cancelled, while Save_Form runs on every close.
        FILE_NAME = FRM_INI_PATH & Me.Name & ".ini"
        If CANCEL_OK = 0 Then Save_Data(FILE_NAME)
        Save_Form(Me, FORMNO, 0, 1)
    End Sub
End Class
