Option Strict Off
Option Explicit On
''' <summary>
''' Lets the user choose which columns of the shared SEARCH_TABLE grid are shown. Each column after
''' the record number (which always stays) is listed by its header with a tick when visible, up to
''' COL_SET columns. OK applies the ticks to the grid's Visible flags, where the calling table's
''' Set_Columns later saves them; Cancel leaves the grid as it was. The dialog is centred on
''' SEARCH_FORM and saved at close under FORM_NO.
''' </summary>
Friend Class SetColumns

    Inherits System.Windows.Forms.Form
    '-------------------------------------------------------------------------------
    '
    ' Description:
    '
    '   PURPOSE: This Form Handles Showing/Hiding The Columns Of A Grid
    '
    '-------------------------------------------------------------------------------
    Const FORM_NO As Short = FORM_COLUMNS

    '-------------------------------------------------------------------------------
    Private Sub SetColumns_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged

        Dim I_COL As Short
        ' The list is rebuilt every time the dialog is shown, since each opening may come from
        ' another table with other columns.
        If Not Me.Visible Then Exit Sub
        '
        APP_CANCEL = 0
        LST_COLS.Items.Clear()
        '
        With SEARCH_TABLE
            For I_COL = 1 To .ColumnCount - 1
                If I_COL > COL_SET Then Exit For
                LST_COLS.Items.Add(.Columns(I_COL).HeaderText, .Columns(I_COL).Visible)
            Next I_COL
        End With
        '
        '  Load The Page Dimensions/Size
        Call Place_Form_Fixed(Me, FORM_NO, 0.5, 0.5, SEARCH_FORM)
        '
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub SetColumns_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Call Save_Form(Me, FORM_NO, 0, 0)

    End Sub

    '-------------------------------------------------------------------------------
    Private Sub CMD_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_OK.Click

        Dim I_ITEM As Short
        ' List item I_ITEM stands for grid column I_ITEM + 1.
        With SEARCH_TABLE
            For I_ITEM = 0 To LST_COLS.Items.Count - 1
                .Columns(I_ITEM + 1).Visible = LST_COLS.GetItemChecked(I_ITEM)
            Next I_ITEM
        End With
        '
        Close()
        '
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub CMD_CANCEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
        '
        APP_CANCEL = 1
        Close()
        '
    End Sub

End Class
