Imports System.Math

Partial Class CalcTable
  Inherits System.Windows.Forms.Form

  Private Sub CMD_CON_MEN_Click(sender As System.Object, e As System.EventArgs) Handles CMD_CON_MEN.Click
    Call Show_Context_Menu(CON_MEN, sender)
  End Sub

  Private Sub MENU_CLIPBOARD_Click(sender As System.Object, e As System.EventArgs) Handles MENU_CLIPBOARD.Click
    Call Save_To_Clipboard()
  End Sub

  ''' <summary>
  ''' Fills s_cnt and x_cnt with how many series and x-axis points span each range at its step,
  ''' counting both ends; the arguments are only read.
  ''' </summary>
  Public Sub Calc_Counts(ByRef x_min As Double, ByRef x_max As Double, ByRef s_min As Double, ByRef s_max As Double, ByRef x_inc As Double, ByRef s_inc As Double)
    x_cnt = 0
    s_cnt = 0
    If s_inc <> 0 Then
      Try
        ' E.g. 0 to 10 by 3 gives 10/3+1 = 4.33, rounded up to 5 series; if CInt overflows, the
        ' message shows and s_cnt stays 0.
        s_cnt = CInt(Ceiling(Round((s_max - s_min) / s_inc, 9) + 1))
      Catch ex As Exception
        MsgBox("Error Calculating Series Count.", MsgBoxStyle.Critical, "LantaNia Error...")
      End Try
    Else
      ' A zero step means a single series; x_cnt below follows the same rules.
      s_cnt = 1
    End If
    If x_inc <> 0 Then
      Try
        x_cnt = CInt(Ceiling(Round((x_max - x_min) / x_inc, 9) + 1))
      Catch ex As Exception
        MsgBox("Error Calculating X-Axis Count.", MsgBoxStyle.Critical, "LantaNia Error...")
      End Try
    Else
      x_cnt = 1
    End If
  End Sub

End Class
