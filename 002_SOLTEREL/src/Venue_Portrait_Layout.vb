Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' The portrait venue reports' layout of their landscape report: each column's heading (PageHeader1) and text box
''' (Detail1) placed at its left and width in inches, the texts wrapping there; the rules drawn across the printable
''' width and any other control past it moved in. That width is Setup_Report's A4 page less its 0.6 cm margins.
''' </summary>
Module Venue_Portrait_Layout
    Public Const Portrait_Print_Width As Single = (21.0! - 2 * 0.6!) / 2.54! ' A4 is 21 cm wide

    Public Sub Portrait_Columns(report As SectionReport, headings As String(), boxes As String(), lefts As Single(), widths As Single())
        report.PrintWidth = Portrait_Print_Width
        For i As Integer = 0 To boxes.Length - 1
            For Each c In {report.Sections("PageHeader1").Controls(headings(i)), report.Sections("Detail1").Controls(boxes(i))}
                c.Left = lefts(i) : c.Width = widths(i)
            Next
        Next
        For Each s As Section In report.Sections
            For Each c As ARControl In s.Controls
                If TypeOf c Is Line Then
                    CType(c, Line).X2 = Portrait_Print_Width
                ElseIf c.Left + c.Width > Portrait_Print_Width Then
                    c.Width = Math.Min(c.Width, Portrait_Print_Width)
                    c.Left = Portrait_Print_Width - c.Width
                End If
            Next
        Next
    End Sub
End Module
