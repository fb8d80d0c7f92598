Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcRegRlf2Cut
	Inherits System.Windows.Forms.Form
	
	Private Sub TB_TOP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TB_TOP.SelectedIndexChanged
		
		Dim SIx, I As Short
		Dim XX As String
		
' Any failing statement, such as a missing tab page, is skipped and the handler carries on.
On Error Resume Next
		
        XX = ""
		
		SIx = TB_TOP.SelectedIndex
		
		' Captions map by index, from 0 "General" to 4 "Compliance", so five pages are expected.
		For I = 0 To 4
			Select Case I
				Case 0
                    XX = "General"
				Case 1
                    XX = "1st Stage"
				Case 2
                    XX = "2nd Stage"
				Case 3
                    XX = "Outlet Piping"
				Case 4
                    XX = "Compliance"
			End Select
			TB_TOP.TabPages(I).Text = XX
		Next 
		
		FRM_GEN.Enabled = False
		TB_BOTTOM1.Enabled = False
		TB_BOTTOM2.Enabled = False
		FRM_OUTLET.Enabled = False
		FRM_PCOMP.Enabled = False
		
		' An index outside 0 to 4, such as -1 with no tab selected, matches no case and leaves
		' every section disabled.
		Select Case SIx
			Case 0
				TB_TOP.TabPages(TB_TOP.SelectedIndex).Text = "> General <"
				FRM_GEN.Enabled = True
				Call Reset_Tmr(0)
				LST_MODE.Focus()
			Case 1
				TB_TOP.TabPages(TB_TOP.SelectedIndex).Text = "> 1st Stage <"
				TB_BOTTOM1.Enabled = True
				TB_BOTTOM1.SelectedIndex = TB_SUP
				' Setting SelectedIndex to 0 raises no change event when it is already 0, so the
				' handler is called directly to set up the bottom tabs.
				TB_BOTTOM1_SelectedIndexChanged(TB_BOTTOM1, New System.EventArgs())
			Case 2
				TB_TOP.TabPages(TB_TOP.SelectedIndex).Text = "> 2nd Stage <"
				TB_BOTTOM2.Enabled = True
				TB_BOTTOM2.SelectedIndex = TB_SUP
				TB_BOTTOM2_SelectedIndexChanged(TB_BOTTOM2, New System.EventArgs())
			Case 3
				TB_TOP.TabPages(TB_TOP.SelectedIndex).Text = "> Outlet Piping <"
				FRM_OUTLET.Enabled = True
				Call Reset_Tmr(0)
				' Both statements after Then are conditional, so the timer starts with LN_OUT_GRAY
				' only when PREF(4) is nonzero.
				If PREF(PREF_IDX_FLASH_SCHEMATIC) <> 0 Then TMR_OBJ = LN_OUT_GRAY : TMR_0.Enabled = True
				DAT_MINQ_DOWN.Focus()
			Case 4
				TB_TOP.TabPages(TB_TOP.SelectedIndex).Text = "> Compliance <"
				FRM_PCOMP.Enabled = True
				Call Reset_Tmr(0)
				DAT_UP_SUP1.Focus()
		End Select
		
		' The stored captions include the "> <" markers on the active tab.
		For I = 0 To TB_TOP.TabPages.Count - 1
            TB_TOP_CAP(I) = TB_TOP.TabPages.Item(I).Text
		Next 
		
On Error GoTo 0
		
	End Sub
End Class
