' A GrapeCity ActiveReports section report. Setup runs once at ReportStart, and rows come from
' FetchData through shared helpers that track their place with the pos field. Header and footer
' events fill in the title, logo and page number.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Duty_Of_Care_11

    Inherits SectionReport

    ''' <summary>
    ''' This is the only state kept between FetchData calls. It starts at -1 and is passed to both
    ''' fetch helpers.
    ''' </summary>
    Private pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1,
                      PageFooter1, Report_Name, Alpha_Label, 0)


        Setup_Report_Data_Tables()
    End Sub
    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData

        Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        ' This is the only call given eArgs, so it is what can set the EOF flag that ends the
        ' report's data.
        Retrieve_Report_End(pos, eArgs)

        Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' This runs on each page footer format, so every page gets its own number.
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
