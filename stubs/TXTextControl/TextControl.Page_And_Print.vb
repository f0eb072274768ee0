' Stand-in for the TX Text Control word-processing control: TextControl's pages (page size, margins and unit, view
' mode, rulers), a document's title and page setup loaded and saved beside it, and printing.
Imports System.Drawing.Printing
Imports System.IO

Namespace TXTextControl

    ''' <summary>Page margins in the control's PageUnit.</summary>
    Public Class PageMargins
        Public Property Left As Double
        Public Property Right As Double
        Public Property Top As Double
        Public Property Bottom As Double
    End Class

    ''' <summary>Page size in the control's PageUnit.</summary>
    Public Class PageSize
        Public Property Width As Double
        Public Property Height As Double
    End Class

    ''' <summary>What a document keeps besides its text: its title and page setup.</summary>
    Public Class LoadSettings
        Public Property DocumentTitle As String = ""
        Public Property PageMargins As New PageMargins
        Public Property PageSize As New PageSize
    End Class

    Public Class SaveSettings
        Public Property DocumentTitle As String = ""
        Public Property ImageCompressionQuality As Integer = 100
        Public Property PageMargins As New PageMargins
        Public Property PageSize As New PageSize
    End Class

    ''' <summary>A horizontal or vertical ruler drawn in tenths of its length.</summary>
    Public Class RulerBar
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim horizontal As Boolean = Width >= Height
            Dim length As Integer = If(horizontal, Width, Height)
            For i As Integer = 0 To 10
                Dim p As Integer = i * (length - 1) \ 10
                Dim tick As Integer = If(horizontal, Height, Width) \ 2
                If horizontal Then e.Graphics.DrawLine(SystemPens.ControlText, p, Height - tick, p, Height) Else e.Graphics.DrawLine(SystemPens.ControlText, Width - tick, p, Width, p)
            Next
        End Sub
    End Class

    Partial Public Class TextControl
        Public Property PageMargins As New PageMargins With {.Left = 10, .Right = 10, .Top = 10, .Bottom = 10}
        Public Property PageSize As New PageSize With {.Width = 210, .Height = 297}
        Public Property PageUnit As MeasuringUnit = MeasuringUnit.Millimeter
        Public Property ViewMode As ViewMode = ViewMode.Normal
        Public Property DocumentTargetMarkers As Boolean
        Public Property RulerBar As RulerBar
        Public Property VerticalRulerBar As RulerBar

        ''' <summary>Loads a document and the title and page setup saved beside it (file.settings).</summary>
        Public Overloads Sub Load(path As String, type As StreamType, settings As LoadSettings)
            Load(path, type)
            Dim side As String = path & ".settings"
            If settings Is Nothing OrElse Not File.Exists(side) Then Return
            Dim v() As String = File.ReadAllLines(side)
            If v.Length < 7 Then Return
            settings.DocumentTitle = v(0)
            settings.PageSize = New PageSize With {.Width = Val(v(1)), .Height = Val(v(2))}
            settings.PageMargins = New PageMargins With {.Left = Val(v(3)), .Right = Val(v(4)), .Top = Val(v(5)), .Bottom = Val(v(6))}
        End Sub

        Public Overloads Sub Save(path As String, type As StreamType, settings As SaveSettings)
            Save(path, type)
            If settings Is Nothing Then Return
            Dim inv = Globalization.CultureInfo.InvariantCulture
            File.WriteAllLines(path & ".settings", {settings.DocumentTitle,
                settings.PageSize.Width.ToString(inv), settings.PageSize.Height.ToString(inv),
                settings.PageMargins.Left.ToString(inv), settings.PageMargins.Right.ToString(inv),
                settings.PageMargins.Top.ToString(inv), settings.PageMargins.Bottom.ToString(inv)})
        End Sub

        ''' <summary>Prints the text on the default printer, one page after another.</summary>
        Public Sub Print(documentName As String)
            Dim lines() As String = Lines
            Dim index As Integer = 0
            Using doc As New PrintDocument()
                doc.DocumentName = documentName
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim y As Single = e.MarginBounds.Top
                        Do While index < lines.Length AndAlso y + Font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(lines(index), Font, Brushes.Black, e.MarginBounds.Left, y)
                            y += Font.GetHeight(e.Graphics)
                            index += 1
                        Loop
                        e.HasMorePages = index < lines.Length
                    End Sub
                doc.Print()
            End Using
        End Sub
    End Class
End Namespace
