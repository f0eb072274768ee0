' Stand-in for the run document of GrapeCity.ActiveReports (SectionDocument and its Pages): each page records the text
' and position (inches) of every control the report printed, so what a report computed can be read back, drawn
' (the viewer, printing, images) and saved or loaded as a plain text file of those pages.
Imports System.Drawing.Printing
Imports System.IO
Imports GrapeCity.ActiveReports.Document.Section

Namespace GrapeCity.ActiveReports.Document.Section

    Public Enum TextAlignment
        Left
        Center
        Right
        Justify
    End Enum

    Public Enum VerticalTextAlignment
        Top
        Middle
        Bottom
    End Enum

    Public Enum WrapMode
        NoWrap
        WordWrap
        CharWrap
    End Enum

    Public Enum PageOrientation
        [Default]
        Portrait
        Landscape
    End Enum

    Public Enum Units
        Inches
        Centimeters
        Pixels
        Points
    End Enum

    ''' <summary>What one printed control left on a page: its kind, name, text and place in inches.</summary>
    Public Class PageItem
        Public Property Kind As String = ""
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property FontSize As Single = 10
        Public Property Alignment As TextAlignment

        Public Overrides Function ToString() As String
            Return Kind & " " & Name & " (" & Left & ", " & Top & "): " & Text
        End Function
    End Class

    ''' <summary>One printed page: its size and the items printed on it.</summary>
    Public Class Page
        Public Property Items As New List(Of PageItem)
        ''' <summary>Width and height in inches.</summary>
        Friend Property WidthInches As Single = 8.5
        Friend Property HeightInches As Single = 11
        Public Property Units As Units = Units.Inches

        Public ReadOnly Property Width As Single
            Get
                Return ToUnits(WidthInches)
            End Get
        End Property

        Public ReadOnly Property Height As Single
            Get
                Return ToUnits(HeightInches)
            End Get
        End Property

        Private Function ToUnits(inches As Single) As Single
            Select Case Units
                Case Units.Pixels : Return inches * 96
                Case Units.Points : Return inches * 72
                Case Units.Centimeters : Return inches * 2.54!
                Case Else : Return inches
            End Select
        End Function

        ''' <summary>The printed text of the page, item by item, top to bottom.</summary>
        Public Function GetText() As String
            Return String.Join(vbLf, Items.Where(Function(i) i.Text <> "").Select(Function(i) i.Text))
        End Function

        ''' <summary>Draws the page's items scaled into bounds.</summary>
        Public Sub Draw(g As Graphics, bounds As RectangleF)
            Dim sx = bounds.Width / WidthInches, sy = bounds.Height / HeightInches
            g.FillRectangle(Brushes.White, bounds)
            For Each it In Items
                Dim r As New RectangleF(bounds.X + it.Left * sx, bounds.Y + it.Top * sy, it.Width * sx, it.Height * sy)
                Select Case it.Kind
                    Case "Line"
                        g.DrawLine(Pens.Black, r.Left, r.Top, r.Left + r.Width, r.Top + r.Height)
                    Case "Shape", "CrossSectionLine"
                        g.DrawRectangle(Pens.Gray, r.X, r.Y, Math.Max(1, r.Width), Math.Max(1, r.Height))
                    Case Else
                        If it.Text = "" Then Continue For
                        Using f As New Font("Arial", Math.Max(0.5!, it.FontSize / 72 * sy), GraphicsUnit.World), sf As New StringFormat()
                            sf.Alignment = If(it.Alignment = TextAlignment.Right, StringAlignment.Far, If(it.Alignment = TextAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                            g.DrawString(it.Text, f, Brushes.Black, r, sf)
                        End Using
                End Select
            Next
        End Sub
    End Class

    Public Class PagesCollection
        Inherits List(Of Page)
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Extensibility.Printing

    Public Enum PageScaling
        None
        AutoScale
        AutoRotate_YCentered
    End Enum

End Namespace

Namespace GrapeCity.ActiveReports.Document

    Public Class Watermark
        Public Property Title As String = ""
        Public Property Font As Font
        Public Property Color As Color
        Public Property Angle As Integer
    End Class

    Public Class PrintOptions
        Public Property PageScaling As GrapeCity.ActiveReports.Extensibility.Printing.PageScaling
        Public Property PagesPerSheet As Integer = 1
        Public ReadOnly Property Watermark As New Watermark()
    End Class

    ''' <summary>The printer a document goes to: a System.Drawing.Printing.PrintDocument.</summary>
    Public Class Printer
        Inherits PrintDocument

        Public Property PrinterName As String
            Get
                Return PrinterSettings.PrinterName
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then PrinterSettings = New PrinterSettings() Else PrinterSettings.PrinterName = value
            End Set
        End Property
    End Class

    ''' <summary>The pages a report printed when it ran.</summary>
    Public Class SectionDocument
        Implements IDisposable

        Public Property Name As String = ""
        Public ReadOnly Property Pages As New PagesCollection()
        Public ReadOnly Property Printer As New Printer()
        Public ReadOnly Property PrintOptions As New PrintOptions()

        ''' <summary>Saves the pages as text: a "page" line per page, then one tab-separated line per item.</summary>
        Public Sub Save(fileName As String)
            Using w As New StreamWriter(fileName, False, Text.Encoding.UTF8)
                w.WriteLine("ActiveReports stand-in document")
                For Each p In Pages
                    w.WriteLine(String.Join(vbTab, "page", Num(p.WidthInches), Num(p.HeightInches)))
                    For Each it In p.Items
                        w.WriteLine(String.Join(vbTab, it.Kind, it.Name, Num(it.Left), Num(it.Top), Num(it.Width), Num(it.Height), Num(it.FontSize), CInt(it.Alignment).ToString(),
                                                it.Text.Replace("\", "\\").Replace(vbTab, "\t").Replace(vbCr, "\r").Replace(vbLf, "\n")))
                    Next
                Next
            End Using
        End Sub

        ''' <summary>Reads the pages of a file that Save wrote.</summary>
        Public Sub Load(fileName As String)
            Pages.Clear()
            Dim lines = File.ReadAllLines(fileName, Text.Encoding.UTF8)
            If lines.Length = 0 OrElse lines(0) <> "ActiveReports stand-in document" Then Throw New InvalidDataException("Not a report document: " & fileName)
            For Each line In lines.Skip(1)
                Dim c = line.Split(ChrW(9))
                If c(0) = "page" Then
                    Pages.Add(New Page With {.WidthInches = ParseNum(c(1)), .HeightInches = ParseNum(c(2))})
                ElseIf c.Length >= 9 AndAlso Pages.Count > 0 Then
                    Dim t = c(8).Replace("\\", ChrW(0)).Replace("\t", vbTab).Replace("\r", vbCr).Replace("\n", vbLf).Replace(ChrW(0), "\")
                    Pages(Pages.Count - 1).Items.Add(New PageItem With {.Kind = c(0), .Name = c(1), .Left = ParseNum(c(2)), .Top = ParseNum(c(3)), .Width = ParseNum(c(4)), .Height = ParseNum(c(5)),
                                                     .FontSize = ParseNum(c(6)), .Alignment = CType(CInt(c(7)), TextAlignment), .Text = t})
                End If
            Next
        End Sub

        Public Sub Load(stream As Stream)
            Dim tmp = Path.GetTempFileName()
            Using f = File.Create(tmp)
                stream.CopyTo(f)
            End Using
            Load(tmp)
            File.Delete(tmp)
        End Sub

        ''' <summary>Sends the pages to the printer.</summary>
        Public Sub Print()
            Dim index = 0
            Dim handler As PrintPageEventHandler = Sub(s, e)
                                                        ' In points: Mono's printer graphics draw a Display unit (1/100 inch) as a point but clip it otherwise,
                                                        ' which dropped the text of every box away from the page's corner and the page's lower part.
                                                        e.Graphics.PageUnit = GraphicsUnit.Point
                                                        Pages(index).Draw(e.Graphics, New RectangleF(0, 0, Pages(index).WidthInches * 72, Pages(index).HeightInches * 72))
                                                        index += 1
                                                        e.HasMorePages = index < Pages.Count
                                                    End Sub
            AddHandler Printer.PrintPage, handler
            Try
                If Pages.Count > 0 Then
                    ' A landscape document goes on an upright sheet as wide as its page: Mono turns only the first sheet of a Landscape one.
                    Printer.DefaultPageSettings.Landscape = False
                    If Pages(0).WidthInches > Pages(0).HeightInches Then Printer.DefaultPageSettings.PaperSize = New PaperSize("Custom", CInt(Pages(0).WidthInches * 100), CInt(Pages(0).HeightInches * 100))
                    Printer.Print()
                End If
            Finally
                RemoveHandler Printer.PrintPage, handler
            End Try
        End Sub

        Private Shared Function Num(v As Single) As String
            Return v.ToString("R", Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Shared Function ParseNum(s As String) As Single
            Return Single.Parse(s, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
