' An ActiveReports section report that sets up its layout and data tables at start, then on each
' FetchData event hands the shared pos cursor and detail controls to a name-retrieval helper and
' lets a common helper decide when the data ends. Header and page number are filled by shared
' setup routines.
Partial Public Class Duty_Of_Care_09
    ''' <summary>
    ''' Row cursor kept across FetchData events, holding -1 before the first row.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' ReportStart fires before any FetchData, so these tables are ready before the first row
        ' is requested.
        Report_Setup.Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Report_Names.Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

        ' Gets the same pos as the retrieval call above, so the end-of-data decision matches the
        ' row just read.
        Reports_Common.Retrieve_Report_End(pos, eArgs)
        Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
