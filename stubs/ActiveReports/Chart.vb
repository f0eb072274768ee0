' Stand-in for the chart model of GrapeCity.ActiveReports.Chart (a renderer that can't be had): areas, axes, legends,
' titles and series hold what the reports' Designers and Common_Graph set; the ChartControl prints its series'
' labels and values as text.
Imports System.Drawing.Drawing2D

Namespace GrapeCity.ActiveReports.Chart.Graphics

    Public Enum LineStyle
        None
        Solid
        Dash
        Dot
        DashDot
        DashDotDot
        Dash_DashDot
    End Enum

    Public Enum GradientType
        Vertical
        Horizontal
        LeftRightDiagonal
    End Enum

    Public Enum PicturePutStyle
        Stretched
        Tiled
        Centered
    End Enum

    Public Enum BackdropStyle
        Transparent
        Color
        Gradient
        Pattern
        Picture
    End Enum

    Public Enum AntiAliasMode
        None
        Graphics
        Text
        All
        Strong
    End Enum

    Public Enum ProjectionType
        Orthogonal
        Identical
        Perspective
    End Enum

    Public Class Line
        Public Property Color As Color = Color.Black
        Public Property Weight As Integer = 1
        Public Property Style As LineStyle = LineStyle.Solid

        Public Sub New()
        End Sub

        Public Sub New(color As Color)
            Me.Color = color
        End Sub

        Public Sub New(color As Color, weight As Integer)
            Me.Color = color : Me.Weight = weight
        End Sub

        Public Sub New(color As Color, weight As Integer, style As LineStyle)
            Me.Color = color : Me.Weight = weight : Me.Style = style
        End Sub
    End Class

    Public Class Backdrop
        Public Property Style As BackdropStyle = BackdropStyle.Color
        Public Property Color As Color = Color.White
        Public Property Color2 As Color = Color.White
        Public Property Gradient As GradientType
        Public Property Alpha As Byte = 255

        Public Sub New()
        End Sub

        Public Sub New(color As Color)
            Me.Color = color
        End Sub

        Public Sub New(color As Color, alpha As Byte)
            Me.Color = color : Me.Alpha = alpha
        End Sub

        Public Sub New(gradient As GradientType, color As Color, color2 As Color)
            Me.Style = BackdropStyle.Gradient : Me.Gradient = gradient : Me.Color = color : Me.Color2 = color2
        End Sub

        Public Sub New(style As BackdropStyle, color As Color, color2 As Color, gradient As GradientType, hatch As HatchStyle, picture As Image, putStyle As PicturePutStyle)
            Me.Style = style : Me.Color = color : Me.Color2 = color2 : Me.Gradient = gradient
        End Sub
    End Class

    Public Structure Point3d
        Public X, Y, Z As Single

        Public Sub New(x As Single, y As Single, z As Single)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub
    End Structure

End Namespace

Namespace GrapeCity.ActiveReports.Chart

    Public Enum AxisType
        Numerical
        Categorical
        X
    End Enum

    Public Enum Alignment
        Left
        Right
        Top
        Bottom
        Center
        TopLeft
        TopRight
        BottomLeft
        BottomRight
    End Enum

    Public Enum LegendMode
        Series
        Points
        SeriesNames
        ByType
        Merge
    End Enum

    Public Enum ChartType
        Bar2D
        Bar3D
        BarNormal
        StackedArea
        Pie
        Line
        Line3D
    End Enum

    Public Enum LightType
        Ambient
        InfiniteDirectional
        Point
    End Enum

    Public Class DrawCustomizableComponent
        Public Property Name As String = ""
    End Class

    Public Class DrawCustomizableItem
        Inherits DrawCustomizableComponent
        Public Property AntiAliasMode As Graphics.AntiAliasMode
    End Class

    Public Class BackdropItem
        Inherits Graphics.Backdrop

        Public Sub New()
        End Sub

        Public Sub New(color As Color)
            MyBase.New(color)
        End Sub

        Public Sub New(color As Color, alpha As Byte)
            MyBase.New(color, alpha)
        End Sub

        Public Sub New(gradient As Graphics.GradientType, color As Color, color2 As Color)
            MyBase.New(gradient, color, color2)
        End Sub

        Public Sub New(style As Graphics.BackdropStyle, color As Color, color2 As Color, gradient As Graphics.GradientType, hatch As HatchStyle, picture As Image, putStyle As Graphics.PicturePutStyle)
            MyBase.New(style, color, color2, gradient, hatch, picture, putStyle)
        End Sub
    End Class

    Public Class Border
        Public Property Line As Graphics.Line
        Public Property Shadow As Integer
        Public Property ShadowColor As Color

        Public Sub New(line As Graphics.Line, shadow As Integer, shadowColor As Color)
            Me.Line = line : Me.Shadow = shadow : Me.ShadowColor = shadowColor
        End Sub
    End Class

    Public Class FontInfo
        Public Property Color As Color
        Public Property Font As Font
        Public Property Angle As Single

        Public Sub New(color As Color, font As Font)
            Me.Color = color : Me.Font = font
        End Sub

        Public Sub New(color As Color, font As Font, angle As Single)
            Me.New(color, font)
            Me.Angle = angle
        End Sub
    End Class

    Public Class Tick
        Public Property GridLine As Graphics.Line
        Public Property TickLine As Graphics.Line
        Public Property [Step] As Double
        Public Property Length As Single
        Public Property Visible As Boolean

        Public Sub New(gridLine As Graphics.Line, tickLine As Graphics.Line, [step] As Double, length As Single, visible As Boolean)
            Me.GridLine = gridLine : Me.TickLine = tickLine : Me.Step = [step] : Me.Length = length : Me.Visible = visible
        End Sub
    End Class

    Public Class Light
        Public Property Source As Graphics.Point3d
        Public Property Type As LightType
        Public Property Intensity As Single

        Public Sub New(source As Graphics.Point3d, type As LightType, intensity As Single)
            Me.Source = source : Me.Type = type : Me.Intensity = intensity
        End Sub
    End Class

    Public Class Projection
        Public Property ProjectionType As Graphics.ProjectionType
        Public Property HorizontalRotation As Single
        Public Property VerticalRotation As Single

        Public Sub New(type As Graphics.ProjectionType, horizontal As Single, vertical As Single)
            ProjectionType = type : HorizontalRotation = horizontal : VerticalRotation = vertical
        End Sub
    End Class

    Public Class GridLayout
        Public Property Rows As Integer
        Public Property Columns As Integer

        Public Sub New(rows As Integer, columns As Integer)
            Me.Rows = rows : Me.Columns = columns
        End Sub
    End Class

    Public Class Title
        Inherits DrawCustomizableItem
        Public Property Text As String = ""
        Public Property Font As FontInfo
        Public Property Backdrop As Graphics.Backdrop
        Public Property Border As Border
        Public Property DockArea As ChartArea
        Public Property Visible As Boolean = True
    End Class

    Public Class AxisBase
        Inherits DrawCustomizableItem
        Public Property AxisType As AxisType
        Public Property LabelFont As FontInfo
        Public Property LabelsGap As Integer
        Public Property LabelsVisible As Boolean = True
        Public Property Line As Graphics.Line
        Public Property MajorTick As Tick
        Public Property MinorTick As Tick
        Public Property Position As Double
        Public Property SmartLabels As Boolean
        Public Property TickOffset As Double
        Public Property Title As String = ""
        Public Property TitleFont As FontInfo
        Public Property Visible As Boolean = True
        Public Property DisplayScale As Boolean
        Public ReadOnly Property Labels As New List(Of String)
    End Class

    Public Class Axis
        Inherits AxisBase
    End Class

    ''' <summary>The axes of an area; unnamed ones take the names AxisX, AxisY2, AxisY, AxisX2, AxisZ in the order added.</summary>
    Public Class AxisCollection
        Inherits List(Of AxisBase)
        Private Shared ReadOnly DefaultNames As String() = {"AxisX", "AxisY2", "AxisY", "AxisX2", "AxisZ"}

        Public Overloads Sub AddRange(axes As AxisBase())
            For Each a In axes
                If a.Name = "" AndAlso Count < DefaultNames.Length Then a.Name = DefaultNames(Count)
                Add(a)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As AxisBase
            Get
                Return Find(Function(a) String.Equals(a.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class Wall
        Public Property Backdrop As New BackdropItem()
    End Class

    Public Class ChartArea
        Inherits DrawCustomizableItem
        Public ReadOnly Property Axes As New AxisCollection()
        Public Property Backdrop As BackdropItem
        Public Property Border As Border
        Public Property Light As Light
        Public Property Projection As Projection
        Public ReadOnly Property WallXY As New Wall()
    End Class

    Public Class Legend
        Inherits DrawCustomizableItem
        Public Property Alignment As Alignment
        Public Property Backdrop As BackdropItem
        Public Property Border As Border
        Public Property DockArea As ChartArea
        Public Property Footer As Title
        Public Property Header As Title
        Public Property GridLayout As GridLayout
        Public Property LabelsFont As FontInfo
        Public Property Visible As Boolean = True
    End Class

    Public Structure NullableBoolean
        Public Value As Boolean

        Public Sub New(value As Boolean)
            Me.Value = value
        End Sub
    End Structure

    Public Class DataPoint
        Public Property YValue As Double
        Public Property LegendText As String = ""
        Public Property DisplayInLegend As NullableBoolean
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)

        ''' <summary>One point per value, in order.</summary>
        Public Sub DataBindY(values As IEnumerable)
            Clear()
            For Each v In values
                Add(New DataPoint With {.YValue = Convert.ToDouble(v)})
            Next
        End Sub
    End Class

    Public Class KeyValuePair
        Public Property Key As String
        Public Property Value As Object

        Public Sub New(key As String, value As Object)
            Me.Key = key : Me.Value = value
        End Sub
    End Class

    Public Class CustomProperties
        Public ReadOnly Property Items As KeyValuePair()

        Public Sub New(items As KeyValuePair())
            Me.Items = items
        End Sub
    End Class

    Public Class Series
        Inherits DrawCustomizableComponent
        Public Property AxisX As AxisBase
        Public Property AxisY As AxisBase
        Public Property ChartArea As ChartArea
        Public Property Legend As Legend
        Public Property LegendItemsMode As LegendMode
        Public Property LegendText As String = ""
        Public Property Type As ChartType
        Public Property ValueMemberX As String
        Public Property ValueMembersY As String
        Public Property ColorPalette As Integer
        Public Property Properties As CustomProperties
        Public ReadOnly Property Points As New DataPointCollection()
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.SectionReportModel

    ''' <summary>A chart; prints each series' points (with the X axis labels) as text.</summary>
    Public Class ChartControl
        Inherits ARControl
        Public Property AutoRefresh As Boolean
        Public Property Backdrop As GrapeCity.ActiveReports.Chart.BackdropItem
        Public Property ChartBorder As GrapeCity.ActiveReports.Chart.Border
        Public ReadOnly Property ChartAreas As New List(Of GrapeCity.ActiveReports.Chart.ChartArea)
        Public ReadOnly Property Legends As New List(Of GrapeCity.ActiveReports.Chart.Legend)
        Public ReadOnly Property Series As New List(Of GrapeCity.ActiveReports.Chart.Series)
        Public ReadOnly Property Titles As New List(Of GrapeCity.ActiveReports.Chart.Title)

        Friend Overrides ReadOnly Property PrintedText As String
            Get
                Dim parts As New List(Of String)
                For Each s In Series
                    Dim labels = If(s.AxisX IsNot Nothing, s.AxisX.Labels, New List(Of String))
                    For i = 0 To s.Points.Count - 1
                        Dim label = If(i < labels.Count, labels(i), If(s.Points(i).LegendText <> "", s.Points(i).LegendText, CStr(i + 1)))
                        parts.Add(label & ": " & s.Points(i).YValue)
                    Next
                Next
                Return String.Join("; ", parts)
            End Get
        End Property
    End Class

End Namespace
