''' <summary>
''' Builds an ActiveReports section report of names: report start applies shared layout and prepares
''' data tables, then each FetchData call fills the detail section with a name and hands the shared
''' position to common end-of-data handling, while header and footer events set the title block and
''' page number.
''' </summary>
Public Class Check_List_05
    ''' <summary>
    ''' Starts at -1 and persists across FetchData calls, so both retrieval calls see the same
    ''' position.
    ''' </summary>
    Private pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Report_Setup.Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim junk1 As Integer
        Dim junk2 As Integer

        ' Runs before the end check so that check sees the position this call just used.
        Call Report_Names.Retrieve_Report_Names2(junk1, junk2, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

        Call Reports_Common.Retrieve_Report_End(pos, eArgs)
        Call Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
    End Sub
End Class
