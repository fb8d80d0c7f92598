' Stand-in for System.Windows.Forms.DataVisualization (the Chart control), whose Mono build is a
' shell that throws NotImplementedException: only the members the program's designer files and
' code use. The chart paints its first chart area itself: titles, legend, axes with their titles,
' labels and grid lines (range and interval worked out from the data where not set), Line and Point
' series in their colours with point labels; it hit-tests the points for tooltips, zooms a dragged
' selection and saves itself as an image.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Only Point and Line, numbered 0 and 1 in this stub. The library's enum has many more chart
    ''' types, and Line is not 1 there, so the numbers do not match it.
    ''' </summary>
    Public Enum SeriesChartType
        Point
        Line
    End Enum

    ''' <summary>
    ''' Only Auto and Single in this stub. The library's enum also has Double, integer, string and
    ''' date types, and Single is not 1 there.
    ''' </summary>
    Public Enum ChartValueType
        Auto
        [Single]
    End Enum

    ''' <summary>
    ''' Only Solid and Dash in this stub, with Solid as the zero value. In the library the zero
    ''' value is NotSet, and a point left at NotSet takes its series' style. DataPoint tracks that
    ''' case with DashSet instead.
    ''' </summary>
    Public Enum ChartDashStyle
        Solid
        Dash
    End Enum

    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    ''' <summary>
    ''' The library's enum also has SameAsSeriesOrder, which this stub lacks.
    ''' </summary>
    Public Enum LegendItemOrder
        Auto
        ReversedSeriesOrder
    End Enum

    ''' <summary>What HitTest found; CalcLowering tests a data point against the number 16.</summary>
    Public Enum ChartElementType
        [Nothing] = 0
        DataPoint = 16
    End Enum

    ''' <summary>A part of a chart, kept in a collection that owns names unique within it.</summary>
    Public MustInherit Class ChartNamedElement
        Private _name As String = ""
        Friend Siblings As IEnumerable

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                If value Is Nothing Then value = ""
                If value = _name Then Return
                If Siblings IsNot Nothing Then
                    For Each other As ChartNamedElement In Siblings
                        If other IsNot Me AndAlso other.Name = value Then
                            Throw New ArgumentException("A chart element with the name '" & value & "' already exists in the collection.")
                        End If
                    Next
                End If
                _name = value
            End Set
        End Property
    End Class

    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Private ReadOnly _chart As Chart
        Private ReadOnly _prefix As String

        Friend Sub New(chart As Chart, prefix As String)
            _chart = chart
            _prefix = prefix
        End Sub

        Friend ReadOnly Property Owner As Chart
            Get
                Return _chart
            End Get
        End Property

        Friend Function Find(name As String) As T
            For Each item As T In Me
                If item.Name = name Then Return item
            Next
            Return Nothing
        End Function

        ' An unnamed element gets the prefix and the first free number; a taken name is refused.
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            If item.Name = "" Then
                Dim n As Integer = Count + 1
                Do While Find(_prefix & n) IsNot Nothing
                    n += 1
                Loop
                item.Name = _prefix & n
            ElseIf Find(item.Name) IsNot Nothing Then
                Throw New ArgumentException("A chart element with the name '" & item.Name & "' already exists in the collection.")
            End If
            item.Siblings = Me
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Friend Sub New(chart As Chart)
            MyBase.New(chart, "Series")
        End Sub

        Public Overloads Function Add(name As String) As Series
            Dim s As New Series With {.Name = name}
            Add(s)
            Return s
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            item.Points.Chart = Owner
        End Sub
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)

        Friend Sub New(chart As Chart)
            MyBase.New(chart, "Title")
        End Sub

        Public Overloads Function Add(text As String) As Title
            Dim t As New Title With {.Text = text}
            Add(t)
            Return t
        End Function
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0F)
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property CursorX As New Cursor
        Public ReadOnly Property CursorY As New Cursor
    End Class

    ''' <summary>An axis: Double.NaN limits and a zero interval are worked out from the data.</summary>
    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8.0F)
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property ScaleView As New AxisScaleView
        Public ReadOnly Property ScrollBar As New AxisScrollBar
    End Class

    Public Class LabelStyle
        ''' <summary>A .NET numeric format string for the axis labels, e.g. "0.00".</summary>
        Public Property Format As String = ""
    End Class

    ''' <summary>Whether a dragged selection may zoom the axis, and the zoomed range (NaN: none).</summary>
    Public Class AxisScaleView
        Public Property Zoomable As Boolean = True
        Friend ViewMinimum As Double = Double.NaN
        Friend ViewMaximum As Double = Double.NaN
        Friend ReadOnly Property IsZoomed As Boolean
            Get
                Return Not Double.IsNaN(ViewMinimum)
            End Get
        End Property
    End Class

    ''' <summary>Kept for the callers; the zoomed view gets a reset box instead of scroll bars.</summary>
    Public Class AxisScrollBar
        Public Property IsPositionedInside As Boolean = True
    End Class

    ''' <summary>Whether the user may drag a selection along the axis (which zooms a zoomable axis);
    ''' AutoScroll is kept for the callers.</summary>
    Public Class Cursor
        Public Property IsUserSelectionEnabled As Boolean
        Public Property AutoScroll As Boolean = True
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property BackColor As Color = Color.Empty
        Public Property Docking As Docking = Docking.Right
        Public Property LegendItemOrder As LegendItemOrder = LegendItemOrder.Auto
        ''' <summary>Largest share of the chart, in percent, that a docked legend takes.</summary>
        Public Property MaximumAutoSize As Single = 50.0F
        Public ReadOnly Property Position As New ElementPosition
        Public Property Title As String = ""
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8.0F, FontStyle.Bold)
    End Class

    ''' <summary>Place of an element in percent of the chart; Auto leaves it to the docking.</summary>
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Public Property ChartArea As String = ""
        ''' <summary>
        ''' Defaults to Line in this stub. The library's default is Column, a type this stub does
        ''' not have.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property Legend As String = ""
        Public Property LegendText As String = ""
        ''' <summary>Tooltip text for the series' points, handed to Chart.GetToolTipText.</summary>
        Public Property ToolTip As String = ""
        ''' <summary>Kept for the designer files: values are held as Double whatever the type, and a
        ''' point has the one Y value AddXY gives it.</summary>
        Public Property XValueType As ChartValueType
        Public Property YValueType As ChartValueType
        Public Property YValuesPerPoint As Integer = 1
        ''' <summary>Color.Empty takes a colour from the chart's palette.</summary>
        Public Property Color As Color = Color.Empty
        Public Property IsValueShownAsLabel As Boolean
        Public Property IsVisibleInLegend As Boolean = True
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Friend Chart As Chart

        ''' <summary>Adds a point and returns its index.</summary>
        Public Function AddXY(xValue As Double, yValue As Double) As Integer
            Add(New DataPoint With {.XValue = xValue, .YValue = yValue})
            Return Count - 1
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    Public Class DataPoint
        ''' <summary>
        ''' Friend fields in this stub. The library exposes XValue publicly and holds Y values in a
        ''' public YValues array.
        ''' </summary>
        Friend XValue As Double
        Friend YValue As Double
        Friend DashSet As Boolean
        Private _dash As ChartDashStyle

        ''' <summary>Text drawn above the point; the series' IsValueShownAsLabel shows Y when empty.</summary>
        Public Property Label As String = ""
        Public Property LabelBackColor As Color = Color.Empty
        Public Property Tag As Object
        ''' <summary>Color.Empty takes the series colour.</summary>
        Public Property Color As Color = Color.Empty

        ''' <summary>Dash of the line drawn to this point; unset takes the series'.</summary>
        Public Property BorderDashStyle As ChartDashStyle
            Get
                Return _dash
            End Get
            Set(value As ChartDashStyle)
                _dash = value
                DashSet = True
            End Set
        End Property
    End Class

    Public Class ToolTipEventArgs
        Inherits EventArgs

        Friend Sub New(x As Integer, y As Integer, text As String, result As HitTestResult)
            Me.X = x
            Me.Y = y
            Me.Text = text
            Me.HitTestResult = result
        End Sub

        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property HitTestResult As HitTestResult
        ''' <summary>The tooltip shown; empty shows none.</summary>
        Public Property Text As String
    End Class

    Public Class HitTestResult
        Public Property ChartElementType As ChartElementType = ChartElementType.Nothing
        Public Property PointIndex As Integer = -1
        Public Property Series As Series
    End Class

    ''' <summary>The chart control. Changes made through the elements show at the next paint; adding
    ''' or clearing elements and points repaints.</summary>
    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _chartAreas As ChartNamedElementCollection(Of ChartArea)
        Private ReadOnly _legends As ChartNamedElementCollection(Of Legend)
        Private ReadOnly _series As SeriesCollection
        Private ReadOnly _titles As TitleCollection
        Private _initializing As Boolean
        Private _painted As PlotLayout
        Private ReadOnly _tip As New ToolTip
        Private _tipText As String = ""
        Private _dragging As Boolean
        Private _dragStart, _dragEnd As Point

        Public Event GetToolTipText As EventHandler(Of ToolTipEventArgs)

        Public Sub New()
            _chartAreas = New ChartNamedElementCollection(Of ChartArea)(Me, "ChartArea")
            _legends = New ChartNamedElementCollection(Of Legend)(Me, "Legend")
            _series = New SeriesCollection(Me)
            _titles = New TitleCollection(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
            Get
                Return _chartAreas
            End Get
        End Property

        Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
            Get
                Return _legends
            End Get
        End Property

        Public ReadOnly Property Series As SeriesCollection
            Get
                Return _series
            End Get
        End Property

        Public ReadOnly Property Titles As TitleCollection
            Get
                Return _titles
            End Get
        End Property

        ''' <summary>Kept for the designer files: these colours are drawn only with a gradient and a
        ''' border style, which the program never sets.</summary>
        Public Property BackSecondaryColor As Color
        Public Property BorderlineColor As Color

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _initializing Then Return
            _painted = ChartPainter.Paint(Me, e.Graphics, ClientRectangle)
            If _painted Is Nothing Then Return
            If _dragging Then
                Using b As New SolidBrush(Color.FromArgb(70, Color.SteelBlue))
                    e.Graphics.FillRectangle(b, SelectionRectangle())
                End Using
            End If
            If IsZoomed() Then
                Dim r As Rectangle = ResetBox()
                e.Graphics.FillRectangle(Brushes.WhiteSmoke, r)
                e.Graphics.DrawRectangle(Pens.DimGray, r)
                e.Graphics.DrawLine(Pens.Black, r.Left + 3, r.Top + r.Height \ 2, r.Right - 3, r.Top + r.Height \ 2)
            End If
        End Sub

        ''' <summary>The chart element at a point of the control: the nearest data point within a few
        ''' pixels of where it was last painted, else nothing (point index -1).</summary>
        Public Function HitTest(x As Integer, y As Integer) As HitTestResult
            ' Only data points are tested in this stub. The library's HitTest also reports titles,
            ' axes, grid lines, the legend and the plot area, which come back here as Nothing with
            ' point index -1.
            Dim result As New HitTestResult
            If _painted Is Nothing OrElse Not RectangleF.Inflate(_painted.Plot, 4, 4).Contains(x, y) Then Return result
            Dim best As Double = Double.MaxValue
            For Each s As Series In Series
                Dim reach As Double = If(s.ChartType = SeriesChartType.Point, ChartPainter.MarkerSize / 2 + 3, s.BorderWidth / 2 + 4)
                For i As Integer = 0 To s.Points.Count - 1
                    Dim p As PointF = _painted.Map(s.Points(i))
                    Dim d As Double = Math.Sqrt((p.X - x) ^ 2 + (p.Y - y) ^ 2)
                    If d <= reach AndAlso d <= best Then
                        best = d
                        result.ChartElementType = ChartElementType.DataPoint
                        result.PointIndex = i
                        result.Series = s
                    End If
                Next
            Next
            Return result
        End Function

        Public Sub SaveImage(imageStream As Stream, format As ImageFormat)
            Using bmp As Bitmap = RenderBitmap()
                If format.Guid = ImageFormat.Wmf.Guid Then
                    WriteWmf(bmp, imageStream)
                Else
                    bmp.Save(imageStream, format)
                End If
            End Using
        End Sub

        Public Sub SaveImage(imageFileName As String, format As ImageFormat)
            Using f As New FileStream(imageFileName, FileMode.Create, FileAccess.Write)
                SaveImage(f, format)
            End Using
        End Sub

        Private Function RenderBitmap() As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
            Using g As Graphics = Graphics.FromImage(bmp)
                ChartPainter.Paint(Me, g, New Rectangle(0, 0, bmp.Width, bmp.Height))
            End Using
            Return bmp
        End Function

        ' libgdiplus has no metafile encoder, so a Windows metafile is written here: a placeable
        ' header, the metafile header, one StretchDIB record holding the picture as a 24-bit
        ' bottom-up DIB, and the end record.
        Private Shared Sub WriteWmf(bmp As Bitmap, stream As Stream)
            Dim w As Integer = bmp.Width, h As Integer = bmp.Height
            Dim rowBytes As Integer = (w * 3 + 3) And Not 3
            Dim pixels(rowBytes * h - 1) As Byte
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Try
                For row As Integer = 0 To h - 1
                    Runtime.InteropServices.Marshal.Copy(data.Scan0 + data.Stride * (h - 1 - row), pixels, row * rowBytes, w * 3)
                Next
            Finally
                bmp.UnlockBits(data)
            End Try
            Dim dibWords As Integer = (40 + pixels.Length) \ 2
            Dim stretchWords As Integer = 14 + dibWords
            Dim out As New BinaryWriter(stream)
            Dim placeable() As UShort = {&HCDD7US, &H9AC6US, 0, 0, 0, CUShort(w), CUShort(h), 96, 0, 0}
            Dim checksum As UShort = 0
            For Each word As UShort In placeable
                out.Write(word)
                checksum = checksum Xor word
            Next
            out.Write(checksum)
            out.Write(CUShort(1)) : out.Write(CUShort(9)) : out.Write(CUShort(&H300))
            out.Write(CUInt(9 + 5 + 5 + stretchWords + 3)) : out.Write(CUShort(0))
            out.Write(CUInt(stretchWords)) : out.Write(CUShort(0))
            out.Write(5UI) : out.Write(CUShort(&H20B)) : out.Write(0S) : out.Write(0S)
            out.Write(5UI) : out.Write(CUShort(&H20C)) : out.Write(CShort(h)) : out.Write(CShort(w))
            out.Write(CUInt(stretchWords)) : out.Write(CUShort(&HF43))
            out.Write(&HCC0020UI) : out.Write(CUShort(0))
            For Each v As Integer In {h, w, 0, 0, h, w, 0, 0}
                out.Write(CShort(v))
            Next
            out.Write(40) : out.Write(w) : out.Write(h) : out.Write(CUShort(1)) : out.Write(CUShort(24))
            out.Write(0) : out.Write(pixels.Length) : out.Write(3780) : out.Write(3780) : out.Write(0) : out.Write(0)
            out.Write(pixels)
            out.Write(3UI) : out.Write(CUShort(0))
            out.Flush()
        End Sub

        ' Tooltips: the series' ToolTip over one of its points, as GetToolTipText leaves it.
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _dragging Then
                _dragEnd = e.Location
                Invalidate()
                Return
            End If
            Dim hit As HitTestResult = HitTest(e.X, e.Y)
            Dim args As New ToolTipEventArgs(e.X, e.Y, If(hit.Series Is Nothing, "", hit.Series.ToolTip), hit)
            RaiseEvent GetToolTipText(Me, args)
            Dim text As String = If(args.Text, "")
            If text <> _tipText Then
                _tipText = text
                If text = "" Then _tip.Hide(Me) Else _tip.Show(text, Me, e.X + 12, e.Y + 18)
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _tipText = ""
            _tip.Hide(Me)
        End Sub

        ' Zoom: a drag over the plot along the axes whose cursor allows selection zooms those that
        ' are zoomable; the box in the plot's corner goes back to the full view.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            ' A MouseDown handler that showed a box (the point values) saw the button let go there.
            If e.Button <> MouseButtons.Left OrElse (Control.MouseButtons And MouseButtons.Left) = 0 OrElse _painted Is Nothing OrElse ChartAreas.Count = 0 Then Return
            Dim a As ChartArea = ChartAreas(0)
            If IsZoomed() AndAlso ResetBox().Contains(e.Location) Then
                For Each ax As Axis In {a.AxisX, a.AxisY}
                    ax.ScaleView.ViewMinimum = Double.NaN
                    ax.ScaleView.ViewMaximum = Double.NaN
                Next
                Invalidate()
            ElseIf (a.CursorX.IsUserSelectionEnabled OrElse a.CursorY.IsUserSelectionEnabled) AndAlso _painted.Plot.Contains(e.Location) Then
                _dragging = True
                _dragStart = e.Location
                _dragEnd = e.Location
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If Not _dragging Then Return
            _dragging = False
            Dim a As ChartArea = ChartAreas(0)
            Dim r As RectangleF = SelectionRectangle()
            If a.CursorX.IsUserSelectionEnabled AndAlso a.AxisX.ScaleView.Zoomable AndAlso r.Width >= 4 Then
                a.AxisX.ScaleView.ViewMinimum = _painted.X.Value(r.Left, _painted.Plot.Left, _painted.Plot.Width)
                a.AxisX.ScaleView.ViewMaximum = _painted.X.Value(r.Right, _painted.Plot.Left, _painted.Plot.Width)
            End If
            If a.CursorY.IsUserSelectionEnabled AndAlso a.AxisY.ScaleView.Zoomable AndAlso r.Height >= 4 Then
                a.AxisY.ScaleView.ViewMinimum = _painted.Y.Value(_painted.Plot.Bottom - r.Bottom, 0, _painted.Plot.Height)
                a.AxisY.ScaleView.ViewMaximum = _painted.Y.Value(_painted.Plot.Bottom - r.Top, 0, _painted.Plot.Height)
            End If
            Invalidate()
        End Sub

        Private Function SelectionRectangle() As RectangleF
            Dim a As ChartArea = ChartAreas(0)
            Dim plot As RectangleF = _painted.Plot
            Dim r As RectangleF = plot
            If a.CursorX.IsUserSelectionEnabled Then
                r.X = Math.Max(plot.Left, Math.Min(_dragStart.X, _dragEnd.X))
                r.Width = Math.Min(plot.Right, Math.Max(_dragStart.X, _dragEnd.X)) - r.X
            End If
            If a.CursorY.IsUserSelectionEnabled Then
                r.Y = Math.Max(plot.Top, Math.Min(_dragStart.Y, _dragEnd.Y))
                r.Height = Math.Min(plot.Bottom, Math.Max(_dragStart.Y, _dragEnd.Y)) - r.Y
            End If
            Return r
        End Function

        Private Function IsZoomed() As Boolean
            Return _painted IsNot Nothing AndAlso ChartAreas.Count > 0 AndAlso (ChartAreas(0).AxisX.ScaleView.IsZoomed OrElse ChartAreas(0).AxisY.ScaleView.IsZoomed)
        End Function

        Private Function ResetBox() As Rectangle
            Return New Rectangle(CInt(_painted.Plot.Left) + 2, CInt(_painted.Plot.Bottom) - 16, 14, 14)
        End Function
    End Class

    ''' <summary>Range and step of an axis as painted.</summary>
    Friend Class AxisScale
        Friend Min, Max, Interval As Double

        Friend Function Pixel(v As Double, start As Single, length As Single) As Single
            Return CSng(start + (v - Min) / (Max - Min) * length)
        End Function

        Friend Function Value(pixelPos As Single, start As Single, length As Single) As Double
            Return Min + (pixelPos - start) / length * (Max - Min)
        End Function

        ''' <summary>Label places: the multiples of the interval within the range.</summary>
        Friend Function Ticks() As List(Of Double)
            Dim list As New List(Of Double)
            Dim eps As Double = Interval * 0.000001
            Dim first As Double = Math.Ceiling((Min - eps) / Interval) * Interval
            Dim k As Integer = 0
            Do
                Dim v As Double = first + k * Interval
                If v > Max + eps Then Exit Do
                list.Add(If(Math.Abs(v) < eps, 0.0, v))
                k += 1
            Loop
            Return list
        End Function

        Friend Function Label(v As Double, format As String) As String
            If format <> "" Then Return v.ToString(format)
            Dim decimals As Integer = Math.Max(0, Math.Min(15, 1 - CInt(Math.Floor(Math.Log10(Interval)))))
            Return Math.Round(v, decimals).ToString()
        End Function
    End Class

    ''' <summary>Where the last paint put the plot, for hit-testing and zooming.</summary>
    Friend Class PlotLayout
        Friend Plot As RectangleF
        Friend X, Y As AxisScale

        Friend Function Map(p As DataPoint) As PointF
            Return New PointF(X.Pixel(p.XValue, Plot.Left, Plot.Width), Plot.Bottom - Y.Pixel(p.YValue, 0, Plot.Height))
        End Function
    End Class

    Friend NotInheritable Class ChartPainter
        Friend Const MarkerSize As Integer = 7
        Private Shared ReadOnly LabelFont As New Font("Microsoft Sans Serif", 8.0F)
        ''' <summary>
        ''' This palette belongs to this stub. The library's default palette uses other colours, so
        ''' series without a set colour look different here.
        ''' </summary>
        Private Shared ReadOnly Palette() As Color = {Color.RoyalBlue, Color.Crimson, Color.ForestGreen, Color.DarkOrange,
            Color.MediumPurple, Color.Teal, Color.Goldenrod, Color.SaddleBrown, Color.DeepPink, Color.SlateGray,
            Color.OliveDrab, Color.SteelBlue}

        ''' <summary>Paints the chart into bounds; returns the plot's layout, Nothing without a chart area.</summary>
        Friend Shared Function Paint(chart As Chart, g As Graphics, bounds As Rectangle) As PlotLayout
            Using b As New SolidBrush(chart.BackColor)
                g.FillRectangle(b, bounds)
            End Using
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim area As New RectangleF(bounds.X + 4, bounds.Y + 4, bounds.Width - 8, bounds.Height - 8)
            Dim center As New StringFormat With {.Alignment = StringAlignment.Center}

            For Each t As Title In chart.Titles
                If t.Text = "" Then Continue For
                Dim h As Single = g.MeasureString(t.Text, t.Font, CInt(Math.Max(1, area.Width))).Height
                g.DrawString(t.Text, t.Font, Brushes.Black, New RectangleF(area.X, area.Y, area.Width, h), center)
                area.Y += h
                area.Height -= h
            Next

            Dim colours As New Dictionary(Of Series, Color)
            Dim n As Integer = 0
            For Each s As Series In chart.Series
                If s.Color.IsEmpty Then
                    colours(s) = Palette(n Mod Palette.Length)
                    n += 1
                Else
                    colours(s) = s.Color
                End If
            Next

            Dim legend As Legend = If(chart.Legends.Count > 0, chart.Legends(0), Nothing)
            Dim items As New List(Of Series)
            If legend IsNot Nothing Then
                For Each s As Series In chart.Series
                    If s.IsVisibleInLegend AndAlso (s.Legend = "" OrElse s.Legend = legend.Name OrElse chart.Legends.Find(s.Legend) Is Nothing) Then items.Add(s)
                Next
                If legend.LegendItemOrder = LegendItemOrder.ReversedSeriesOrder Then items.Reverse()
            End If
            Dim legendBox As RectangleF = RectangleF.Empty
            Dim itemPlaces As New List(Of PointF)
            If items.Count > 0 Then legendBox = PlaceLegend(g, legend, items, bounds, area, itemPlaces)

            Dim layout As PlotLayout = Nothing
            If chart.ChartAreas.Count > 0 Then layout = PaintArea(g, chart, chart.ChartAreas(0), area, colours)
            If items.Count > 0 Then PaintLegend(g, legend, items, legendBox, itemPlaces, colours)
            Return layout
        End Function

        Private Shared Function ItemText(s As Series) As String
            Return If(s.LegendText <> "", s.LegendText, s.Name)
        End Function

        ' A legend item is a 24-pixel symbol and the text. Items flow in rows across the legend's
        ' width; docked right or left they stand in a column.
        Private Shared Function PlaceLegend(g As Graphics, legend As Legend, items As List(Of Series), bounds As Rectangle,
                                            ByRef area As RectangleF, places As List(Of PointF)) As RectangleF
            Dim itemH As Single = LabelFont.GetHeight(g) + 4
            Dim widths As New List(Of Single)
            For Each s As Series In items
                widths.Add(28 + g.MeasureString(ItemText(s), LabelFont).Width)
            Next
            Dim titleSize As SizeF = If(legend.Title <> "", g.MeasureString(legend.Title, legend.TitleFont), SizeF.Empty)
            Dim maxShare As Single = Math.Max(1.0F, Math.Min(100.0F, legend.MaximumAutoSize)) / 100.0F
            Dim box As RectangleF
            Dim across As Single
            Dim column As Boolean = legend.Position.Auto AndAlso (legend.Docking = Docking.Left OrElse legend.Docking = Docking.Right)
            If Not legend.Position.Auto Then
                box = New RectangleF(bounds.X + bounds.Width * legend.Position.X / 100, bounds.Y + bounds.Height * legend.Position.Y / 100,
                                     bounds.Width * legend.Position.Width / 100, bounds.Height * legend.Position.Height / 100)
                across = box.Width - 8
            ElseIf legend.Docking = Docking.Left OrElse legend.Docking = Docking.Right Then
                across = Math.Min(Math.Max(widths.Max(), titleSize.Width), area.Width * maxShare)
            Else
                across = area.Width - 8
            End If

            Dim x As Single = 0, y As Single = titleSize.Height, rowW As Single = 0, rowsW As Single = titleSize.Width
            Dim rowStart As Integer = 0
            Dim rowWidths As New List(Of Single)
            For i As Integer = 0 To items.Count - 1
                If x > 0 AndAlso (x + widths(i) > across OrElse column) Then
                    rowWidths.Add(x - 12)
                    x = 0
                    y += itemH
                End If
                places.Add(New PointF(x, y))
                x += widths(i) + 12
            Next
            rowWidths.Add(x - 12)
            Dim contentW As Single = Math.Max(rowWidths.Max(), titleSize.Width)
            Dim contentH As Single = y + itemH

            ' A placed legend grows to hold its items, and the plot keeps clear of it where it
            ' lies across the top or the bottom of the space.
            If Not legend.Position.Auto Then
                box.Height = Math.Max(box.Height, contentH + 4)
                If box.Top <= area.Top + 1 AndAlso box.Bottom < area.Bottom Then
                    area.Height -= box.Bottom - area.Top
                    area.Y = box.Bottom
                ElseIf box.Bottom >= area.Bottom - 1 AndAlso box.Top > area.Top Then
                    area.Height = box.Top - area.Top
                End If
            Else
                Dim w As Single = Math.Min(contentW + 8, area.Width)
                Dim h As Single = Math.Min(contentH + 8, area.Height)
                Dim spare As Single
                Select Case legend.Docking
                    Case Docking.Left, Docking.Right
                        w = Math.Min(w, area.Width * maxShare)
                        spare = area.Height - h
                        box = New RectangleF(If(legend.Docking = Docking.Right, area.Right - w, area.X), area.Y + Shift(spare, legend.Alignment), w, h)
                        If legend.Docking = Docking.Left Then area.X += w + 4
                        area.Width -= w + 4
                    Case Else
                        h = Math.Min(h, area.Height * maxShare)
                        spare = area.Width - w
                        box = New RectangleF(area.X + Shift(spare, legend.Alignment), If(legend.Docking = Docking.Bottom, area.Bottom - h, area.Y), w, h)
                        If legend.Docking = Docking.Top Then area.Y += h + 4
                        area.Height -= h + 4
                End Select
            End If

            ' Rows are centred in the box.
            Dim row As Integer = 0
            Dim lastY As Single = -1
            For i As Integer = 0 To places.Count - 1
                If places(i).Y <> lastY AndAlso lastY >= 0 Then row += 1
                lastY = places(i).Y
                places(i) = New PointF(box.X + (box.Width - rowWidths(row)) / 2 + places(i).X, box.Y + (box.Height - contentH) / 2 + places(i).Y)
            Next
            Return box
        End Function

        Private Shared Function Shift(spare As Single, alignment As StringAlignment) As Single
            Select Case alignment
                Case StringAlignment.Center
                    Return spare / 2
                Case StringAlignment.Far
                    Return spare
                Case Else
                    Return 0
            End Select
        End Function

        Private Shared Sub PaintLegend(g As Graphics, legend As Legend, items As List(Of Series), box As RectangleF,
                                       places As List(Of PointF), colours As Dictionary(Of Series, Color))
            If Not legend.BackColor.IsEmpty Then
                Using b As New SolidBrush(legend.BackColor)
                    g.FillRectangle(b, box)
                End Using
            End If
            Dim state As GraphicsState = g.Save()
            g.SetClip(box)
            If legend.Title <> "" Then
                g.DrawString(legend.Title, legend.TitleFont, Brushes.Black, New RectangleF(box.X, box.Y + 4, box.Width, box.Height), New StringFormat With {.Alignment = StringAlignment.Center})
            End If
            Dim itemH As Single = LabelFont.GetHeight(g) + 4
            For i As Integer = 0 To items.Count - 1
                Dim s As Series = items(i)
                Dim mid As Single = places(i).Y + itemH / 2
                If s.ChartType = SeriesChartType.Point Then
                    DrawMarker(g, colours(s), places(i).X + 12, mid)
                Else
                    Using pen As New Pen(colours(s), Math.Min(4, Math.Max(1, s.BorderWidth)))
                        If s.BorderDashStyle = ChartDashStyle.Dash Then pen.DashStyle = DashStyle.Dash
                        g.DrawLine(pen, places(i).X + 2, mid, places(i).X + 24, mid)
                    End Using
                End If
                g.DrawString(ItemText(s), LabelFont, Brushes.Black, places(i).X + 28, places(i).Y + 2)
            Next
            g.Restore(state)
        End Sub

        Private Shared Sub DrawMarker(g As Graphics, colour As Color, x As Single, y As Single)
            Using b As New SolidBrush(colour)
                g.FillEllipse(b, x - MarkerSize / 2.0F, y - MarkerSize / 2.0F, MarkerSize, MarkerSize)
            End Using
        End Sub

        ' The axis range: the set limits, else the data's rounded out to the interval; the interval:
        ' the set one, else a 1, 2 or 5 step giving about one label per spacing pixels. A set
        ' interval that would draw more than 500 lines is replaced like a missing one.
        Private Shared Function Resolve(axis As Axis, dataMin As Double, dataMax As Double, pixels As Single, spacing As Single) As AxisScale
            Dim lo As Double = axis.Minimum, hi As Double = axis.Maximum
            Dim autoLo As Boolean = Double.IsNaN(lo) OrElse Double.IsInfinity(lo)
            Dim autoHi As Boolean = Double.IsNaN(hi) OrElse Double.IsInfinity(hi)
            If dataMin > dataMax Then
                dataMin = 0
                dataMax = 1
            End If
            If autoLo Then lo = dataMin
            If autoHi Then hi = dataMax
            If axis.ScaleView.IsZoomed Then
                lo = axis.ScaleView.ViewMinimum
                hi = axis.ScaleView.ViewMaximum
                autoLo = False
                autoHi = False
            End If
            If hi <= lo Then
                Dim pad As Double = Math.Max(1, Math.Abs(lo) * 0.1)
                If autoHi OrElse Not autoLo Then hi = lo + pad Else lo = hi - pad
            End If
            Dim interval As Double = axis.Interval
            If interval <= 0 OrElse Double.IsNaN(interval) OrElse (hi - lo) / interval > 500 OrElse axis.ScaleView.IsZoomed Then
                interval = NiceStep((hi - lo) / Math.Max(2, pixels / spacing))
            End If
            If autoLo Then lo = Math.Floor(lo / interval + 0.000001) * interval
            If autoHi Then hi = Math.Ceiling(hi / interval - 0.000001) * interval
            If hi <= lo Then hi = lo + interval
            Return New AxisScale With {.Min = lo, .Max = hi, .Interval = interval}
        End Function

        Private Shared Function NiceStep(raw As Double) As Double
            If Not (raw > 0) OrElse Double.IsInfinity(raw) Then Return 1
            Dim p As Double = 10 ^ Math.Floor(Math.Log10(raw))
            Dim f As Double = raw / p
            Return If(f <= 1, 1, If(f <= 2, 2, If(f <= 5, 5, 10))) * p
        End Function

        Private Shared Function PaintArea(g As Graphics, chart As Chart, a As ChartArea, area As RectangleF,
                                          colours As Dictionary(Of Series, Color)) As PlotLayout
            Dim xMin As Double = Double.MaxValue, xMax As Double = Double.MinValue
            Dim yMin As Double = Double.MaxValue, yMax As Double = Double.MinValue
            For Each s As Series In chart.Series
                For Each p As DataPoint In s.Points
                    If Double.IsNaN(p.XValue) OrElse Double.IsNaN(p.YValue) Then Continue For
                    xMin = Math.Min(xMin, p.XValue) : xMax = Math.Max(xMax, p.XValue)
                    yMin = Math.Min(yMin, p.YValue) : yMax = Math.Max(yMax, p.YValue)
                Next
            Next

            Dim lineH As Single = LabelFont.GetHeight(g)
            Dim xTitleH As Single = If(a.AxisX.Title <> "", g.MeasureString(a.AxisX.Title, a.AxisX.TitleFont).Height + 2, 0)
            Dim yTitleH As Single = If(a.AxisY.Title <> "", g.MeasureString(a.AxisY.Title, a.AxisY.TitleFont).Height + 2, 0)

            ' Twice: the label sizes from a first guess of the plot decide the plot.
            Dim plot As New RectangleF(area.X + yTitleH + 50, area.Y + lineH, area.Width - yTitleH - 60, area.Height - xTitleH - lineH * 2 - 6)
            Dim xs As AxisScale = Nothing, ys As AxisScale = Nothing
            For pass As Integer = 1 To 2
                xs = Resolve(a.AxisX, xMin, xMax, plot.Width, 70)
                ys = Resolve(a.AxisY, yMin, yMax, plot.Height, 36)
                Dim yLabelW As Single = 0
                For Each v As Double In ys.Ticks()
                    yLabelW = Math.Max(yLabelW, g.MeasureString(ys.Label(v, a.AxisY.LabelStyle.Format), LabelFont).Width)
                Next
                Dim lastX As String = xs.Label(xs.Max, a.AxisX.LabelStyle.Format)
                Dim right As Single = area.Right - Math.Max(8, g.MeasureString(lastX, LabelFont).Width / 2)
                plot = RectangleF.FromLTRB(area.X + yTitleH + yLabelW + 6, area.Y + lineH / 2 + 2, right, area.Bottom - xTitleH - lineH - 6)
            Next
            If plot.Width < 10 OrElse plot.Height < 10 Then Return Nothing
            Dim layout As New PlotLayout With {.Plot = plot, .X = xs, .Y = ys}

            ' Grid lines, ticks and labels; a label that would overlap the one before is left out.
            Dim center As New StringFormat With {.Alignment = StringAlignment.Center}
            Dim rightAlign As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
            Dim lastRight As Single = Single.MinValue
            For Each v As Double In xs.Ticks()
                Dim px As Single = xs.Pixel(v, plot.Left, plot.Width)
                g.DrawLine(Pens.Gainsboro, px, plot.Top, px, plot.Bottom)
                g.DrawLine(Pens.Black, px, plot.Bottom, px, plot.Bottom + 4)
                Dim text As String = xs.Label(v, a.AxisX.LabelStyle.Format)
                Dim w As Single = g.MeasureString(text, LabelFont).Width
                If px - w / 2 > lastRight + 2 Then
                    g.DrawString(text, LabelFont, Brushes.Black, px, plot.Bottom + 5, center)
                    lastRight = px + w / 2
                End If
            Next
            Dim lastTop As Single = Single.MaxValue
            For Each v As Double In ys.Ticks()
                Dim py As Single = plot.Bottom - ys.Pixel(v, 0, plot.Height)
                g.DrawLine(Pens.Gainsboro, plot.Left, py, plot.Right, py)
                g.DrawLine(Pens.Black, plot.Left - 4, py, plot.Left, py)
                If py + lineH / 2 < lastTop - 1 Then
                    g.DrawString(ys.Label(v, a.AxisY.LabelStyle.Format), LabelFont, Brushes.Black, plot.Left - 5, py, rightAlign)
                    lastTop = py - lineH / 2
                End If
            Next
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            If a.AxisX.Title <> "" Then
                g.DrawString(a.AxisX.Title, a.AxisX.TitleFont, Brushes.Black, plot.Left + plot.Width / 2, plot.Bottom + lineH + 6, center)
            End If
            If a.AxisY.Title <> "" Then
                Dim state As GraphicsState = g.Save()
                g.TranslateTransform(area.X, plot.Top + plot.Height / 2)
                g.RotateTransform(-90)
                g.DrawString(a.AxisY.Title, a.AxisY.TitleFont, Brushes.Black, 0, 0, center)
                g.Restore(state)
            End If

            ' The series, clipped to the plot; lines take a point's own colour and dash where set.
            Dim clip As GraphicsState = g.Save()
            g.SetClip(RectangleF.Inflate(plot, 1, 1))
            For Each s As Series In chart.Series
                Dim pts As New List(Of PointF)
                For Each p As DataPoint In s.Points
                    pts.Add(layout.Map(p))
                Next
                If s.ChartType = SeriesChartType.Line Then
                    For i As Integer = 1 To pts.Count - 1
                        Dim p As DataPoint = s.Points(i)
                        If Not (Finite(pts(i - 1)) AndAlso Finite(pts(i))) Then Continue For
                        Using pen As New Pen(If(p.Color.IsEmpty, colours(s), p.Color), Math.Max(1, s.BorderWidth))
                            pen.LineJoin = LineJoin.Round
                            pen.StartCap = LineCap.Round
                            pen.EndCap = LineCap.Round
                            If If(p.DashSet, p.BorderDashStyle, s.BorderDashStyle) = ChartDashStyle.Dash Then pen.DashStyle = DashStyle.Dash
                            g.DrawLine(pen, pts(i - 1), pts(i))
                        End Using
                    Next
                Else
                    For i As Integer = 0 To pts.Count - 1
                        If Finite(pts(i)) Then DrawMarker(g, If(s.Points(i).Color.IsEmpty, colours(s), s.Points(i).Color), pts(i).X, pts(i).Y)
                    Next
                End If
            Next
            g.Restore(clip)

            ' Point labels above their points: the Label text, or the Y value where the series shows
            ' values as labels.
            For Each s As Series In chart.Series
                For i As Integer = 0 To s.Points.Count - 1
                    Dim p As DataPoint = s.Points(i)
                    Dim text As String = If(p.Label <> "", p.Label, If(s.IsValueShownAsLabel, Math.Round(p.YValue, 10).ToString(), ""))
                    Dim at As PointF = layout.Map(p)
                    If text = "" OrElse Not Finite(at) OrElse Not RectangleF.Inflate(plot, 1, 1).Contains(at) Then Continue For
                    Dim size As SizeF = g.MeasureString(text, LabelFont)
                    Dim box As New RectangleF(at.X - size.Width / 2, at.Y - MarkerSize / 2.0F - 3 - size.Height, size.Width, size.Height)
                    ' Kept over the plot: moved sideways at its ends, and below a point at the top.
                    box.X = Math.Max(plot.Left, Math.Min(box.X, plot.Right - box.Width))
                    If box.Y < plot.Top Then box.Y = at.Y + MarkerSize / 2.0F + 3
                    If Not p.LabelBackColor.IsEmpty Then
                        Using b As New SolidBrush(p.LabelBackColor)
                            g.FillRectangle(b, box)
                        End Using
                    End If
                    g.DrawString(text, LabelFont, Brushes.Black, box.Location)
                Next
            Next
            Return layout
        End Function

        Private Shared Function Finite(p As PointF) As Boolean
            Return Not (Single.IsNaN(p.X) OrElse Single.IsNaN(p.Y) OrElse Single.IsInfinity(p.X) OrElse Single.IsInfinity(p.Y))
        End Function
    End Class

End Namespace
