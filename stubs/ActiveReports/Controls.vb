' Stand-in for the report controls of GrapeCity.ActiveReports.SectionReportModel (TextBox, Label, Line, Shape, Picture,
' Barcode, SubReport, RichTextBox, CheckBox, PageBreak, CrossSectionLine): plain objects holding what the reports set,
' in inches, that the stand-in engine (SectionReport.vb) prints into the run document.
Imports System.ComponentModel

Namespace GrapeCity.ActiveReports.SectionReportModel

    Public Enum SizeModes
        Clip
        Stretch
        Zoom
    End Enum

    Public Enum PictureAlignment
        TopLeft
        TopRight
        Center
        BottomLeft
        BottomRight
    End Enum

    Public Enum Rotation
        None
        Rotate90Degrees
        Rotate180Degrees
        Rotate270Degrees
    End Enum

    Public Enum BarCodeCaptionPosition
        None
        Above
        Below
    End Enum

    Public Enum BarCodeStyle
        None
        Ansi39
        Ansi39x
        Code_128_A
        Code_128_B
        Code_128_C
        Code_128auto
        Code_2_of_5
        Code93
        Code39
        Code49
        EAN_13
        EAN_8
        QRCode
        ANSIExtended3of9
    End Enum

    Public Enum RichTextType
        PlainText
        Rtf
        Html
    End Enum

    ''' <summary>A control of a report section: position and size in inches, as the Designers set them.</summary>
    Public MustInherit Class ARControl
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public Property Tag As Object
        Public Property DataField As String = ""
        Public Property HyperLink As String = ""
        Public Property Parent As Section

        Public Property Location As PointF
            Get
                Return New PointF(Left, Top)
            End Get
            Set(value As PointF)
                Left = value.X : Top = value.Y
            End Set
        End Property

        Public Property Size As SizeF
            Get
                Return New SizeF(Width, Height)
            End Get
            Set(value As SizeF)
                Width = value.Width : Height = value.Height
            End Set
        End Property

        ''' <summary>Moves the control to the end of its section's list, so it is printed over the others.</summary>
        Public Sub BringToFront()
            If Parent Is Nothing Then Return
            Parent.Controls.Remove(Me)
            Parent.Controls.Add(Me)
        End Sub

        Public Sub SendToBack()
            If Parent Is Nothing Then Return
            Parent.Controls.Remove(Me)
            Parent.Controls.Insert(0, Me)
        End Sub

        ''' <summary>The text this control prints.</summary>
        Friend Overridable ReadOnly Property PrintedText As String
            Get
                Return ""
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A control that prints text in a font (TextBox, Label and the like).</summary>
    Public MustInherit Class TextualControl
        Inherits ARControl

        Private _text As String = ""
        Public Property Style As String = ""
        Public Property ClassName As String = "Normal"
        Public Property Alignment As GrapeCity.ActiveReports.Document.Section.TextAlignment
        Public Property VerticalAlignment As GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property MultiLine As Boolean = True
        Public Property WrapMode As GrapeCity.ActiveReports.Document.Section.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.WordWrap
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.Transparent
        Public Property AutoSize As Boolean
        Public Property TabIndex As Integer
        Private _font As Font

        Public Overridable Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
            End Set
        End Property

        ''' <summary>The font set on the control, else the one its Style names (font-family, font-size, font-weight).</summary>
        Public Property Font As Font
            Get
                If _font Is Nothing Then _font = StyleFont(Style)
                Return _font
            End Get
            Set(value As Font)
                _font = value
            End Set
        End Property

        Friend Overrides ReadOnly Property PrintedText As String
            Get
                Return Text
            End Get
        End Property

        Friend Shared Function StyleFont(style As String) As Font
            Dim family = "Arial", size = 10.0!, fs = FontStyle.Regular
            For Each part In If(style, "").Split(";"c)
                Dim kv = part.Split(":"c)
                If kv.Length <> 2 Then Continue For
                Dim key = kv(0).Trim().ToLowerInvariant(), v = kv(1).Trim()
                Select Case key
                    Case "font-family" : family = v
                    Case "font-size" : Single.TryParse(v.Replace("pt", ""), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, size)
                    Case "font-weight" : If v.ToLowerInvariant() = "bold" Then fs = fs Or FontStyle.Bold
                    Case "font-style" : If v.ToLowerInvariant() = "italic" Then fs = fs Or FontStyle.Italic
                End Select
            Next
            If size <= 0 Then size = 10
            Return New Font(family, size, fs)
        End Function
    End Class

    Public Class TextBox
        Inherits TextualControl
        Private _value As Object

        Public Property OutputFormat As String = ""
        Public Property SummaryGroup As String = ""
        Public Property DistinctField As String = ""

        ''' <summary>The value printed; setting it sets Text (in OutputFormat where one is given).</summary>
        Public Property Value As Object
            Get
                Return If(_value, CObj(Text))
            End Get
            Set(v As Object)
                _value = v
                If v Is Nothing OrElse v Is DBNull.Value Then
                    MyBase.Text = ""
                ElseIf OutputFormat <> "" AndAlso TypeOf v Is IFormattable Then
                    MyBase.Text = DirectCast(v, IFormattable).ToString(OutputFormat, Nothing)
                Else
                    MyBase.Text = v.ToString()
                End If
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(v As String)
                _value = Nothing
                MyBase.Text = v
            End Set
        End Property

    End Class

    Public Class Label
        Inherits TextualControl
    End Class

    Public Class CheckBox
        Inherits TextualControl
        Public Property Checked As Boolean

        Friend Overrides ReadOnly Property PrintedText As String
            Get
                Return If(Checked, "[x] ", "[ ] ") & Text
            End Get
        End Property
    End Class

    Public Class Line
        Inherits ARControl
        Public Property LineWeight As Single = 1
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle
        Public Property X1 As Single
        Public Property Y1 As Single
        Public Property X2 As Single
        Public Property Y2 As Single
    End Class

    Public Enum LineStyle
        Solid
        Dash
        Dot
        DashDot
        DashDotDot
        [Double]
        Transparent
    End Enum

    ''' <summary>A line from a top in a header section down to a bottom in its footer.</summary>
    Public Class CrossSectionLine
        Inherits ARControl
        Public Property LineWeight As Single = 1
        Public Property LineColor As Color = Color.Black
        Public Property Bottom As Single
    End Class

    Public Enum ShapeType
        Rectangle
        Ellipse
        RoundRect
    End Enum

    Public Class Shape
        Inherits ARControl
        Public Property BackColor As Color = Color.Transparent
        Public Property LineColor As Color = Color.Black
        Public Property LineWeight As Single = 1
        Public Property LineStyle As LineStyle
        Public Property RoundingRadius As Object
        Public Property Style As ShapeType
    End Class

    Public Class Picture
        Inherits ARControl
        Public Property Image As Image
        Public Property SizeMode As SizeModes
        Public Property LineWeight As Single
        Public Property ImageData As System.IO.Stream
    End Class

    Public Class Barcode
        Inherits ARControl
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property Style As BarCodeStyle
        Public Property CaptionPosition As BarCodeCaptionPosition
        Public Property Rotation As Rotation
        Public Property NarrowBarWidth As Single
        Public Property QuietZoneBottom As Single
        Public Property QuietZoneLeft As Single
        Public Property QuietZoneRight As Single
        Public Property QuietZoneTop As Single
        Public Property Alignment As StringAlignment
        Public Property AutoSize As Boolean = True
        Public ReadOnly Property QRCode As New QRCodeOptions()

        Friend Overrides ReadOnly Property PrintedText As String
            Get
                Return Text
            End Get
        End Property
    End Class

    Public Class QRCodeOptions
        Public Property Encoding As System.Text.Encoding
    End Class

    ''' <summary>Runs its Report each time its section prints, and prints that report's pages in its place.</summary>
    Public Class SubReport
        Inherits ARControl
        Public Property Report As GrapeCity.ActiveReports.SectionReport
        Public Property ReportName As String = ""
        Public Property CloseBorder As Boolean
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean = True
    End Class

    ''' <summary>Holds RTF; prints its plain text (read through a Windows Forms RichTextBox).</summary>
    Public Class RichTextBox
        Inherits ARControl
        Private _rtf As String = ""
        Private _text As String = ""
        Public Property Font As Font
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property AutoReplaceFields As Boolean
        Public Property SelectionStart As Integer
        Public Property SelectionLength As Integer

        Public Property RTF As String
            Get
                Return _rtf
            End Get
            Set(value As String)
                _rtf = If(value, "")
                Using box As New System.Windows.Forms.RichTextBox()
                    Try
                        box.Rtf = _rtf
                        _text = box.Text
                    Catch ex As ArgumentException
                        _text = _rtf
                    End Try
                End Using
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                _rtf = "{\rtf1 " & _text.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}").Replace(vbCrLf, "\par ").Replace(vbLf, "\par ") & "}"
            End Set
        End Property

        ''' <summary>Replaces the selected characters of the text.</summary>
        Public Property SelectedText As String
            Get
                Return _text.Substring(Math.Min(SelectionStart, _text.Length), Math.Min(SelectionLength, Math.Max(0, _text.Length - SelectionStart)))
            End Get
            Set(value As String)
                Dim start = Math.Min(SelectionStart, _text.Length)
                Dim len = Math.Min(SelectionLength, _text.Length - start)
                Text = _text.Substring(0, start) & value & _text.Substring(start + len)
            End Set
        End Property

        Public Sub Clear()
            Text = ""
        End Sub

        Public Sub Load(stream As System.IO.Stream)
            Load(stream, RichTextType.Rtf)
        End Sub

        Public Sub Load(stream As System.IO.Stream, type As RichTextType)
            Using reader As New System.IO.StreamReader(stream)
                If type = RichTextType.PlainText Then Text = reader.ReadToEnd() Else RTF = reader.ReadToEnd()
            End Using
        End Sub

        Friend Overrides ReadOnly Property PrintedText As String
            Get
                Return _text
            End Get
        End Property
    End Class

    ''' <summary>Starts a new page where its section prints.</summary>
    Public Class PageBreak
        Inherits ARControl
        Public Property Enabled As Boolean = True
    End Class

End Namespace
