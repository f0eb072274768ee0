' Stand-in for Microsoft.VisualBasic.PowerPacks: line and rectangle shapes drawn by the ShapeContainer
' control that holds them (only the members the programs call).
Imports System.Collections.Generic
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum FillStyle
        Transparent = 0
        Solid = 1
    End Enum

    ''' <summary>A shape drawn by its ShapeContainer; not a control itself.</summary>
    Public MustInherit Class Shape
        Inherits Component

        Private _borderColor As Color = SystemColors.WindowText
        Private _borderWidth As Integer = 1
        Private _visible As Boolean = True

        Public Property Name As String = ""
        Public Property Cursor As Cursor = Cursors.Default
        Public Property Anchor As AnchorStyles = AnchorStyles.Top Or AnchorStyles.Left
        Public Property Parent As ShapeContainer

        Public Event Click As EventHandler

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                Invalidate()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return _borderWidth
            End Get
            Set(value As Integer)
                _borderWidth = Math.Max(1, value)
                Invalidate()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Invalidate()
            End Set
        End Property

        Protected Sub Invalidate()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend MustOverride Sub Draw(g As Graphics)
        Friend MustOverride Function HitTest(p As Point) As Boolean
    End Class

    ''' <summary>A straight line from (X1, Y1) to (X2, Y2) in its container's coordinates.</summary>
    Public Class LineShape
        Inherits Shape

        Private _x1, _y1, _x2, _y2 As Integer

        Public Property X1 As Integer
            Get
                Return _x1
            End Get
            Set(value As Integer)
                _x1 = value
                Invalidate()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _y1
            End Get
            Set(value As Integer)
                _y1 = value
                Invalidate()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _x2
            End Get
            Set(value As Integer)
                _x2 = value
                Invalidate()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _y2
            End Get
            Set(value As Integer)
                _y2 = value
                Invalidate()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics)
            Using pen As New Pen(BorderColor, BorderWidth)
                g.DrawLine(pen, X1, Y1, X2, Y2)
            End Using
        End Sub

        Friend Overrides Function HitTest(p As Point) As Boolean
            Dim dx As Double = X2 - X1, dy As Double = Y2 - Y1
            Dim len2 As Double = dx * dx + dy * dy
            Dim t As Double = If(len2 = 0, 0, Math.Max(0, Math.Min(1, ((p.X - X1) * dx + (p.Y - Y1) * dy) / len2)))
            Dim ex As Double = X1 + t * dx - p.X, ey As Double = Y1 + t * dy - p.Y
            Return Math.Sqrt(ex * ex + ey * ey) <= Math.Max(3, BorderWidth)
        End Function
    End Class

    ''' <summary>A shape with a bounding box, a fill and a border.</summary>
    Public MustInherit Class SimpleShape
        Inherits Shape

        Private _location As Point
        Private _size As New Size(75, 23)
        Private _fillColor As Color = Color.Transparent
        Private _fillStyle As FillStyle = FillStyle.Transparent
        Private _backColor As Color = Color.Transparent

        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                _location = value
                Invalidate()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value
                Invalidate()
            End Set
        End Property

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                Invalidate()
            End Set
        End Property

        Public Property FillStyle As FillStyle
            Get
                Return _fillStyle
            End Get
            Set(value As FillStyle)
                _fillStyle = value
                Invalidate()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                Invalidate()
            End Set
        End Property

        Protected ReadOnly Property Bounds As Rectangle
            Get
                Return New Rectangle(_location, _size)
            End Get
        End Property

        ''' <summary>The colour inside the border: the fill when solid, else the back colour.</summary>
        Protected ReadOnly Property InsideColor As Color
            Get
                Return If(_fillStyle = FillStyle.Solid, _fillColor, _backColor)
            End Get
        End Property

        Friend Overrides Function HitTest(p As Point) As Boolean
            Return Bounds.Contains(p)
        End Function
    End Class

    Public Class RectangleShape
        Inherits SimpleShape

        Friend Overrides Sub Draw(g As Graphics)
            Dim r As Rectangle = Bounds
            If InsideColor.A > 0 Then
                Using b As New SolidBrush(InsideColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            Using pen As New Pen(BorderColor, BorderWidth)
                g.DrawRectangle(pen, r)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)

        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Overloads Sub Add(shape As Shape)
            shape.Parent = _owner
            MyBase.Add(shape)
            _owner.Invalidate()
        End Sub

        Public Overloads Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub
    End Class

    ''' <summary>A transparent control, usually filling its parent, that draws the shapes it holds and
    ''' hands a click on to the shape under the mouse.</summary>
    Public Class ShapeContainer
        Inherits UserControl

        Private ReadOnly _shapes As ShapeCollection

        Public Sub New()
            _shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
            BackColor = Color.Transparent
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _shapes
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In _shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For i As Integer = _shapes.Count - 1 To 0 Step -1
                If _shapes(i).Visible AndAlso _shapes(i).HitTest(e.Location) Then
                    _shapes(i).RaiseClick()
                    Exit For
                End If
            Next
        End Sub
    End Class
End Namespace
