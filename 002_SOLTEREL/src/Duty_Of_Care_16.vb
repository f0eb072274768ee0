Public Class Duty_Of_Care_16
    ''' <summary>
    ''' Kept across FetchData calls so the record position carries from one row to the next; it
    ''' starts at -1.
    ''' </summary>
    Private pos As Int32 = -1
    Private Sub PC_Report_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ''This handle call is the entry point for event processing for this report.

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision,
           Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Report_Setup.Setup_Report_Data_Tables()
    End Sub
    ''' <summary>
    ''' FetchData runs once per row until eArgs.EOF is set, so the e-mail and SMS queueing below
    ''' also runs once per printed row.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ''This handle call is executed immediately after the report gets a record from the database.
        Report_Names.Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        Reports_Common.Retrieve_Report_End(pos, eArgs)
        ''Check for any email or sms
        Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub
    ''' <summary>
    ''' Footer Format fires on every page, so the page number is refreshed per page.
    ''' </summary>
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format

    End Sub
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
