Option Strict Off
Option Explicit On

''' <summary>
''' Manages the entries of a pipe-component ListBox and reads engineering values back out of their
''' text. Each entry is a string whose first letter marks a pipe (P) or a fitting (F), followed by a
''' size or type and then a "  L: &lt;length&gt; &lt;unit&gt;" or "  Qty: &lt;count&gt;" tail. The
''' add, insert and edit functions share the modal SetComponent dialog through module-level state.
''' They enable its pipe and fitting tabs, show it, then read APP_CANCEL and the COMP_VAL string it
''' leaves behind. The Get_ functions parse those strings and resolve sizes through Find_D or the
''' FTG table, and Get_Comp_Values sums equivalent lengths for a main line and two relief branches.
''' </summary>
Module FNCT_COMP
	'This file contains Global Subroutines & Functions which are
	'used to manipulate the Components in Pipe Components (Treat)
	' - insert/add/delete - Pipes or fittings
	' - read pipes & fittings from the list
	'  Ver 5.0.16 - Change version # to 5.0
	'  Ver 5.0.18 - Saved Ver # only
	'  Ver 5.0.23 - Reformat Code
	'****************************************************************
	Public SET_COMP_RV_FITTING As Short
	' SET_COMP_RV_FITTING = use in case you are forcing Comp type to RV Fitting
	' SUCCEED is True (-1), the value SetComponent's Cancel leaves in APP_CANCEL and the
	' value SetComponent tests SET_COMP_RV_FITTING for; FAIL is False (0)
	Public Const SUCCEED As Short = -1
	Public Const FAIL As Short = 0

	'****************************************************************
	'* Function : Comp_Del                                          *
	'****************************************************************
    Function Comp_Del(ByRef LST As ListBox) As Short
        ' With nothing selected (SelectedIndex -1) the list is left as is, and a failure inside
        ' RemoveAt is swallowed by On Error Resume Next.
        Dim COMP_IDX As Short

        'Try to delete pipe or fitting, returning fail if nothing selected
        Comp_Del = FAIL
        COMP_IDX = LST.SelectedIndex
        If COMP_IDX >= 0 Then
            On Error Resume Next
            Call LST.Items.RemoveAt(COMP_IDX)
            On Error GoTo 0
        Else
            Comp_Del = FAIL
        End If

    End Function
	'****************************************************************
	'* Function : Comp_Insert                                       *
	'****************************************************************
    Function Comp_Insert(ByRef LST As ListBox, ByRef PIPE_OK As Short, ByRef FITTING_OK As Short) As Short
        ' The new entry goes in at the selected index, pushing the selected item down, so with no
        ' selection nothing can be inserted.
        Dim COMP_IDX As Short

        'Try to insert an empty pipe or empty fitting
        Comp_Insert = FAIL
        COMP_IDX = LST.SelectedIndex
        If COMP_IDX >= 0 Then
            'IF we are inserting a RV Fitting flag the COMP Add Module
            If FITTING_OK = 2 Then
                ' FITTING_OK = 2 flags relief-valve mode through the form's Tag, unlike Comp_Add,
                ' which uses SET_COMP_RV_FITTING. DoEvents lets pending messages run before the
                ' dialog opens.
                SetComponent.Tag = "RV_LIST"
                Application.DoEvents()
            End If

            'Set to handle as PIPE
            If PIPE_OK <> 0 Then SetComponent.TB.TabPages(0).Enabled = True Else SetComponent.TB.TabPages(0).Enabled = False

            'Set to handle as FITTING
            If FITTING_OK <> 0 Then SetComponent.TB.TabPages(1).Enabled = True Else SetComponent.TB.TabPages(1).Enabled = False

            ' Tab 0 takes pipe input and tab 1 takes fitting input, and the caller's flags decide
            ' which of them is usable.
            SetComponent.CMD_ADD.Text = "Insert"
            ' ShowDialog blocks until SetComponent closes. Its outcome arrives in the globals
            ' APP_CANCEL, where SUCCEED means cancelled, and COMP_VAL, the entry text inserted
            ' below.
            Call SetComponent.ShowDialog()
            If APP_CANCEL = SUCCEED Then
                Comp_Insert = FAIL
            Else
                On Error Resume Next
                LST.Items.Insert(COMP_IDX, COMP_VAL)
                On Error GoTo 0
            End If
        Else
            Comp_Insert = FAIL
        End If

    End Function
	'****************************************************************
	'* Function : Comp_Edit                                       *
	'****************************************************************
    Function Comp_Edit(ByRef LST As ListBox, ByVal PIPE_OK As Short, ByVal FITTING_OK As Short) As Short
        ' PIPE_OK and FITTING_OK are ByVal here, so the overrides below change only the local
        ' copies.
        Dim COMP_IDX As Short

        'Try to get the Pipe/Fitting selected to edit - exit if none
        COMP_IDX = LST.SelectedIndex
        If COMP_IDX < 0 Then
            ' Returning here sets no result, so the caller gets the Short default of 0.
            Exit Function
        End If

        'See if user wanted to restrict the edit of components based on
        'the item selected
        COMP_VAL = MakeStr((LST.Items.Item(COMP_IDX).ToString))
        ' COMP_VAL now holds the selected entry's text before the dialog opens. Its leading letter
        ' narrows the edit: P disables fittings, F disables pipes, and any other letter disables
        ' fittings as P does. An empty entry returns FAIL.
        If Len(COMP_VAL) <> 0 Then
            Select Case UCase(Left(COMP_VAL, 1))
                Case "P"
                    FITTING_OK = False
                Case "F"
                    PIPE_OK = False
                Case Else
                    FITTING_OK = False
            End Select
            'No item selected - so exit
        Else
            Comp_Edit = FAIL
            Exit Function
        End If

        'Adjust Compmnent Add form to allow editting a pipe/fitting
        If PIPE_OK <> 0 Then SetComponent.TB.TabPages(0).Enabled = True Else SetComponent.TB.TabPages(0).Enabled = False

        'Adjust Compmnent Add form to allow editting a fitting
        If FITTING_OK <> 0 Then SetComponent.TB.TabPages(1).Enabled = True Else SetComponent.TB.TabPages(1).Enabled = False

        'Adjust Compmnent Add form for editting the Pipe/Fitting selected - and display
        SetComponent.CMD_ADD.Text = "Apply"
        Call SetComponent.ShowDialog()

        'The pipe/fitting values have been changed - so delete the pipe/fitting 
        'in the Pipe Component list and insert the new one
        If APP_CANCEL = SUCCEED Then
            Comp_Edit = FAIL
        Else
            On Error Resume Next
            ' The entry is replaced by removing it and inserting the new text at the same index,
            ' which keeps its position in the list.
            LST.Items.RemoveAt(COMP_IDX)
            LST.Items.Insert(COMP_IDX, COMP_VAL)
            On Error GoTo 0
        End If

    End Function
	'****************************************************************
	'* Function : Comp_Add                                          *
	'****************************************************************
    Function Comp_Add(ByRef LST As ListBox, ByRef PIPE_OK As Short, ByRef FITTING_OK As Short) As Short
        ' COMP_VAL is cleared before the dialog runs, and the resulting entry is appended at the
        ' end whatever is selected.
        COMP_VAL = ""
        ' 0 tells the caller the list has changed; a cancel returns True (-1), as every caller tests it.
        Comp_Add = 0

        'Initialize the condition of the COMP_ADD dialog for a RV
        'so that the add list will allow the addition of a RV_FIT to a list
        'for specific Relief Valve Piping Methods
        SET_COMP_RV_FITTING = FAIL
        ' SET_COMP_RV_FITTING is reset on every call, so relief-valve mode only lasts for an add
        ' requested with FITTING_OK = 2.
        If FITTING_OK = 2 Then SET_COMP_RV_FITTING = SUCCEED

        'Adjust Compmnent Add form to allow inputting a pipe
        If PIPE_OK <> 0 Then SetComponent.TB.TabPages(0).Enabled = True Else SetComponent.TB.TabPages(0).Enabled = False

        'Adjust Compmnent Add form to allow Fittings
        If FITTING_OK <> 0 Then SetComponent.TB.TabPages(1).Enabled = True Else SetComponent.TB.TabPages(1).Enabled = False

        'Adjust Compmnent Add form for adding a pipe/fitting to a list
        SetComponent.CMD_ADD.Text = "Add"
        Call SetComponent.ShowDialog()

        'Add the pipe/fitting to the list unless the dialog was cancelled
        If APP_CANCEL = SUCCEED Then
            Comp_Add = True
        Else
            On Error Resume Next
            LST.Items.Add(COMP_VAL)
            On Error GoTo 0
        End If

    End Function
	'****************************************************************
	'* Function : Get_Comp_D                                        *
	'****************************************************************
    Function Get_Comp_D(ByRef COMP_STR As String) As Single
        ' Returns 0 for entries that are neither P nor F, for pipes Find_D does not recognise, and
        ' for fittings with no FTG match.
        Dim F_IDX As Short
        Dim COMP_TRIM As String
        Dim COMP_TYPE As String
        Dim FTG_TYPE As String
        Dim EQ_D As Single
        Dim EQ_R As Single
        Dim EQ_OD As Single
        Dim EQ_T As Single

        COMP_TRIM = ""
        Get_Comp_D = 0.0#

        'Extra Blanks from the Pipe Component string
        COMP_TRIM = Trim(COMP_STR)

        'Find Fitting Type if Fitting - else return "0" if Pipe
        Select Case Left(COMP_TRIM, 1)
            Case "P"
                COMP_TYPE = Get_Comp_Size(COMP_TRIM)
                If Find_D(COMP_TYPE, EQ_OD, EQ_T, EQ_D, EQ_R) = True Then
                    Get_Comp_D = EQ_D
                End If
            Case "F"
                COMP_TYPE = Get_Comp_Size(COMP_TRIM)
                ' Linear search of FTG(1..FTG_CNT) by exact type text. The first match wins, and
                ' its tabulated EQ_D is scaled by the Calc_Fact factor for its DUS units.
                For F_IDX = 1 To FTG_CNT
                    FTG_TYPE = MakeStr(FTG(F_IDX).TYPE)
                    If COMP_TYPE = FTG_TYPE Then
                        Get_Comp_D = CSng(FTG(F_IDX).EQ_D * Calc_Fact("DUS", FTG(F_IDX).DUS))
                        Exit For
                    End If
                Next F_IDX
        End Select

    End Function
	'****************************************************************
	'* Function : Get_Comp_Size                                     *
	'****************************************************************
    Function Get_Comp_Size(ByRef COMP_STR As String) As String
        Dim COMPSTR_TRIM As String
        Dim TEMPSTR As String
        Dim P_STR As String
        Dim IDX As Short

        COMPSTR_TRIM = ""
        TEMPSTR = ""
        P_STR = ""

        'Strip Extra Blanks from Pipe Line
        COMPSTR_TRIM = Trim(COMP_STR)

        'Find Pipe & Fitting Size
        Select Case Left(COMPSTR_TRIM, 1)
            Case "P"
                ' Both markers begin with two spaces. The size is the text before the marker minus
                ' its first three characters. A missing marker makes InStr return 0 and Left is
                ' then given -1, which raises an error, so every entry must carry its marker.
                IDX = InStr(1, COMPSTR_TRIM, "  L: ")
                TEMPSTR = Left(COMPSTR_TRIM, IDX - 1)
                P_STR = Mid(TEMPSTR, 4)
            Case "F"
                IDX = InStr(1, COMPSTR_TRIM, "  Qty: ")
                TEMPSTR = Left(COMPSTR_TRIM, IDX - 1)
                P_STR = Mid(TEMPSTR, 4)
            Case Else
        End Select
        Get_Comp_Size = P_STR

    End Function
	'****************************************************************************
	'* Function : Get_Comp_Values                                               *
	'* How to Use Get_Comp_Values Function:                                     *
	'*  - Get_Comp_Values gets the LAST pipe & fitting values of a pipe element *
	'*  - The "EQ" constant is used to define LAST pipe/fitting values         *
	'*      EQ = 0: Get pipe & fitting values of the SMALLEST diameter         *
	'*      EQ = 1: Get pipe & fitting values of the BIGGEST diameter          *
	'*      EQ = 99: Get pipe & fitting values of specified pipe diameter      *
	'*          (Use PIPE_EQ_FIT subroutine to initiaize D = Equiv. Diam.)     *
	''*  - The "L" variables return the total equivalent length of EACH DIAMETER*
	'*                                                                         *
	'* Example: To calc. the total pipe & fitting volume of a specified pipe  *
	'*          you need to know the pipe & fitting diameters & sum the       *
	'*          volume for each smaller diameter section as a geometric reduc *
	'*                                                                         *
	'* Notes:                                                                  *
	'*  - This function calc PIPE R value & diameteras the minimum of all size *
	'*  - Use this Function to return values for a specific size (EQ = 1 or 2) *
	'*    OR the Min or Max Values of a Pipe Element (EQ = 0")                 *
	'*    OR you can initialize for specified values by calling the            *
	'*       PIPE_EQ_FITT subroutine and then passing the diameter in the      *
	'*       "EQ_D" Variable & setting "EQ=99"                                 *
	'*                                                                         *
	'* Where:                                                                  *
	'*  COMP_LST   = Component list containing Pipe & Fitting info             *
	'*  EQ         = Look for specific diameter (>=0); "99" if given D to find *
	'*  D_EQ       = Pipe diameter calculated based on EQ                      *
	'*  L_EQ_B1    = Pipe Length for Branch 1 with EQ Diameter                 *
	'*  R_EQ       = Pipe Roughness calculated based on EQ                     *
	'*  L_B2_B2    = Pipe Length for Branch 2 with EQ Diameter                 *
	'*                                                                         *
	'****************************************************************************
	Sub Get_Comp_Values(ByRef LST As Windows.Forms.ListBox, ByRef EQ As Short, ByRef D_EQ As Single, ByRef L_EQ As Single, ByRef R_EQ As Single, Optional ByRef L_B1 As Single = 0.0#, Optional ByRef D_B1 As Single = 0.0#, Optional ByRef L_B2 As Single = 0.0#, Optional ByRef D_B2 As Single = 0.0#)
		' Makes a single pass in list order. Each pipe's length and each fitting's
		' quantity-weighted equivalent length is converted to the reference diameter D_EQ and
		' added to the current group's total, and each group's smallest diameter is tracked. After
		' the loop, every total is re-expressed at that smallest diameter, which is returned as
		' the group's diameter.
		Dim COMP_TRIM As String
		Dim COMP_TYPE As String
        Dim EQ_D_RSLT As Single
		Dim EQ_R_RSLT As Single
		Dim EQ_T_RSLT As Single
		Dim L_EQ_TEMP As Single
		Dim IDX As Short
		Dim S_IDX As Short
		Dim E_IDX As Short
		Dim CNT As Short
		Dim COMP_OD As Single
		Dim FTG_TYPE As String
		Dim EQ_FTG_TYPE As String
		Dim COMP_TEST_B1 As Single
		Dim COMP_TEST_B2 As Single
		Dim COMP_BRANCH As Short
		Dim COMP_B1_FLAG As Short
		Dim COMP_B2_FLAG As Short
		Dim COMP_TEST As Single

		'Zero out variables
		COMP_TRIM = ""
		' An empty list exits just below with D_EQ, R_EQ and L_EQ at 0. L_B1 and L_B2 are never
		' cleared here, so the branch sums build on whatever values the caller passes in.
		D_EQ = 0.0#
		R_EQ = 0.0#
		L_EQ = 0.0#
		' The 999999 sentinels let the first diameter seen in each group become its running
		' minimum.
		COMP_TEST = 999999.0#
		COMP_TEST_B1 = 999999.0#
		COMP_TEST_B2 = 999999.0#
		COMP_B1_FLAG = 0
		COMP_B2_FLAG = 0

		'Make sure that there are components defined in the list
		If LST.Items.Count = 0 Then Exit Sub

		'Read through the Component list & assign the values
		For IDX = 0 To LST.Items.Count - 1
			COMP_TRIM = Trim(LST.Items.Item(IDX).ToString)
			Select Case Left(COMP_TRIM, 1)
				Case "P"		'This element is a Pipe
					S_IDX = InStr(1, COMP_TRIM, "  L: ")
					COMP_TYPE = Left(COMP_TRIM, S_IDX - 1)
					COMP_TYPE = Mid(COMP_TYPE, 4)
					EQ_D_RSLT = CVal(COMP_TYPE)
                    ' Pipes that Find_D does not recognise add nothing. With EQ = 99, the diameter
                    ' used is COMP_OD, the outside diameter Find_D returns, instead of EQ_D_RSLT.
                    If Find_D(COMP_TYPE, COMP_OD, EQ_T_RSLT, EQ_D_RSLT, EQ_R_RSLT) = True Then
                        Select Case EQ
                            Case 99     'Use specified value of pipe to find Eq. Length
                                EQ_D_RSLT = COMP_OD
                            Case Else
                        End Select
                        ' D_EQ is set by the first component handled, pipe or fitting, and becomes
                        ' the reference diameter that every later length is converted to. R_EQ
                        ' comes only from the first recognised pipe.
                        If D_EQ = 0 Then D_EQ = EQ_D_RSLT
                        If R_EQ = 0 Then R_EQ = EQ_R_RSLT
                        ' The length is the text from just after "  L: " to the next space, and
                        ' the unit is everything after that space. For example, "  L: 250 <unit>"
                        ' gives 250 * Calc_Fact("LUS", <unit>).
                        E_IDX = InStr(S_IDX + 5, COMP_TRIM, " ")
                        L_EQ_TEMP = CVal(Mid(COMP_TRIM, S_IDX + 5, E_IDX - (S_IDX + 5)))
                        FTG_TYPE = Mid(COMP_TRIM, E_IDX + 1)
                        L_EQ_TEMP = L_EQ_TEMP * Calc_Fact("LUS", FTG_TYPE)
                        ' COMP_BRANCH starts at 0, is raised only by a relief-branch fitting, and
                        ' is never reset. Entries before the first marker go to L_EQ, entries
                        ' after "RELIEF BRANCH - FIRST" go to L_B1, and entries after "RELIEF
                        ' BRANCH - SECOND" go to L_B2. Each group also tracks its own smallest
                        ' diameter.
                        Select Case COMP_BRANCH
                            Case 2
                                COMP_B2_FLAG = 1
                                L_B2 = L_B2 + (Equiv_Pipe_L(D_EQ, EQ_D_RSLT, L_EQ_TEMP, EQ))
                                If EQ_D_RSLT < COMP_TEST_B2 Then COMP_TEST_B2 = EQ_D_RSLT
                            Case 1
                                COMP_B1_FLAG = 1
                                L_B1 = L_B1 + (Equiv_Pipe_L(D_EQ, EQ_D_RSLT, L_EQ_TEMP, EQ))
                                If EQ_D_RSLT < COMP_TEST_B1 Then COMP_TEST_B1 = EQ_D_RSLT
                            Case Else
                                L_EQ = L_EQ + (Equiv_Pipe_L(D_EQ, EQ_D_RSLT, L_EQ_TEMP, EQ))
                                If EQ_D_RSLT < COMP_TEST Then COMP_TEST = EQ_D_RSLT
                        End Select
                    End If
                Case "F"		'This Element is a Fitting
                    S_IDX = InStr(1, COMP_TRIM, "  Qty: ")
                    COMP_TYPE = Left(COMP_TRIM, S_IDX - 1)
                    COMP_TYPE = Mid(COMP_TYPE, 4)
                    ' The branch switch happens before the table lookup, so the marker fitting's
                    ' own length, if its type is in FTG, counts toward the new branch. This
                    ' comparison ignores case, but the FTG match below is exact.
                    If UCase(MakeStr(COMP_TYPE)) = "RELIEF BRANCH - FIRST" Then
                        COMP_BRANCH = 1
                    ElseIf UCase(MakeStr(COMP_TYPE)) = "RELIEF BRANCH - SECOND" Then
                        COMP_BRANCH = 2
                    End If
                    ' The quantity text starts right after the seven-character "  Qty: " marker,
                    ' and each fitting's Equiv_Fit_L length at D_EQ is multiplied by it.
                    L_EQ_TEMP = CVal(Mid(COMP_TRIM, S_IDX + 7))
                    For CNT = 1 To FTG_CNT
                        EQ_FTG_TYPE = MakeStr(FTG(CNT).TYPE)
                        If COMP_TYPE = EQ_FTG_TYPE Then
                            EQ_D_RSLT = CSng(FTG(CNT).EQ_D * Calc_Fact("DUS", FTG(CNT).DUS))
                            ' A fitting sets D_EQ if it is the first component. R_EQ is copied
                            ' from a pipe first; a list of fittings alone takes the fitting
                            ' roughness kept in EQ_R_RSLT after the loop.
                            If D_EQ = 0 Then D_EQ = EQ_D_RSLT

                            Select Case COMP_BRANCH
                                Case 2
                                    COMP_B2_FLAG = 1
                                    L_B2 = L_B2 + (Equiv_Fit_L(D_EQ, CNT, EQ) * L_EQ_TEMP)
                                    If EQ_D_RSLT < COMP_TEST_B2 Then COMP_TEST_B2 = EQ_D_RSLT
                                Case 1
                                    COMP_B1_FLAG = 1
                                    L_B1 = L_B1 + (Equiv_Fit_L(D_EQ, CNT, EQ) * L_EQ_TEMP)
                                    If EQ_D_RSLT < COMP_TEST_B1 Then COMP_TEST_B1 = EQ_D_RSLT
                                Case Else
                                    L_EQ = L_EQ + (Equiv_Fit_L(D_EQ, CNT, EQ) * L_EQ_TEMP)
                                    If EQ_D_RSLT < COMP_TEST Then COMP_TEST = EQ_D_RSLT
                            End Select

                            ' Make sure a valid R value has been set
                            If EQ_R_RSLT = 0.0# Then EQ_R_RSLT = CSng(FTG(CNT).EQ_R * Calc_Fact("DUS", FTG(CNT).DUS))

                            Exit For
                        End If
                    Next CNT
            End Select
        Next IDX

        'see if a valid pipe roughness is defined
        If R_EQ = 0.0# Then R_EQ = EQ_R_RSLT
        If R_EQ = 0.0# Then R_EQ = 0.0007

        'Size shortest segment as the diameter of the pipeline
        L_EQ = Equiv_Pipe_L(COMP_TEST, D_EQ, L_EQ, EQ)
        ' The L_EQ conversion above and the branch conversions below must come before D_EQ is
        ' overwritten, because they convert from the first-component D_EQ.

        'Size by the smallest size set in the loop
        If COMP_B1_FLAG <> 0 Then
            ' The flags record whether any entry landed in a branch; an unused branch reports 0
            ' length and 0 diameter rather than its 999999 sentinel.
            L_B1 = Equiv_Pipe_L(COMP_TEST_B1, D_EQ, L_B1, EQ)
            D_B1 = COMP_TEST_B1
        Else
            L_B1 = 0.0#
            D_B1 = 0.0#
        End If

        If COMP_B2_FLAG <> 0 Then
            L_B2 = Equiv_Pipe_L(COMP_TEST_B2, D_EQ, L_B2, EQ)
            D_B2 = COMP_TEST_B2
        Else
            L_B2 = 0.0#
            D_B2 = 0.0#
        End If

        D_EQ = COMP_TEST

    End Sub
	'****************************************************************
	'* Function : Get_Comp_L                                        *
	'****************************************************************
    Function Get_Comp_L(ByRef COMP_STR As String) As Single
        ' Only pipes have a length here; fittings and other entries return 0. The parsing matches
        ' Get_Comp_Values: the number between "  L: " and the next space, scaled by
        ' Calc_Fact("LUS", unit text).
        Dim COMP_TRIM As String
        Dim F_TYPE As String
        Dim COMP_LEN As Single
        Dim IDX As Short
        Dim IDX_P As Short

        COMP_TRIM = ""
        Get_Comp_L = 0.0#

        'Extra Blanks from the Pipe Component string
        COMP_TRIM = Trim(COMP_STR)

        'Find Fitting Type if Fitting - exit if Pipe
        Select Case Left(COMP_TRIM, 1)
            Case "P"
                IDX = InStr(1, COMP_TRIM, "  L: ")
                IDX_P = InStr(IDX + 5, COMP_TRIM, " ")
                COMP_LEN = CVal(Mid(COMP_TRIM, IDX + 5, IDX_P - (IDX + 5)))
                F_TYPE = Mid(COMP_TRIM, IDX_P + 1)
                COMP_LEN = COMP_LEN * Calc_Fact("LUS", F_TYPE)
                Get_Comp_L = COMP_LEN
            Case "F"
            Case Else
        End Select

    End Function
	'****************************************************************
	'* Function : Get_Comp_DT                                       *
	'****************************************************************
    Function Get_Comp_DT(ByRef COMP_STR As String) As Single
        Dim COMP_TRIM As String
        Dim COMP_TYPE As String
        Dim EQ_D_RSLT As Single
        Dim EQ_R_RSLT As Single
        Dim EQ_OD_RSLT As Single
        Dim EQ_T_RSLT As Single

        COMP_TRIM = ""
        Get_Comp_DT = 0.0#

        'Extra Blanks from the Pipe Component string
        COMP_TRIM = Trim(COMP_STR)

        'Find Fitting Type if Fitting - exit if Pipe
        Select Case Left(COMP_TRIM, 1)
            Case "P"
                COMP_TYPE = Get_Comp_Size(COMP_TRIM)
                If Find_D(COMP_TYPE, EQ_OD_RSLT, EQ_T_RSLT, EQ_D_RSLT, EQ_R_RSLT) = True Then
                    ' This is the ratio of the diameter to the T value Find_D returns; fittings,
                    ' unrecognised pipes and other entries give 0.
                    Get_Comp_DT = EQ_D_RSLT / EQ_T_RSLT
                End If
            Case "F"
                Get_Comp_DT = 0.0#
            Case Else
        End Select

    End Function
	'****************************************************************
	'* Function : Get_Comp_Pipe_IDX                                 *
	'****************************************************************
    Function Get_Comp_Pipe_IDX(ByRef COMP_STR As String) As Short
        Dim COMP_TRIM As String
        Dim COMP_TYPE As String

        COMP_TRIM = ""
        ' -1 is returned for fittings and for entries that start with neither P nor F.
        Get_Comp_Pipe_IDX = -1

        'Extra Blanks from the Pipe Component string
        COMP_TRIM = Trim(COMP_STR)

        'Get Pipe pipe Idx No if Pipe - else exit if Fitting
        Select Case Left(COMP_TRIM, 1)
            Case "P"
                COMP_TYPE = Get_Comp_Size(COMP_TRIM)
                Get_Comp_Pipe_IDX = Get_Pipe_Idx(COMP_TYPE)
            Case "F"
                Get_Comp_Pipe_IDX = -1
            Case Else
        End Select

    End Function
	'**************************************************************************************************************
	'* Function : Get_Comp_Str_GC5                                                                                 *
	'* Purpose  : Get Pipe Line String for Calc_Segment for GC5 Pipe Grid                                         *
	'*                                                                                                            *
	'* GC4 Style = "F Tee  <90 (R/D <=3)  L: 1.5 DUS"                                                             *
	'* GC5 Style = "F Tee < 90 (R/D <= 3)  Qty: 1"                                                                *
	'**************************************************************************************************************
    Function Get_Comp_Str_GC5(ByRef COMP_STR As String) As String
        Dim COMP_TRIM As String
        Dim COMP_TEMP As String
        Dim IDX_P As Short
        Dim IDX As Short
        Dim L_TYPE As String

        COMP_TRIM = ""
        COMP_TEMP = ""
        COMP_TRIM = MakeStr(COMP_STR)
        COMP_TEMP = COMP_TRIM

        'Find Fitting Type if Fitting - exit if Pipe
        Select Case Left(COMP_TRIM, 1)
            Case "P"
                IDX = InStr(1, COMP_TRIM, "  L: ")
                IDX_P = InStr(IDX + 5, COMP_TRIM, " ")
                L_TYPE = Mid(COMP_TRIM, IDX_P + 1)
                L_TYPE = Convert_Legacy_Units(L_TYPE)
                ' Keeps everything up to and including the space after the length number, and
                ' replaces only the unit text with the result of Convert_Legacy_Units. Fitting and
                ' other entries come back as MakeStr returned them.
                COMP_TEMP = Left(COMP_TRIM, IDX_P) & L_TYPE
            Case "F"
            Case Else
        End Select
        Get_Comp_Str_GC5 = COMP_TEMP

    End Function
	'**************************************************************************************************************
	'* Function : Get_Comp_Str_GC4                                                                                 *
	'* Purpose  : Get Pipe Line String for Calc_Segment for GC4 Pipe Grid                                         *
	'*                                                                                                            *
	'* GC4 Style = "F Tee  <90 (R/D <=3)  L: 1.5 DUS"                                                             *
	'* GC4 Style = "F Tee  <90 (R/D <=3)  Qty: 1"                                                                 *
	'**************************************************************************************************************
    Function Get_Comp_Str_GC4(ByRef COMP_STR As String) As String
        Dim COMP_TRIM As String
        Dim COMP_TEMP As String
        Dim IDX_P As Short
        Dim IDX As Short
        Dim L_TYPE As String

        COMP_TRIM = ""
        COMP_TEMP = ""
        COMP_TRIM = MakeStr(COMP_STR)
        COMP_TEMP = COMP_TRIM

        'Find Fitting Type if Fitting - exit if Pipe
        Select Case Left(COMP_TRIM, 1)
            Case "P"
                IDX = InStr(1, COMP_TRIM, "  L: ")
                IDX_P = InStr(IDX + 5, COMP_TRIM, " ")
                L_TYPE = Mid(COMP_TRIM, IDX_P + 1)
                L_TYPE = Convert_Legacy_Units(L_TYPE)
                ' Pipe handling is identical to Get_Comp_Str_GC5.
                COMP_TEMP = Left(COMP_TRIM, IDX_P) & L_TYPE
            Case "F"
                ' Fittings gain a quantity of one, so they carry the "  Qty: " marker that the
                ' parsers in this module require.
                COMP_TEMP = COMP_TRIM & "  Qty: 1"
            Case Else
        End Select
        Get_Comp_Str_GC4 = COMP_TEMP

    End Function
End Module
