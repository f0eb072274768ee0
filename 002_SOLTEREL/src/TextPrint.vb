Imports System.Drawing.Printing

''' <summary>
''' Prints a text on the default printer, wrapped within the page margins and carried over to as many pages
''' as it needs, in Font; text from &lt;B&gt; to &lt;/B&gt; or to the end of its line prints in bold (the tags
''' themselves do not). In the module Engine, as K_Post_Registration names it.
''' </summary>
Module Engine
    Public Class TextPrint
        Inherits PrintDocument

        Public Property Text As String
        Public Property Font As New Font("Times New Roman", 12)

        Private Class Piece
            Public Text As String
            Public Bold As Boolean
        End Class

        Private lines As List(Of List(Of Piece))
        Private nextLine As Integer

        Public Sub New(text As String)
            MyBase.New()
            Me.Text = text
        End Sub

        ''' <summary>The text's lines, each as its runs of plain and bold text.</summary>
        Private Function Split_Lines() As List(Of List(Of Piece))
            Dim result As New List(Of List(Of Piece))
            For Each rawLine As String In (Text & "").Replace(vbCrLf, vbLf).Split(ChrW(10))
                Dim line As New List(Of Piece)
                Dim bold As Boolean = False
                Dim rest As String = rawLine
                Do While rest.Length > 0
                    Dim tag As String = If(bold, "</B>", "<B>")
                    Dim at As Integer = rest.IndexOf(tag, StringComparison.OrdinalIgnoreCase)
                    If at < 0 Then
                        line.Add(New Piece With {.Text = rest, .Bold = bold})
                        Exit Do
                    End If
                    If at > 0 Then line.Add(New Piece With {.Text = rest.Substring(0, at), .Bold = bold})
                    rest = rest.Substring(at + tag.Length)
                    bold = Not bold
                Loop
                result.Add(line)
            Next
            Return result
        End Function

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            lines = Split_Lines()
            nextLine = 0
        End Sub

        ''' <summary>Lays the lines out word by word from the top margin down; what does not fit waits for the next page.</summary>
        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim area As Rectangle = e.MarginBounds
            Dim y As Single = area.Top
            Using boldFont As New Font(Font, FontStyle.Bold)
                Dim height As Single = Font.GetHeight(e.Graphics)
                Do While nextLine < lines.Count AndAlso y + height <= area.Bottom
                    Dim x As Single = area.Left
                    For Each p As Piece In lines(nextLine)
                        Dim f As Font = If(p.Bold, boldFont, Font)
                        For Each word As String In System.Text.RegularExpressions.Regex.Split(p.Text, "(?<= )")
                            Dim w As Single = e.Graphics.MeasureString(word, f, PointF.Empty, StringFormat.GenericTypographic).Width
                            If x + w > area.Right AndAlso x > area.Left Then
                                x = area.Left
                                y += height
                            End If
                            e.Graphics.DrawString(word, f, Brushes.Black, x, y, StringFormat.GenericTypographic)
                            x += w
                        Next
                    Next
                    y += height
                    nextLine += 1
                Loop
            End Using
            e.HasMorePages = nextLine < lines.Count
        End Sub
    End Class
End Module
