' An ActiveReports section report whose event handlers pass its controls to shared routines for
' layout, header and page numbering, while FetchData walks the data through the position held in
' pos.
Partial Public Class Duty_Of_Care_14

    ''' <summary>
    ''' Keeps its value between FetchData events, so the name lookup and the end check both work
    ''' from the same position, starting at -1.
    ''' </summary>
    Private pos As Integer = -1
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Runs at ReportStart, so layout and data tables are ready before the first FetchData.
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        ' Gets eArgs, which a FetchData handler uses to tell ActiveReports when the data has
        ' ended.
        Retrieve_Report_End(pos, eArgs)

        ' send this report out to any email addressees or uploads
        Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Runs each time a page footer is formatted.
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
