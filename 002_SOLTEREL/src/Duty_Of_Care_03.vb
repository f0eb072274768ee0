''' <summary>
''' Event handlers for this ActiveReports section report: on start, the layout is set up and then
''' its data tables; each data fetch fills the detail fields, hands the shared pos and the fetch
''' arguments to Retrieve_Report_End, and adds to the email/SMS transfer list; the header and page
''' number are filled when those sections print or format.
''' </summary>
Public Class Duty_Of_Care_03

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' Runs after Setup_Report, so the data tables are prepared only once the layout setup has
        ' run.
        Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim id As Integer

        Retrieve_Report_Names2(id, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

        ' pos comes from the retrieval call above, and eArgs carries the ActiveReports EOF flag
        ' that ends record fetching.
        Retrieve_Report_End(pos, eArgs)

        ' Runs on every fetch, after both retrieval steps.
        Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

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
