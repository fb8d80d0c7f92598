Option Strict Off
Option Explicit On
''' <summary>
''' Runs a find dialog over the shared SEARCH_TABLE grid. The text in DAT is compared with column 2
''' of each row, and the hit becomes the grid's current cell in column SEARCH_COL. Find First scans
''' from row 0. Find Next scans from the row after the last hit and wraps to the top. SEARCH_VAL and
''' SEARCH_REC are shared, so reopening the dialog restores the last text and carries on after the
''' last hit. The form is placed at load and saved at close under the same FORM_NO.
''' </summary>
Friend Class FindValue

    Inherits System.Windows.Forms.Form
    '-------------------------------------------------------------------------------
    '
    ' Description:
    '
    '   PURPOSE: This Form Handles Finding The First/Next Matching Cell In A Grid
    '
    '-------------------------------------------------------------------------------
    Const FORM_NO As Short = 41

    '-------------------------------------------------------------------------------
    Private Sub FindValue_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Each load zeroes APP_CANCEL and refills DAT with the last searched text, if there is
        ' one.
        APP_CANCEL = 0
        '
        If SEARCH_VAL <> "" Then DAT.Text = SEARCH_VAL
        '
        '  Load The Page Dimensions/Size
        Call Place_Form_Fixed(Me, FORM_NO, 0.5, 0.5, SEARCH_FORM)
        '
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub FindValue_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Uses the same FORM_NO that Place_Form_Fixed used at load, so both calls refer to the
        ' same form entry.
        Call Save_Form(Me, FORM_NO, 0, 0)

    End Sub

    '-------------------------------------------------------------------------------
    Private Sub TXT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT.TextChanged

        ' Find Next is enabled only while DAT still holds the text that Find_Val last stored in
        ' SEARCH_VAL.
        If DAT.Text = SEARCH_VAL Then
            '
            CMD_NEXT.Enabled = True
            '
        Else
            '
            CMD_NEXT.Enabled = False
            '
        End If
        '
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub TXT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT.Enter
        '
        Call Form_Got_Focus(eventSender)
        '
    End Sub

    '-------------------------------------------------------------------------------
    Public Sub Find_Val(ByRef IDX As Short)
        '
        Dim WHERE_STR, WHERE_STR_CMP As String
        ' RCD is the hit row, or -1 for none; FCS and END_POSX bound the rows scanned in the
        ' current pass.
        Dim RCD, RC, END_POSX, FCS As Integer
        ' QQ is first the argument for Set_App_Wait and then the partial-match switch.
        Dim QQ As Short
        '
        QQ = -1
        Call Set_App_Wait(QQ)
        '
        If IDX = 0 Then
            ' Find First searches from row 0 in one pass only, because the wrap pass below needs
            ' FCS > 0.
            FCS = 0
        Else
            ' Find Next starts just past the last hit; if SEARCH_REC is -1, FCS is raised from 0
            ' to 1, so row 0 is left to the wrap pass.
            FCS = SEARCH_REC + 1
            If FCS <= 0 Then FCS = 1
        End If
        '
        SEARCH_VAL = MakeStr(DAT.Text)
        Call TXT_TextChanged(DAT, System.EventArgs.Empty)
        ' Upper-casing both sides makes every comparison case-insensitive, including the "LIKE "
        ' prefix test.
        WHERE_STR = UCase(SEARCH_VAL)
        '
        QQ = 0
        On Error Resume Next   'SET ERROR TRAPPING ON
        ' For example, "like met" becomes "MET" with QQ = 1, which matches "Methane" in column 2.
        If Microsoft.VisualBasic.Left(WHERE_STR, 5) = "LIKE " Then
            QQ = 1
            WHERE_STR = Mid(WHERE_STR, 6)
        End If
        On Error GoTo 0        'SET ERROR TRAPPING OFF
        '
        With SEARCH_TABLE
            ' With no rows, END_POSX is -1 and the For loop runs no times.
            END_POSX = .RowCount - 1
            '
            Do
                RCD = -1
                For RC = FCS To END_POSX
                    If QQ Then
                        WHERE_STR_CMP = MakeStr(.Rows(RC).Cells(2).Value)
                        If InStr(1, UCase(WHERE_STR_CMP), WHERE_STR) <> 0 Then
                            RCD = RC
                            Exit For
                        End If
                    Else
                        WHERE_STR_CMP = MakeStr(.Rows(RC).Cells(2).Value)
                        If UCase(WHERE_STR_CMP) = WHERE_STR Then
                            RCD = RC
                            Exit For
                        End If
                    End If
                Next RC
                '
                If RCD < 0 And FCS > 0 Then
                    ' Wrap pass, for example with 10 rows and SEARCH_REC = 7: rows 8..9 were
                    ' scanned first, so 0..7 are scanned now. The previous hit is included, so a
                    ' single match is found again.
                    END_POSX = FCS - 1
                    FCS = 0
                Else
                    Exit Do
                End If
            Loop      ' UNTIL ABORT
            '
            QQ = 0
            ' The wait state is cleared before any message box appears.
            Call Set_App_Wait(QQ)
            '
            If RCD >= 0 Then
                SEARCH_REC = RCD
                ' The match is tested in column 2, but the selected cell is in SEARCH_COL.
                .CurrentCell = .Rows(RCD).Cells(SEARCH_COL)
            Else
                MsgBox("No Matching Record Found.", vbExclamation, MSG_WRN)
            End If
            '
        End With
        '
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub CMD_FIRST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_FIRST.Click
        '
        Call Find_Val(0)
        '
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub CMD_NEXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT.Click
        '
        Call Find_Val(2)
        '
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub CMD_CANCEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click
        '
        Close()
        '
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub FindValue_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '
        DAT.Focus()
        '
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub DAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DAT.KeyPress
        '
        Call Form_Key_Press_Clear(Me, e, 0)
        '
    End Sub

End Class
