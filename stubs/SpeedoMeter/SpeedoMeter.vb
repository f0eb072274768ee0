' Stand-in for the PC_Speed_Meter_Version1 speedometer control: a gauge that draws a 270-degree scale from
' 0 to Maximum with a tick every TickEvery and a needle at Value (only the members the programs call).
Namespace PC_Speed_Meter_Version1

    Public Class SpeedoMeter
        Inherits Control

        Private _value As Integer
        Private _maximum As Integer = 100
        Private _tickEvery As Integer = 10
        Private _scaleBackground As Color = Color.White
        Private _scaleNeedleColor As Color = Color.Black
        Private _scaleTickColor As Color = Color.Black

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(v As Integer)
                _value = v
                Invalidate()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(v As Integer)
                _maximum = v
                Invalidate()
            End Set
        End Property

        Public Property TickEvery As Integer
            Get
                Return _tickEvery
            End Get
            Set(v As Integer)
                _tickEvery = v
                Invalidate()
            End Set
        End Property

        Public Property ScaleBackground As Color
            Get
                Return _scaleBackground
            End Get
            Set(v As Color)
                _scaleBackground = v
                Invalidate()
            End Set
        End Property

        Public Property ScaleNeedleColor As Color
            Get
                Return _scaleNeedleColor
            End Get
            Set(v As Color)
                _scaleNeedleColor = v
                Invalidate()
            End Set
        End Property

        Public Property ScaleTickColor As Color
            Get
                Return _scaleTickColor
            End Get
            Set(v As Color)
                _scaleTickColor = v
                Invalidate()
            End Set
        End Property

        ''' <summary>The angle in degrees (GDI+, clockwise from east) of a value on the scale: 0 at the
        ''' lower left (135), Maximum at the lower right (405).</summary>
        Private Function AngleOf(v As Double) As Double
            Dim max As Double = If(_maximum > 0, _maximum, 1)
            Return 135 + 270 * Math.Max(0, Math.Min(v, max)) / max
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim d As Integer = Math.Max(10, Math.Min(Width, Height) - 8)
            Dim r As New Rectangle((Width - d) \ 2, (Height - d) \ 2, d, d)
            Dim c As New PointF(r.X + d / 2.0F, r.Y + d / 2.0F)
            Dim rad As Single = d / 2.0F
            Using b As New SolidBrush(_scaleBackground)
                g.FillEllipse(b, r)
            End Using
            Using tickPen As New Pen(_scaleTickColor, 2), textBrush As New SolidBrush(ForeColor), small As New Font(Font.FontFamily, Math.Max(6.0F, Font.Size * 0.6F))
                g.DrawArc(tickPen, r, 135, 270)
                If _tickEvery > 0 AndAlso _maximum > 0 Then
                    For t As Integer = 0 To _maximum Step _tickEvery
                        Dim a As Double = AngleOf(t) * Math.PI / 180
                        Dim p1 As New PointF(c.X + CSng(Math.Cos(a)) * rad, c.Y + CSng(Math.Sin(a)) * rad)
                        Dim p2 As New PointF(c.X + CSng(Math.Cos(a)) * rad * 0.88F, c.Y + CSng(Math.Sin(a)) * rad * 0.88F)
                        g.DrawLine(tickPen, p1, p2)
                        Dim label As String = t.ToString()
                        Dim sz As SizeF = g.MeasureString(label, small)
                        Dim p3 As New PointF(c.X + CSng(Math.Cos(a)) * rad * 0.74F - sz.Width / 2, c.Y + CSng(Math.Sin(a)) * rad * 0.74F - sz.Height / 2)
                        g.DrawString(label, small, textBrush, p3)
                    Next
                End If
                Dim valueText As String = _value.ToString()
                Dim vs As SizeF = g.MeasureString(valueText, Font)
                g.DrawString(valueText, Font, textBrush, c.X - vs.Width / 2, c.Y + rad * 0.45F)
            End Using
            Dim na As Double = AngleOf(_value) * Math.PI / 180
            Using needle As New Pen(_scaleNeedleColor, 3)
                g.DrawLine(needle, c, New PointF(c.X + CSng(Math.Cos(na)) * rad * 0.8F, c.Y + CSng(Math.Sin(na)) * rad * 0.8F))
            End Using
        End Sub
    End Class
End Namespace
