' Stand-in for the exports of GrapeCity.ActiveReports.Export (PDF, HTML, Excel, RTF, text, TIFF): each writes the
' run document's pages, the text of every printed item at its place, in the file format named (a plain PDF with
' Helvetica text and lines, an HTML page per report, an HTML table that Excel opens, RTF paragraphs, plain text,
' and a TIFF image of the pages drawn by Page.Draw).
Imports System.IO
Imports System.Text
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section

Namespace GrapeCity.ActiveReports.Export

    Friend Module ExportText
        ''' <summary>The page's text items top to bottom, left to right; items on one line joined by tabs.</summary>
        Friend Function Lines(p As Page) As List(Of String)
            Dim result As New List(Of String)
            Dim lastTop = Single.MinValue
            For Each it In p.Items.Where(Function(i) i.Text <> "").OrderBy(Function(i) Math.Round(i.Top, 2)).ThenBy(Function(i) i.Left)
                If result.Count > 0 AndAlso Math.Abs(it.Top - lastTop) < 0.05 Then
                    result(result.Count - 1) &= vbTab & it.Text
                Else
                    result.Add(it.Text)
                    lastTop = it.Top
                End If
            Next
            Return result
        End Function

        Friend Function Html(s As String) As String
            Return Net.WebUtility.HtmlEncode(s).Replace(vbCrLf, "<br>").Replace(vbLf, "<br>")
        End Function
    End Module

End Namespace

Namespace GrapeCity.ActiveReports.Export.Pdf.Section

    Public Class PdfExport
        ''' <summary>Writes a PDF with one page per document page.</summary>
        Public Sub Export(document As SectionDocument, fileName As String)
            Dim objects As New List(Of Byte())
            Dim pageIds As New List(Of Integer)
            ' 1: catalog, 2: pages, 3: font; pages follow
            Dim latin = Encoding.GetEncoding(1252)
            Dim body As New List(Of String)
            For Each p In document.Pages
                Dim h = p.HeightInches * 72
                Dim sb As New StringBuilder()
                For Each it In p.Items
                    Dim x = it.Left * 72, y = h - it.Top * 72
                    If it.Kind = "Line" Then
                        sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "{0:0.##} {1:0.##} m {2:0.##} {3:0.##} l S" & vbLf, x, y, x + it.Width * 72, y - it.Height * 72)
                    ElseIf it.Text <> "" Then
                        Dim size = If(it.FontSize > 0, it.FontSize, 10)
                        Dim lineY = y - size
                        For Each textLine In it.Text.Replace(vbCrLf, vbLf).Split(ChrW(10))
                            Dim escaped = textLine.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
                            sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "BT /F1 {0:0.##} Tf {1:0.##} {2:0.##} Td ({3}) Tj ET" & vbLf, size, x, lineY, escaped)
                            lineY -= size * 1.2
                        Next
                    End If
                Next
                body.Add(sb.ToString())
            Next
            Dim objs As New List(Of String)
            Dim firstPage = 4
            Dim kids = String.Join(" ", Enumerable.Range(0, body.Count).Select(Function(i) (firstPage + i * 2) & " 0 R"))
            objs.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objs.Add("<< /Type /Pages /Kids [" & kids & "] /Count " & body.Count & " >>")
            objs.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            For i = 0 To body.Count - 1
                Dim p = document.Pages(i)
                objs.Add(String.Format(Globalization.CultureInfo.InvariantCulture, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0:0.##} {1:0.##}] /Resources << /Font << /F1 3 0 R >> >> /Contents {2} 0 R >>",
                                       p.WidthInches * 72, p.HeightInches * 72, firstPage + i * 2 + 1))
                objs.Add("<< /Length " & latin.GetByteCount(body(i)) & " >>" & vbLf & "stream" & vbLf & body(i) & "endstream")
            Next
            Using f = File.Create(fileName)
                Dim offsets As New List(Of Long)
                Dim write = Sub(s As String)
                                Dim b = latin.GetBytes(s)
                                f.Write(b, 0, b.Length)
                            End Sub
                write("%PDF-1.4" & vbLf)
                For i = 0 To objs.Count - 1
                    offsets.Add(f.Position)
                    write((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref = f.Position
                write("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offsets
                    write(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                write("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Html.Section

    Public Enum HtmlOutputType
        DynamicHtml
        LegacyHtml
    End Enum

    Public Class HtmlExport
        Public Property OutputType As HtmlOutputType

        ''' <summary>Writes one HTML file with each page's items placed where they printed.</summary>
        Public Sub Export(document As SectionDocument, fileName As String)
            Dim sb As New StringBuilder("<html><body style=""background:#ccc"">" & vbLf)
            For Each p In document.Pages
                sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "<div style=""position:relative;background:#fff;margin:8px;width:{0}in;height:{1}in"">" & vbLf, p.WidthInches, p.HeightInches)
                For Each it In p.Items.Where(Function(i) i.Text <> "")
                    sb.AppendFormat(Globalization.CultureInfo.InvariantCulture, "<div style=""position:absolute;left:{0}in;top:{1}in;width:{2}in;font:{3}pt Arial"">{4}</div>" & vbLf,
                                    it.Left, it.Top, it.Width, it.FontSize, ExportText.Html(it.Text))
                Next
                sb.Append("</div>" & vbLf)
            Next
            sb.Append("</body></html>")
            File.WriteAllText(fileName, sb.ToString(), Encoding.UTF8)
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Excel.Section

    Public Enum FileFormat
        Xls95
        Xls97Plus
        Xlsx
    End Enum

    Public Class XlsExport
        Public Property FileFormat As FileFormat

        ''' <summary>Writes the pages as an HTML table (a row per printed line, a cell per item), which Excel opens.</summary>
        Public Sub Export(document As SectionDocument, fileName As String)
            Dim sb As New StringBuilder("<html><body><table>" & vbLf)
            For Each p In document.Pages
                For Each line In ExportText.Lines(p)
                    sb.Append("<tr><td>" & String.Join("</td><td>", line.Split(ChrW(9)).Select(AddressOf ExportText.Html)) & "</td></tr>" & vbLf)
                Next
            Next
            sb.Append("</table></body></html>")
            File.WriteAllText(fileName, sb.ToString(), Encoding.UTF8)
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Word.Section

    Public Class RtfExport
        ''' <summary>Writes the pages' lines as RTF paragraphs, with a page break between pages.</summary>
        Public Sub Export(document As SectionDocument, fileName As String)
            Dim sb As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\fs20" & vbLf)
            For i = 0 To document.Pages.Count - 1
                If i > 0 Then sb.Append("\page" & vbLf)
                For Each line In ExportText.Lines(document.Pages(i))
                    Dim escaped As New StringBuilder()
                    For Each ch In line
                        Select Case ch
                            Case "\"c, "{"c, "}"c : escaped.Append("\" & ch)
                            Case ChrW(9) : escaped.Append("\tab ")
                            Case ChrW(10) : escaped.Append("\line ")
                            Case ChrW(13)
                            Case Else
                                If AscW(ch) > 127 Then escaped.Append("\u" & AscW(ch) & "?") Else escaped.Append(ch)
                        End Select
                    Next
                    sb.Append(escaped.ToString() & "\par" & vbLf)
                Next
            Next
            sb.Append("}")
            File.WriteAllText(fileName, sb.ToString(), Encoding.ASCII)
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Xml.Section

    Public Class TextExport
        ''' <summary>Writes the pages' lines as plain text, items on one line separated by tabs.</summary>
        Public Sub Export(document As SectionDocument, fileName As String)
            File.WriteAllLines(fileName, document.Pages.SelectMany(Function(p) ExportText.Lines(p)), Encoding.UTF8)
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Image.Tiff.Section

    Public Class TiffExport
        ''' <summary>Draws the pages at 96 dpi one below the other into one TIFF image.</summary>
        Public Sub Export(document As SectionDocument, fileName As String)
            Dim width = CInt(document.Pages.Select(Function(p) p.WidthInches).DefaultIfEmpty(8.5!).Max() * 96)
            Dim height = Math.Max(1, CInt(document.Pages.Sum(Function(p) p.HeightInches) * 96))
            Using bmp As New Bitmap(width, height), g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Dim top = 0.0!
                For Each p In document.Pages
                    p.Draw(g, New RectangleF(0, top, p.WidthInches * 96, p.HeightInches * 96))
                    top += p.HeightInches * 96
                Next
                bmp.Save(fileName, Drawing.Imaging.ImageFormat.Tiff)
            End Using
        End Sub
    End Class

End Namespace
