Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports System.IO
Imports System.Drawing.Imaging

Partial Friend Class CalcLowering
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Version string that File_Router compares with the one read from a file; only an exact match
    ''' loads the data.
    ''' </summary>
    Private Const VER_NO As String = "GC60_LWR"
    Private Const FORM_TITLE As String = "Pipe Lowering"

    ''' <summary>
    ''' Turns the chart and legend white for the capture and places a JPEG rendering on the
    ''' clipboard as a Bitmap. It then restores the Control colour so the on-screen form looks
    ''' unchanged.
    ''' </summary>
    Private Sub MENU_COPY_Click(sender As System.Object, e As System.EventArgs) Handles MENU_COPY_GRF.Click
        GRF_PIPE_PROFILE.BackColor = Color.White
        GRF_PIPE_PROFILE.Legends(0).BackColor = Color.White
        Dim bmp As Bitmap
        Using mstream As New System.IO.MemoryStream
            ' The JPEG is written to an in-memory stream and read back, so the clipboard gets a
            ' Bitmap without any file touching disk.
            GRF_PIPE_PROFILE.SaveImage(mstream, ImageFormat.Jpeg)
            mstream.Position = 0
            ' The clipboard gets a copy, which does not depend on the stream disposed below.
            Using SRC As New Bitmap(mstream)
                bmp = New Bitmap(SRC)
            End Using
            Clipboard.SetDataObject(bmp, True)
        End Using
        Me.GRF_PIPE_PROFILE.BackColor = SystemColors.Control
        GRF_PIPE_PROFILE.Legends(0).BackColor = SystemColors.Control
        Call Set_App_Wait(0)
        MsgBox("The Profile Has Been Saved To The Clipboard.", MsgBoxStyle.Information, "LantaNia Message...")
    End Sub
    ''' <summary>
    ''' Uses the same white-background swap as the clipboard copy, but writes the chart as a Windows
    ''' metafile to the path in FILENAME after File_IO runs.
    ''' </summary>
    Private Sub MENU_SAVE_Click(sender As System.Object, e As System.EventArgs) Handles MENU_SAVE_GRF.Click
        Dim f_app As Single = 2
        Me.GRF_PIPE_PROFILE.BackColor = Color.White
        GRF_PIPE_PROFILE.Legends(0).BackColor = Color.White
        Dim i As Short = CShort(f_app)     'must set equal to a variable to be passed to avoid 'type mismatch' for IGNORE
        Call File_IO(i, "wmf", FILENAME, FORM_TITLE, 1)
        f_app = i
        GRF_PIPE_PROFILE.SaveImage(FILENAME, ImageFormat.Wmf)
        ' Colours are restored only after SaveImage, so the exported file keeps the white
        ' background.
        Me.GRF_PIPE_PROFILE.BackColor = SystemColors.Control
        Me.GRF_PIPE_PROFILE.Legends(0).BackColor = SystemColors.Control
    End Sub
    Private Sub MENU_PASTE_PROF_Click(sender As System.Object, e As System.EventArgs) Handles MENU_PASTE_PROF.Click
        Call Paste_From_Clipboard(TBL_IDX)
    End Sub
    Private Sub MENU_COPY_STA_Click(sender As System.Object, e As System.EventArgs) Handles MENU_COPY_STA.Click
        Call Save_To_Clipboard()
    End Sub
    ''' <summary>
    ''' Pressing Enter in any listed input box runs CK_Calc. DAT_EXPROF appears only in the focus
    ''' handler below, so Enter there does not start a calculation.
    ''' </summary>
    Private Sub DAT_KeyPress(sender As System.Object, e As System.EventArgs) Handles DAT_PIPE_OBST.KeyPress, DAT_STATION.KeyPress, DAT_DFACT.KeyPress, DAT_DSTRESS.KeyPress, DAT_EMOD.KeyPress, DAT_INTERVAL.KeyPress, DAT_POISSON.KeyPress, DAT_RHOMTRL.KeyPress, DAT_SMYS.KeyPress, DAT_THICK.KeyPress, DAT_TI.KeyPress, DAT_TO.KeyPress, DAT_XCOEFF.KeyPress, DAT_ZPIPE.KeyPress, DAT_P.KeyPress
        If Form_Key_Press_Clear(Me, e, True) = Keys.Enter Then Call CK_Calc()
    End Sub
    Private Sub DAT_GotFocus(sender As System.Object, e As System.EventArgs) Handles DAT_PIPE_OBST.Enter, DAT_STATION.Enter, DAT_DFACT.Enter, DAT_DSTRESS.Enter, DAT_EMOD.Enter, DAT_INTERVAL.Enter, DAT_POISSON.Enter, DAT_RHOMTRL.Enter, DAT_SMYS.Enter, DAT_THICK.Enter, DAT_TI.Enter, DAT_TO.Enter, DAT_XCOEFF.Enter, DAT_ZPIPE.Enter, DAT_P.Enter, DAT_EXPROF.Enter
        Call Form_Got_Focus(sender)
    End Sub
    ''' <summary>
    ''' Fills the three chart series and sets both axes. Series(0) always gets x against delta_x;
    ''' Series(1) and Series(2) get x_p against elv_p and lobf_y, or Series(1) becomes a flat line
    ''' at zero when CK_HORIZONTAL is ticked. Points are tagged by index right after AddXY, so the
    ''' series must be empty on entry; x_p, elv_p and lobf_y must share one length, as must x and
    ''' delta_x. None of the arrays is modified here.
    ''' </summary>
    Private Sub Plot_Profile(ByRef x() As Double, ByRef x_p() As Single, ByRef elv_p() As Single, ByRef lobf_y() As Single, ByRef delta_x() As Single, ByRef sta_int As Single)
        Dim i As Integer
        Dim y_str As String
        ' The X range starts from the pipe stations; the profile stations can only widen it, and
        ' only in the non-flat branch.
        Dim axis_min As Double = x(0)
        Dim axis_max As Double = x(UBound(x))
        ' Sentinels, so the first plotted elevation replaces both bounds.
        Dim y_min As Double = 999999
        Dim y_max As Double = -999999
        With Me.GRF_PIPE_PROFILE
            Select Case CALC_METHOD
                Case 0
                    If CK_HORIZONTAL.Checked = True Then
                        ' Flat mode plots just two points at elevation zero spanning the first and
                        ' last pipe stations. The Y bounds are reset to zero before the pipe
                        ' values are added, and Series(2) is left out of the legend.
                        .Series(1).Points.AddXY(x(0), 0)                                                     'PLOT THE PIPELINE AS A SINGLE HORIZONTAL LINE
                        .Series(1).Points(0).Tag = .Series(1).Name & LINEFEED & _
                                                            "Horizontal Distance: " & Format(x(0), DEC(9).FORMAT_STR) & " " & UNIT_LST_STAUS.Text & LINEFEED & _
                                                            "Elevation: " & Format(0, DEC(1).FORMAT_STR) & " " & UNIT_LST_ZUS.Text
                        .Series(1).Points.AddXY(x(UBound(x)), 0)
                        .Series(1).Points(1).Tag = .Series(1).Name & LINEFEED & _
                                                            "Horizontal Distance: " & Format(x(x.Length - 1), DEC(9).FORMAT_STR) & " " & UNIT_LST_STAUS.Text & LINEFEED & _
                                                            "Elevation: " & Format(0, DEC(1).FORMAT_STR) & " " & UNIT_LST_ZUS.Text
                        y_max = 0
                        y_min = 0
                        .Series(0).IsVisibleInLegend = True
                        .Series(1).IsVisibleInLegend = True
                        .Series(2).IsVisibleInLegend = False
                    Else
                        For i = 0 To UBound(x_p)
                            .Series(1).Points.AddXY(x_p(i), elv_p(i))
                            .Series(1).Points(i).Tag = .Series(1).Name & LINEFEED & _
                                                        "Horizontal Distance: " & Format(x_p(i), DEC(9).FORMAT_STR) & " " & UNIT_LST_STAUS.Text & LINEFEED & _
                                                        "Elevation: " & Format(elv_p(i), DEC(1).FORMAT_STR) & " " & UNIT_LST_ZUS.Text
                            If elv_p(i) > y_max Then y_max = elv_p(i)
                            If elv_p(i) < y_min Then y_min = elv_p(i)
                            .Series(2).Points.AddXY(x_p(i), lobf_y(i))
                            .Series(2).Points(i).Tag = .Series(2).Name & LINEFEED & _
                                                        "Horizontal Distance: " & Format(x_p(i), DEC(9).FORMAT_STR) & " " & UNIT_LST_STAUS.Text & LINEFEED & _
                                                        "Elevation: " & Format(lobf_y(i), DEC(1).FORMAT_STR) & " " & UNIT_LST_ZUS.Text
                        Next i
                        ' x_p can extend past the pipe stations at either end. For example, pipe
                        ' stations 100–900 with profile stations 50–950 give an axis range of
                        ' 50–950 before rounding.
                        If x_p(0) < axis_min Then axis_min = x_p(0)
                        If x_p(UBound(x_p)) > axis_max Then axis_max = x_p(UBound(x_p))
                        .Series(0).IsVisibleInLegend = True                                                                    'ENSURE ALL SERIES ARE TURED ON
                        .Series(1).IsVisibleInLegend = True
                        .Series(2).IsVisibleInLegend = True
                    End If
                ' Method 1 hides Series(1) and Series(2) from the legend and plots nothing into
                ' them.
                Case 1
                    .Series(0).IsVisibleInLegend = True
                    .Series(1).IsVisibleInLegend = False
                    .Series(2).IsVisibleInLegend = False
            End Select
            ' Runs for every method, and its values also widen the Y bounds. In flat mode, y_min
            ' and y_max therefore come only from zero and delta_x.
            For i = 0 To UBound(x)
                .Series(0).Points.AddXY(x(i), delta_x(i))
                .Series(0).Points(i).Tag = .Series(0).Name & LINEFEED & _
                                            "Horizontal Distance: " & Format(x(i), DEC(9).FORMAT_STR) & " " & UNIT_LST_STAUS.Text & LINEFEED & _
                                            "Elevation: " & Format(delta_x(i), DEC(1).FORMAT_STR) & " " & UNIT_LST_ZUS.Text
                If delta_x(i) > y_max Then y_max = delta_x(i)
                If delta_x(i) < y_min Then y_min = delta_x(i)
            Next i
            ' Rounds the X range outward to whole station intervals and uses sta_int as the grid
            ' step, so every gridline falls on a multiple of the station interval.
            Call Calc_X_Axis(axis_min, axis_max, sta_int)
            .ChartAreas(0).AxisX.Minimum = axis_min
            .ChartAreas(0).AxisX.Maximum = axis_max
            .ChartAreas(0).AxisX.Interval = sta_int
            ' The Y bounds are rounded outward to the order of magnitude of the data range.
            Call Calc_Y_Axis(y_min, y_max)
            .ChartAreas(0).AxisY.Minimum = y_min
            .ChartAreas(0).AxisY.Maximum = y_max
            .ChartAreas(0).AxisX.Title = "Horizontal Distance [" & UNIT_LST_STAUS.Text & "]"
            ' With the flat line, the Y axis is labelled as depth rather than elevation.
            If CK_HORIZONTAL.Checked = True Then y_str = "Depth " Else y_str = "Elevation "
            .ChartAreas(0).AxisY.Title = y_str & "[" & UNIT_LST_ZUS.Text & "]"
            ' The pipe and ground lines are drawn heavy and the best-fit line thin.
            .Series(0).BorderWidth = 5
            .Series(1).BorderWidth = 5
            .Series(2).BorderWidth = 1
        End With
    End Sub
    ''' <summary>
    ''' Rounds axis_min down and axis_max up to multiples of sta_int; for example, 123 and 987 with
    ''' sta_int 100 become 100 and 1000. Only the two ByRef bounds change; sta_int is taken by
    ''' value.
    ''' </summary>
    Public Sub Calc_X_Axis(ByRef axis_min As Double, ByRef axis_max As Double, ByVal sta_int As Single)
        On Error Resume Next
        Dim axis_max_temp As Double
        Dim axis_min_temp As Double
        axis_max_temp = Math.Ceiling(axis_max / sta_int) * sta_int                   'CALCULATE AXIS MAX AS AN INTEGER MULTIPLE OF STATION INTERVAL
        axis_min_temp = Math.Floor(axis_min / sta_int) * sta_int                     'CALCULATE AXIS MIN AS AN INTEGER MULTIPLE OF STATION INTERVAL
        axis_min = axis_min_temp
        axis_max = axis_max_temp
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Rounds both bounds outward to multiples of ten raised to the range's order of magnitude.
    ''' Example: y_min −3.2 and y_max 12.7 give range 15.9, order 1 and scale 10, so the axis
    ''' becomes −10 to 20. A range of 0.4 gives order −1 and scale 0.1.
    ''' </summary>
    Public Sub Calc_Y_Axis(ByRef axis_min As Double, ByRef axis_max As Double)                     'CALCULATE THE MINIMUM AND MAXIMUM VALUES OF THE Y AXIS
        Dim range As Double
        Dim range_order As Integer
        Dim axis_max_scale As Double
        Dim axis_min_scale As Double
        Dim axis_max_temp As Double
        Dim axis_min_temp As Double
        Dim axis_int_temp As Double
        Const MIN_INT As Double = 1
        Const MAX_DIV As Double = 5
        On Error Resume Next
        range = axis_max - axis_min                                                 'CALCULATE THE PLOT DATA RANGE
        range_order = Math.Floor(Log10(range))                                      'CALCULATE THE ORDER OF MAGNITUDE OF THE DATA RANGE BEING PLOTTED
        axis_max_scale = 10 ^ range_order                                           'CALCULATE THE MAXIMUM SCALE IN PLOT UNITS
        axis_max_temp = Math.Ceiling(axis_max / axis_max_scale) * axis_max_scale    'CALCULATE A "ROUND" AXIS MAXIMUM VALUE AS AN INTEGER MULTIPLE OF AXIS_MAX_SCALE BASED ON PLOT UNITS
        axis_min_temp = Math.Floor(axis_min / axis_max_scale) * axis_max_scale     'CALCULATE A "ROUND" MINIMUM AXIS BASED ON PLOT UNITS AS AN INTEGER MULTIPLE OF AXIS_MAX_SCALE
        axis_int_temp = (axis_max_temp - axis_min_temp) / MAX_DIV                   'RETURN A USEABLE AXIS_INTERVAL ALLWOING FOR A MAXIMUM OF 5 DIVISIONS
        axis_min = axis_min_temp
        axis_max = axis_max_temp
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Any change to these unit lists clears the form, so displayed results are not left standing
    ''' after a unit change. UNIT_LST_ZUS and UNIT_LST_STAUS are not in this list.
    ''' </summary>
    Private Sub UNIT_LST_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UNIT_LST_SMYS.SelectedIndexChanged, UNIT_LST_XUS.SelectedIndexChanged, UNIT_LST_SUS.SelectedIndexChanged, UNIT_LST_RHOUS.SelectedIndexChanged, UNIT_LST_MODUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' Creates a second instance of this form and hands it, together with the current one, to
    ''' Open_Duplicate_Form.
    ''' </summary>
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        Dim this_instance As New CalcLowering
        Call Open_Duplicate_Form(Me, this_instance)
    End Sub
    ''' <summary>
    ''' Returns 1 after loading a file whose version string equals VER_NO, 0 when ver_str is
    ''' "CANCEL", and −1 for any other version, without loading anything.
    ''' </summary>
    Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        File_Router = 0
        Select Case ver_str
            Case VER_NO                                                                         'TEST FOR VERSION MATCH
                Call Get_GC60(filename, 60)
            Case "CANCEL"
                Exit Function
            Case Else
                File_Router = -1                                                                'EXIT WITH INVALID VERSION NO.
                Exit Function
        End Select
        File_Router = 1
    End Function
End Class
