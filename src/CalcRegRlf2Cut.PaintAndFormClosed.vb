Option Strict Off
Option Explicit On
Imports System.Math
Partial Friend Class CalcRegRlf2Cut
	Inherits System.Windows.Forms.Form
	'CalcRegRlf2Cut.frm -----------------------------------------------------------------------
	'機能：レギュレータ計算フォーム(２段)(切断時）
	'----------------------------------------------------------------------------------------------
	
#Region "Windows フォーム デザイナーで生成されたコード "
#End Region 
	
	''' <summary>
	''' Uses Paint as a one-time hook: the first paint after FIRST_PAINT is set copies
	''' SHARED_STA_DATA into the controls, then clears FIRST_PAINT and CHANGED so later repaints
	''' do nothing. Each group of fields is copied only for the STA_TYPE values listed in its
	''' Select Case.
	''' </summary>
	Private Sub CalcRegRlf2Cut_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		
		' K is the loop counter for copying list entries whose count is stored as a string in
		' element 0.
		Dim K As Single
		Dim FORM_INDEX As Short
		
		' FIRST_PAINT is zero on every paint after the first pass, so those paints jump straight
		' to EXIT_SUB.
		If FIRST_PAINT = 0 Then
			GoTo EXIT_SUB
		End If
		
		' With PREF(2) zero nothing is copied, but INITIALIZE still clears FIRST_PAINT, so the
		' fill is never tried on a later paint.
		If PREF(PREF_IDX_SHARE_DATA) = 0 Then
			GoTo INITIALIZE
		End If
		
		'
		'##### プレファレンスでシェアがＯＮの場合 #####
		'
		FORM_INDEX = FORMNO
CHECK_SHARED: 
		'シェアされているフォームかチェック
		Select Case Ck_Shared_Form(FORM_INDEX)
			Case SHARE_FORMNO.NONE
				GoTo INITIALIZE
			Case SHARE_FORMNO.SAME
				Call Set_Shared_Form(Me)
				GoTo INITIALIZE
		End Select
		
		' Every shared field is a string, and an empty string means not supplied, so that control
		' keeps its current value.
		With SHARED_STA_DATA
			
			'上流１次側圧力
			If .P1_MAX <> "" Then
				DAT_MAXP_SUP1.Text = .P1_MAX
				Call Set_List(UNIT_LST_PUS_SUP1, .PUS)
				UNIT_LST_PUS_SUP1_SelectedIndexChanged(UNIT_LST_PUS_SUP1, New System.EventArgs())
				If .P1_MIN <> "" Then
					DAT_MINP_SUP1.Text = .P1_MIN
				End If
			End If
			
			'標高
			If .Z1 <> "" Then
				GP.PATM_METHOD = .PA_METHOD
				Call Set_Patm(.PA_METHOD)
				DAT_ELEV_SUP1.Text = .Z1
				Call Set_List(UNIT_LST_ZUS_SUP1, .ZUS)
			End If
			
			'温度
			If .T1 <> "" Then
				DAT_TEMP_SUP1.Text = .T1
				Call Set_List(UNIT_LST_TUS_SUP1, .TUS)
			End If
			
			'流速
			If .VELUS <> "" Then
				Call Set_List(UNIT_LST_VELUS, .VELUS)
			End If
			
			' Each Select Case on STA_TYPE gates one group: 1, 2, 3 upstream inlets; 1, 2, 4
			' regulator; 1, 2 intermediate; 2, 3, 5 relief device; 2, 3 stack. An STA_TYPE outside
			' 1 to 5 copies only the ungated fields.
			Select Case .STA_TYPE
				Case 1, 2, 3
					'インレットゲート数(上流)
					If Val(.COMP_UP(0)) <> 0 Then
						COMP_SUP1.Items.Clear()
						For K = 1 To Val(.COMP_UP(0))
							COMP_SUP1.Items.Add(.COMP_UP(K))
						Next 
					End If
					
					'レギュレータ出口の予測効率(上流)
					If .E_UP <> "" Then
						DAT_EFF_SUP1.Text = .E_UP
						Call Set_List(UNIT_LST_EUS_SUP1, .EUS)
						UNIT_LST_EUS_SUP1_SelectedIndexChanged(UNIT_LST_EUS_SUP1, New System.EventArgs())
					End If
					
					'予測効率の計算式(上流)
					If .EQ_UP <> "" Then
						Call Set_List(DAT_LST_EQN_SUP1, .EQ_UP)
					End If
			End Select
			
			Select Case .STA_TYPE
				Case 1, 2, 4
					If .DEV_CODE_UP <> "" Then
						Call Set_List(DAT_LST_REG1, .DEV_CODE_UP)
						' Text is written after Set_List, so the shared device code is the last
						' value the box receives.
						DAT_LST_REG1.Text = .DEV_CODE_UP
					End If
					
					If .SET_P_UP <> "" Then
						DAT_SETP_REG1.Text = .SET_P_UP
						Call Set_List(UNIT_LST_PUS_REG1, .SET_PUS_UP)
						UNIT_LST_PUS_REG1_SelectedIndexChanged(UNIT_LST_PUS_REG1, New System.EventArgs())
					End If
			End Select
			
			Select Case .STA_TYPE
				Case 1, 2
					'インレットゲート数(内流)１
					If Val(.COMP_INT(0)) <> 0 Then
						COMP_INT1.Items.Clear()
						For K = 1 To Val(.COMP_INT(0))
							COMP_INT1.Items.Add(.COMP_INT(K))
						Next 
					End If
					
					'レギュレータの予測効率(内流)1
					If .E_INT <> "" Then
						DAT_EFF_INT1.Text = .E_INT
					End If
					
					'予測効率の計算式(内流)1
					If .EQ_INT <> "" Then
						Call Set_List(DAT_LST_EQN_INT1, .EQ_INT)
					End If
			End Select
			
			Select Case .STA_TYPE
				Case 2, 3, 5
					If .DEV_CODE_DN <> "" Then
						Call Set_List(DAT_LST_RLF1, .DEV_CODE_DN)
						DAT_LST_RLF1.Text = .DEV_CODE_DN
					End If
					If .DEV_DN_AUS <> "" Then
						Call Set_List(UNIT_LST_AUS_RLF1, .DEV_DN_AUS)
						UNIT_LST_AUS_RLF1_SelectedIndexChanged(UNIT_LST_AUS_RLF1, New System.EventArgs())
					End If
					If .SET_P_DN <> "" Then
						DAT_SETP_RLF1.Text = .SET_P_DN
						Call Set_List(UNIT_LST_PUS_RLF1, .SET_PUS_DN)
						UNIT_LST_PUS_RLF1_SelectedIndexChanged(UNIT_LST_PUS_RLF1, New System.EventArgs())
					End If
					If .DEV_DN_BUILD_UP <> "" Then
						DAT_BUILD_RLF1.Text = .DEV_DN_BUILD_UP
					End If
					If .DEV_DN_CNT <> "" Then
						DAT_LST_NO_RLF1.Text = .DEV_DN_CNT
					End If
			End Select
			
			Select Case .STA_TYPE
				Case 2, 3
					'インレットゲート数(内流)1
					If Val(.COMP_STK(0)) <> 0 Then
						COMP_STK1.Items.Clear()
						For K = 1 To Val(.COMP_STK(0))
							COMP_STK1.Items.Add(.COMP_STK(K))
						Next 
					End If
					
					'レギュレータの予測効率(内流)1
					If .E_STK <> "" Then
						DAT_EFF_STK1.Text = .E_STK
					End If
					
					'予測効率の計算式(内流)1
					If .EQ_STK <> "" Then
						Call Set_List(DAT_LST_EQN_STK1, .EQ_STK)
					End If
			End Select
			
			'ｽﾄｯｸ1次側
			If CK_ATMP_STK1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
				If .P_STK <> "" Then
					DAT_QOUTP_STK1.Text = .P_STK
				End If
			End If
			
			' The second stage repeats the first-stage copies from the same shared fields under
			' the same STA_TYPE groups.
			Select Case .STA_TYPE
				Case 1, 2
					'インレットゲート数(内流)１
					If Val(.COMP_INT(0)) <> 0 Then
						COMP_INT2.Items.Clear()
						For K = 1 To Val(.COMP_INT(0))
							COMP_INT2.Items.Add(.COMP_INT(K))
						Next 
					End If
			End Select
			
			Select Case .STA_TYPE
				Case 1, 2, 3
					'インレットゲート数(上流)２
					If Val(.COMP_UP(0)) <> 0 Then
						COMP_SUP2.Items.Clear()
						For K = 1 To Val(.COMP_UP(0))
							COMP_SUP2.Items.Add(.COMP_UP(K))
						Next 
					End If
			End Select
			
			Select Case .STA_TYPE
				Case 1, 2, 4
					If .DEV_CODE_UP <> "" Then
						Call Set_List(DAT_LST_REG2, .DEV_CODE_UP)
						DAT_LST_REG2.Text = .DEV_CODE_UP
					End If
					
					If .SET_P_UP <> "" Then
						DAT_SETP_REG2.Text = .SET_P_UP
						Call Set_List(UNIT_LST_PUS_REG2, .SET_PUS_UP)
						UNIT_LST_PUS_REG2_SelectedIndexChanged(UNIT_LST_PUS_REG2, New System.EventArgs())
					End If
			End Select
			
			' For STA_TYPE 1 or 2 this clears and refills COMP_INT2 from COMP_INT, then copies
			' E_INT and EQ_INT into the second-stage intermediate controls.
			Select Case .STA_TYPE
				Case 1, 2
					'インレットゲート数(内流)１
					If Val(.COMP_INT(0)) <> 0 Then
						COMP_INT2.Items.Clear()
						For K = 1 To Val(.COMP_INT(0))
							COMP_INT2.Items.Add(.COMP_INT(K))
						Next 
					End If
					
					'レギュレータの予測効率(内流)1
					If .E_INT <> "" Then
						DAT_EFF_INT2.Text = .E_INT
					End If
					
					'予測効率の計算式(内流)1
					If .EQ_INT <> "" Then
						Call Set_List(DAT_LST_EQN_INT2, .EQ_INT)
					End If
			End Select
			
			' Relief device values go to the second stage from the same DEV_CODE_DN, DEV_DN_AUS,
			' SET_P_DN, DEV_DN_BUILD_UP and DEV_DN_CNT as the first.
			Select Case .STA_TYPE
				Case 2, 3, 5
					If .DEV_CODE_DN <> "" Then
						Call Set_List(DAT_LST_RLF2, .DEV_CODE_DN)
						DAT_LST_RLF2.Text = .DEV_CODE_DN
					End If
					If .DEV_DN_AUS <> "" Then
						Call Set_List(UNIT_LST_AUS_RLF2, .DEV_DN_AUS)
						UNIT_LST_AUS_RLF2_SelectedIndexChanged(UNIT_LST_AUS_RLF2, New System.EventArgs())
					End If
					If .SET_P_DN <> "" Then
						DAT_SETP_RLF2.Text = .SET_P_DN
						Call Set_List(UNIT_LST_PUS_RLF2, .SET_PUS_DN)
						UNIT_LST_PUS_RLF2_SelectedIndexChanged(UNIT_LST_PUS_RLF2, New System.EventArgs())
					End If
					If .DEV_DN_BUILD_UP <> "" Then
						DAT_BUILD_RLF2.Text = .DEV_DN_BUILD_UP
					End If
					If .DEV_DN_CNT <> "" Then
						DAT_LST_NO_RLF2.Text = .DEV_DN_CNT
					End If
			End Select
			
			Select Case .STA_TYPE
				Case 2, 3
					'インレットゲート数(内流)1
					If Val(.COMP_STK(0)) <> 0 Then
						COMP_STK2.Items.Clear()
						For K = 1 To Val(.COMP_STK(0))
							COMP_STK2.Items.Add(.COMP_STK(K))
						Next 
					End If
					
					'ｽﾄｯｸ1次側
					If CK_ATMP_STK2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
						If .P_STK <> "" Then
							DAT_QOUTP_STK2.Text = .P_STK
						End If
					End If
			End Select
			
			Select Case .STA_TYPE
				Case 1, 2
					'アウトレットゲート数
					If Val(.COMP_OUT(0)) <> 0 Then
						COMP_OUTLET.Items.Clear()
						For K = 1 To Val(.COMP_OUT(0))
							COMP_OUTLET.Items.Add(.COMP_OUT(K))
						Next 
					End If
			End Select
			
			'下流流量(最小)
			If .Q_MIN <> "" Then
				DAT_MINQ_DOWN.Text = .Q_MIN
				Call Set_List(UNIT_LST_QUS, .QUS)
				UNIT_LST_QUS_SelectedIndexChanged(UNIT_LST_QUS, New System.EventArgs())
			End If
			
			'下流流量(最大)
			If .Q_MAX <> "" Then
				DAT_MAXQ_DOWN.Text = .Q_MAX
			End If
			
			Select Case .STA_TYPE
				Case 1, 2
					
					'MAOP(供給)
					If .MAOP_UP <> "" Then
						' Both stages receive the same MAOP, e.g. MAOP_UP fills DAT_UP_SUP1 and
						' DAT_UP_SUP2, and MAOP_INT fills DAT_INT1 and DAT_INT2.
						DAT_UP_SUP1.Text = .MAOP_UP
						DAT_UP_SUP2.Text = .MAOP_UP
					End If
					
					'MAOP(中圧)
					If .MAOP_INT <> "" Then
						DAT_INT1.Text = .MAOP_INT
						DAT_INT2.Text = .MAOP_INT
					End If
					
					'MAOP(下流)
					If .MAOP_OUT <> "" Then
						DAT_OUTLET.Text = .MAOP_OUT
					End If
			End Select
		End With
' Every path past the FIRST_PAINT guard ends here, whether it copied, skipped or called
' Set_Shared_Form, so the one-time fill cannot repeat.
INITIALIZE: 
		FIRST_PAINT = 0
		CHANGED = 0
EXIT_SUB: 
		
	End Sub
	
	''' <summary>
	''' The close sequence is: save inputs unless CANCEL_OK is set, always save the form state, then
	''' release BASE_BLOCK.
	''' </summary>
	Private Sub CalcRegRlf2Cut_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		If CANCEL_OK = 0 Then
			Call Save_Data(FRM_INI_PATH & Me.Name & ".ini")
		End If
		
		' FORMNO is the same form index Paint passes to Ck_Shared_Form, and the fourth argument is
		' always 1 here.
		Call Save_Form(Me, FORMNO, TB_TOP.SelectedIndex, 1)
		
		' Cleared on every close, after both saves, whatever CANCEL_OK holds.
		BASE_BLOCK = 0 'ベースブロックのタスク実行を許可
		
	End Sub
End Class
