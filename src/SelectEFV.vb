Option Strict Off
Option Explicit On
''' <summary>
''' Lets the user choose an EFV size/type code, either through the cascading manufacturer, rating
''' and code lists or from a full list, and stores the choice in EFV_SELECT_LAST_CODE. Load fills
''' the manufacturers from EFV_MAN, then restores either the last code or the manufacturer and
''' rating saved in this form's INI file. Choosing a manufacturer fills the ratings from EFV_MDL,
''' and choosing a rating fills the codes from the displayed EFV records. Apply checks the active
''' tab, saves manufacturer and rating to the INI file and records the code, while Cancel sets
''' APP_CANCEL to -1.
''' </summary>
Friend Class SelectEFV
	Inherits System.Windows.Forms.Form
	' EFV VALUE SELECTION
	Const FORMNO As Short = 94
	
	Private Sub SelectEFV_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' INITIALIZE VARIABLES
		APP_CANCEL = 0
		Dim T As Short
		Dim T_LINE As String
		Dim T_CODE As String
		Dim T_FOUND As Short
		
		' SET THE WAIT VARIABLE
		Set_App_Wait(-1)

        ' LOAD THE EFV MANUFACTURER LIST
        LST_MANU.Items.Clear()

        ' Element 0 of EFV_MAN holds the count, so the names sit in elements 1 through DB_MAX.
        Dim DB_MAX As Short = Val(EFV_MAN(0))

        For I As Short = 1 To DB_MAX

            With LST_MANU

                .Items.Add(New LISTITEM(EFV_MAN(I), I))

            End With

        Next I

        Make_List_Prop(FULL_LIST, "EFV", 1)

        ' SELECT THE LAST USED CODE
        T_FOUND = 0
        If EFV_SELECT_LAST_CODE <> vbNullString Then
            T_CODE = MakeStr(EFV_SELECT_LAST_CODE)
            T_FOUND = 0
            ' Only displayed records are matched, and the first match wins.
            For I As Short = 1 To EFV_CNT
                If EFV(I).DISPLAY Then
                    If MakeStr(EFV(I).TYPE) = T_CODE Then
                        ' The order matters: LST_RATING is filled only when a manufacturer is
                        ' selected, and LST_STC only when a rating is selected. Setting the code
                        ' before its parents would find an empty list.
                        Set_List(LST_MANU, MakeStr(EFV(I).MAKE))
                        Set_List(LST_RATING, MakeStr(EFV(I).MODEL))
                        Set_List(LST_STC, MakeStr(EFV(I).TYPE))
                        T_FOUND = 1
                        Exit For
                    End If
                End If
            Next I
        End If

        ' OTHERWISE LOAD THE SAVED SELECTION FROM THE INI FILE
        If T_FOUND = 0 Then
            ' The file holds the manufacturer on its first line and the rating on its second, as
            ' CMD_APPLY_Click writes them.
            T = FreeFile()
            On Error Resume Next
            FileOpen(T, INI_PATH & Me.Name & ".ini", OpenMode.Input)
            T_LINE = LineInput(T)
            Set_List(LST_MANU, T_LINE)
            T_LINE = LineInput(T)
            Set_List(LST_RATING, T_LINE)
            FileClose(T)
            On Error GoTo 0

            ' If no code was restored, selecting the first manufacturer cascades through both
            ' handlers. Each sets SelectedIndex 0, so a rating and a code are always chosen.
            If String.IsNullOrEmpty(LST_STC.Text) Then
                LST_MANU.SelectedIndex = 0
            End If
        End If

        ' The full-list tab is also set to the last code, so both tabs start on the same choice.
        Set_List(FULL_LIST, EFV_SELECT_LAST_CODE)

        Enable_Help_CMD(Me.Name, CMD_HELP)

        ' POSITION THE FORM
        Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        ' This restores the tab index kept for FORMNO, which FormClosed passes to Save_Form.
        TB.SelectedIndex = APPFORM(FORMNO).TAB_IDX

        ' RESET THE CURSOR
        Set_App_Wait(0)

    End Sub

	Private Sub SelectEFV_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		' SAVE THE FORM PARAMETERS
		Save_Form(Me, FORMNO, CShort(TB.SelectedIndex), 1)
		
	End Sub
	
	Private Sub FULL_LIST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FULL_LIST.KeyPress
		' CLEAR THE FILTER CHARACTERS TO ALLOW FOR AUTO SCROLL TYPE FUNCTION
		Form_Key_Press_Clear(Me, eventArgs, False)
	End Sub
	
	Private Sub LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_MANU.KeyPress, LST_RATING.KeyPress, LST_STC.KeyPress
		' CLEAR THE FILTER CHARACTERS TO ALLOW FOR AUTO SCROLL TYPE FUNCTION
		Form_Key_Press_Clear(Me, eventArgs, False)
	End Sub
	
	''' <summary>
	''' Only the active tab's group is enabled, so Apply always reads the list the user can see.
	''' </summary>
	Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB.SelectedIndexChanged
		' SET THE TAB FRAME AVAILABILITY
		Select Case TB.SelectedIndex
			Case 0
				FRM_1.Enabled = True
				FRM_2.Enabled = False
				LST_MANU.Focus()
			Case 1
				FRM_2.Enabled = True
				FRM_1.Enabled = False
				FULL_LIST.Focus()
		End Select
		
	End Sub
	
	Private Sub TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
		' CLEAR THE FILTER CHARACTERS TO ALLOW FOR AUTO SCROLL TYPE FUNCTION
		Form_Key_Press_Clear(Me, eventArgs, False)
	End Sub
	
	''' <summary>
	''' The button's DialogResult closes the dialog; APP_CANCEL records the cancel, while Apply
	''' leaves it at the 0 set in Load.
	''' </summary>
	Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
		' CANCEL THE FORM
		APP_CANCEL = -1
		
	End Sub
	
	Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub
	
	Private Sub CMD_APPLY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_APPLY.Click
		' ERROR CHECK
		' WAS A TYPE SELECTED
		Select Case TB.SelectedIndex
			Case 0
				If LST_STC.Text = vbNullString Then
					MsgBox("No EFV Size/Type Code Selected.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Warning...")
					LST_STC.Focus()
					Exit Sub
				End If
			Case 1
				If FULL_LIST.Text = vbNullString Then
					MsgBox("No EFV Size/Type Code Selected.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "LantaNia Warning...")
					FULL_LIST.Focus()
					Exit Sub
				End If
		End Select
		
		' SAVE THE SELECTION INTO AN INI FILE
		' OPEN THE FILE
		On Error Resume Next
		Dim T As Short = FreeFile()
		FileOpen(T, INI_PATH & Me.Name & ".ini", OpenMode.Output)
		
		' SAVE THE VARIABLES
		PrintLine(T, LST_MANU.Text)
		PrintLine(T, LST_RATING.Text)
		
		' CLOSE THE FILE
		FileClose(T)
		On Error GoTo 0
		
		' SET THE DB VARIABLES
		Select Case TB.SelectedIndex
			Case 0
				EFV_SELECT_LAST_CODE = LST_STC.Text
			Case 1
				EFV_SELECT_LAST_CODE = FULL_LIST.Text
		End Select
		
		' EXIT AND APPLY THE SELECTION
		Me.Close()
		
	End Sub
	
	Private Sub LST_MANU_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_MANU.SelectedIndexChanged
		' POPULATE THE SELECTED MANUFACTURER VALUES
		' SET THE WAIT VARIABLE
		Set_App_Wait(-1)
		
		' INITIALIZE VARIABLES
		Dim T_IDX As Long = Get_List_Itemdata(LST_MANU)
		Dim T_CNT As Long
		
		' UPDATE THE RATING LIST VALUES
		LST_RATING.Items.Clear()
		
		' Column 0 of a manufacturer's EFV_MDL row holds its rating count. For example, a count of
		' 3 adds entries 1 to 3 in array order, because LST_RATING is not sorted.
		For T_CNT = 1 To CInt(EFV_MDL(T_IDX, 0))
			LST_RATING.Items.Add(EFV_MDL(T_IDX, T_CNT))
		Next T_CNT
		
		' SELECT THE DEFAULT ITEM
		LST_RATING.SelectedIndex = 0
		
		' RESET THE CURSOR
		Set_App_Wait(0)
		
	End Sub
	
	Private Sub LST_RATING_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_RATING.SelectedIndexChanged
		' POPULATE THE SELECTED MODEL/RATING VALUES
		' SET THE WAIT VARIABLE
		Set_App_Wait(-1)
		
		' INITIALIZE VARIABLES
		Dim M_VAL As String = LST_MANU.Text
		Dim R_VAL As String = LST_RATING.Text
		Dim T_CNT As Integer = 1
		
		' UPDATE THE RATING LIST VALUES
		LST_STC.Items.Clear()
		
		' CYCLE THROUGH THE EFV MODEL LIST
		While EFV_CNT >= T_CNT
			If EFV(T_CNT).DISPLAY Then
				If MakeStr(EFV(T_CNT).MAKE) = M_VAL Then
					If MakeStr(EFV(T_CNT).MODEL) = R_VAL Then
						LST_STC.Items.Add(MakeStr(EFV(T_CNT).TYPE))
					End If
				End If
			End If
			
			T_CNT = T_CNT + 1
		End While
		
		' SELECT THE DEFAULT ITEM
		LST_STC.SelectedIndex = 0
		
		' RESET THE CURSOR
		Set_App_Wait(0)
		
	End Sub
	
	Private Sub SelectEFV_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		' Setting TB.SelectedIndex in Load to the value it already has raises no event, and Focus
		' has no effect before the form is visible. This call sets up the frames and focus once
		' the form is on screen.
		TB_SelectedIndexChanged(TB, New System.EventArgs())
	End Sub
End Class
