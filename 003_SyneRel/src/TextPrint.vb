Imports System.Drawing.Printing
''' <summary>
''' Prints a block of text on the default printer, page after page, in Font.
''' </summary>
Public Class TextPrint
    Inherits PrintDocument
    Private ReadOnly m_text As String
    Private m_position As Integer

    Public Property Font As Font = New Font("Arial", 10)

    Public Sub New(text As String)
        m_text = If(text, "")
    End Sub

    Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
        MyBase.OnBeginPrint(e)
        m_position = 0
    End Sub

    Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        Dim chars As Integer, lines As Integer
        Dim rest As String = m_text.Substring(m_position)
        e.Graphics.MeasureString(rest, Font, e.MarginBounds.Size, StringFormat.GenericTypographic, chars, lines)
        e.Graphics.DrawString(rest, Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        m_position += chars
        e.HasMorePages = m_position < m_text.Length
    End Sub
End Class
