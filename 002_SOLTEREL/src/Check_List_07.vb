''' <summary>
''' Drives a GrapeCity ActiveReports section report: ReportStart lays out the report and prepares
''' its data tables, then each FetchData event fills the detail section from the shared pos cursor,
''' and Retrieve_Report_End receives the fetch arguments.
''' </summary>
Public Class Check_List_07
    ''' <summary>
    ''' Starts at -1 before the first fetch, and the same field goes to both FetchData calls.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart

        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' Prepared here so the tables exist before the first FetchData event.
        Call Setup_Report_Data_Tables()

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData


        Call Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

        Call Retrieve_Report_End(pos, eArgs)

        Call Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As System.EventArgs) Handles PageFooter1.Format

        Call Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As System.EventArgs) Handles Detail1.Format

    End Sub
End Class
