' Stand-in for Microsoft.VisualBasic.PowerPacks (LineShape, ShapeContainer), which no package serves
' here: only the members the program's designer files and code use. The container paints its lines.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String = ""
        Public Property Parent As ShapeContainer

        Private _visible As Boolean = True
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Enabled is only stored in this stub and changes neither painting nor input, whereas a
        ''' disabled PowerPacks shape no longer responds to user interaction.
        ''' </summary>
        Public Property Enabled As Boolean = True

        Protected Sub Invalidate()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        Friend MustOverride Sub Paint(g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape

        Private _x1, _x2, _y1, _y2 As Integer
        Private _color As Color = SystemColors.WindowText
        Private _width As Integer = 1

        Public Property X1 As Integer
            Get
                Return _x1
            End Get
            Set(value As Integer)
                _x1 = value : Invalidate()
            End Set
        End Property
        Public Property X2 As Integer
            Get
                Return _x2
            End Get
            Set(value As Integer)
                _x2 = value : Invalidate()
            End Set
        End Property
        Public Property Y1 As Integer
            Get
                Return _y1
            End Get
            Set(value As Integer)
                _y1 = value : Invalidate()
            End Set
        End Property
        Public Property Y2 As Integer
            Get
                Return _y2
            End Get
            Set(value As Integer)
                _y2 = value : Invalidate()
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value : Invalidate()
            End Set
        End Property
        Public Property BorderWidth As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : Invalidate()
            End Set
        End Property

        Friend Overrides Sub Paint(g As Graphics)
            Using p As New Pen(_color, _width)
                g.DrawLine(p, _x1, _y1, _x2, _y2)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)
        Private ReadOnly _owner As ShapeContainer
        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub
        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            MyBase.InsertItem(index, item)
            item.Parent = _owner
            _owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A transparent control filling its parent that draws the shapes it holds.</summary>
    Public Class ShapeContainer
        Inherits UserControl

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            Dock = DockStyle.Fill
            BackColor = Color.Transparent
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                If s.Visible Then s.Paint(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
