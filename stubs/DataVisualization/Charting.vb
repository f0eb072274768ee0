' Stand-in for System.Windows.Forms.DataVisualization.Charting, which Mono does not implement (adding a series or a chart
' area to its Chart throws NotImplementedException): a plain renderer, not the real one. A Chart control keeps its chart
' areas, legends, titles, series and their points, and paints them plainly with GDI+ (bars, columns, lines, areas, points
' and pie); SaveImage writes what it paints, Printing.PrintPreview previews it. Only the members the programs call.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point
        Bubble
        Line
        Bar
        Column
        Area
        Pie
    End Enum

    Public Enum Docking
        Top
    End Enum

    Public Enum ChartImageFormat
        Jpeg
        Png
        Bmp
        Tiff
        Gif
        Emf
    End Enum

    ''' <summary>A chart's element with a name, found by it in its collection.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    ''' <summary>A chart's list of elements: any change repaints the chart that holds it.</summary>
    Public Class ChartElementCollection(Of T)
        Inherits Collection(Of T)
        Friend Owner As Chart

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Dim s = TryCast(item, Series)
            If s IsNot Nothing Then s.Points.Owner = Owner
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner?.Invalidate()
        End Sub
    End Class

    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits ChartElementCollection(Of T)

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each e In Me
                    If e.Name = name Then Return e
                Next
                Throw New ArgumentException("No chart element is named '" & name & "'.")
            End Get
        End Property
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Public Overloads Function Add(name As String) As Series
            Dim s As New Series With {.Name = name}
            Add(s)
            Return s
        End Function
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property PointDepth As Integer = 100
        Public Property WallWidth As Integer = 7
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property Interval As Double
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property BackColor As Color = Color.Empty
        Public Property ShadowColor As Color = Color.Empty
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
    End Class

    Public Class Title
        Public Property Text As String
        Public Property Docking As Docking
        Public Property Font As Font
        Public Property ForeColor As Color

        Public Sub New(text As String, docking As Docking, font As Font, color As Color)
            Me.Text = text : Me.Docking = docking : Me.Font = font : ForeColor = color
        End Sub
    End Class

    ''' <summary>One point: its category label (a text X value) or number X, and its Y value.</summary>
    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits ChartElementCollection(Of DataPoint)

        ''' <summary>Adds a point: a text X becomes its label; Y values are taken as numbers (text converted, an empty text as 0).</summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint With {.YValues = Array.ConvertAll(yValue, Function(y) If(y Is Nothing OrElse TypeOf y Is DBNull OrElse "".Equals(y), 0.0, Convert.ToDouble(y)))}
            If TypeOf xValue Is String Then p.AxisLabel = CStr(xValue) Else p.XValue = Convert.ToDouble(xValue)
            Add(p)
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class PrintingManager
        Private ReadOnly chart As Chart

        Friend Sub New(chart As Chart)
            Me.chart = chart
        End Sub

        ''' <summary>Previews the chart on one page, drawn into the page's margins.</summary>
        Public Sub PrintPreview()
            Using doc As New PrintDocument(), preview As New PrintPreviewDialog()
                AddHandler doc.PrintPage, Sub(sender, e) chart.Draw(e.Graphics, e.MarginBounds)
                preview.Document = doc
                preview.ShowDialog()
            End Using
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea) With {.Owner = Me}
        Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend) With {.Owner = Me}
        Public ReadOnly Property Series As New SeriesCollection With {.Owner = Me}
        Public ReadOnly Property Titles As New ChartElementCollection(Of Title) With {.Owner = Me}
        Public ReadOnly Property Printing As PrintingManager

        Private Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.Firebrick, Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.HotPink}

        Public Sub New()
            _Printing = New PrintingManager(Me)
            BackColor = Color.White
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Writes the chart as it paints at its size; Emf, which GDI+ here can't encode, is written as PNG.</summary>
        Public Sub SaveImage(imageFileName As String, format As ChartImageFormat)
            Using picture As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g = Graphics.FromImage(picture)
                    Draw(g, New Rectangle(0, 0, picture.Width, picture.Height))
                End Using
                Dim kinds = {ImageFormat.Jpeg, ImageFormat.Png, ImageFormat.Bmp, ImageFormat.Tiff, ImageFormat.Gif, ImageFormat.Png}
                picture.Save(imageFileName, kinds(format))
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Titles at the top, then each series in the first chart area: one colour a point (category labels below).</summary>
        Friend Sub Draw(g As Graphics, bounds As Rectangle)
            g.FillRectangle(Brushes.White, bounds)
            Dim top = bounds.Top + 4
            For Each t In Titles
                Dim f = If(t.Font, Font)
                Dim size = g.MeasureString(t.Text, f)
                Using b As New SolidBrush(t.ForeColor)
                    g.DrawString(t.Text, f, b, bounds.Left + (bounds.Width - size.Width) / 2, top)
                End Using
                top += CInt(size.Height) + 4
            Next
            Dim area = If(ChartAreas.Count > 0, ChartAreas(0), New ChartArea)
            Dim plot = Rectangle.FromLTRB(bounds.Left + 50, top + 4, bounds.Right - 10, bounds.Bottom - 40)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            If Not area.BackColor.IsEmpty Then
                Using b As New SolidBrush(area.BackColor)
                    g.FillRectangle(b, plot)
                End Using
            End If
            g.DrawString(area.AxisY.Title, Font, Brushes.Black, bounds.Left + 2, plot.Top + plot.Height \ 2)
            g.DrawString(area.AxisX.Title, Font, Brushes.Black, plot.Left + plot.Width \ 2, plot.Bottom + 20)
            For Each s In Series
                If s.Points.Count = 0 Then Continue For
                Dim values = s.Points.Select(Function(p) If(p.YValues.Length > 0, p.YValues(0), 0.0)).ToArray()
                If s.ChartType = SeriesChartType.Pie Then
                    Draw_Pie(g, plot, s, values)
                Else
                    Draw_Axes(g, plot, s, values)
                End If
            Next
        End Sub

        Private Sub Draw_Pie(g As Graphics, plot As Rectangle, s As Series, values As Double())
            Dim total = values.Where(Function(v) v > 0).Sum()
            If total <= 0 Then Return
            Dim side = Math.Min(plot.Width, plot.Height) - 20
            Dim circle As New Rectangle(plot.Left + (plot.Width - side) \ 2, plot.Top + (plot.Height - side) \ 2, side, side)
            Dim start As Single = -90
            For i = 0 To values.Length - 1
                If values(i) <= 0 Then Continue For
                Dim sweep = CSng(360 * values(i) / total)
                Using b As New SolidBrush(Palette(i Mod Palette.Length))
                    g.FillPie(b, circle, start, sweep)
                End Using
                Dim middle = (start + sweep / 2) * Math.PI / 180
                g.DrawString(s.Points(i).AxisLabel, Font, Brushes.Black, CSng(circle.Left + side / 2 + Math.Cos(middle) * side / 3), CSng(circle.Top + side / 2 + Math.Sin(middle) * side / 3))
                start += sweep
            Next
        End Sub

        Private Sub Draw_Axes(g As Graphics, plot As Rectangle, s As Series, values As Double())
            Dim most = Math.Max(values.Max(), 1)
            Dim n = values.Length
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawString(most.ToString(), Font, Brushes.Black, plot.Left - 48, plot.Top)
            Dim across = s.ChartType = SeriesChartType.Bar ' bars run from the left axis, one row a point
            Dim slot = If(across, plot.Height, plot.Width) / n
            Dim centres As New List(Of PointF)
            For i = 0 To n - 1
                Dim length = CSng(Math.Max(values(i), 0) / most * If(across, plot.Width, plot.Height))
                Dim colour = Palette(i Mod Palette.Length)
                Using b As New SolidBrush(colour)
                    If across Then
                        g.FillRectangle(b, plot.Left, CSng(plot.Top + i * slot + slot / 4), length, CSng(slot / 2))
                        g.DrawString(s.Points(i).AxisLabel, Font, Brushes.Black, plot.Left + 2, CSng(plot.Top + i * slot))
                        Continue For
                    End If
                    Dim centre As New PointF(CSng(plot.Left + i * slot + slot / 2), plot.Bottom - length)
                    centres.Add(centre)
                    Select Case s.ChartType
                        Case SeriesChartType.Column
                            g.FillRectangle(b, CSng(centre.X - slot / 4), centre.Y, CSng(slot / 2), length)
                        Case SeriesChartType.Point, SeriesChartType.Bubble
                            g.FillEllipse(b, centre.X - 5, centre.Y - 5, 10, 10)
                    End Select
                End Using
                g.DrawString(s.Points(i).AxisLabel, Font, Brushes.Black, CSng(plot.Left + i * slot), plot.Bottom + 2)
            Next
            If centres.Count > 1 AndAlso s.ChartType = SeriesChartType.Area Then
                centres.Add(New PointF(centres.Last().X, plot.Bottom))
                centres.Add(New PointF(centres.First().X, plot.Bottom))
                g.FillPolygon(Brushes.SteelBlue, centres.ToArray())
            ElseIf centres.Count > 1 AndAlso s.ChartType = SeriesChartType.Line Then
                Using p As New Pen(Palette(0), 2)
                    g.DrawLines(p, centres.ToArray())
                End Using
            End If
        End Sub
    End Class
End Namespace
