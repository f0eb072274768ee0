' Builds an ActiveReports section report: ReportStart prepares layout and data tables, then
' FetchData runs per record, reading names at a shared row position and queuing e-mail/SMS
' entries, while header and footer events fill title and page number.
Imports DDCssLib
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Extensibility
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class Duty_Of_Care_08
    ''' <summary>
    ''' Record position kept across FetchData calls, starting at -1 before any record; both
    ''' retrieval helpers receive it on each fetch.
    ''' </summary>
    Private pos As Integer = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' ActiveReports raises ReportStart before any FetchData, so layout and data tables exist
    ''' before the first record.
    ''' </summary>
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' // Setup data tables
        Call Report_Setup.Setup_Report_Data_Tables()
    End Sub

    ''' <summary>
    ''' Runs for each record requested; the end helper gets the fetch arguments along with pos.
    ''' </summary>
    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Call Report_Names.Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        Call Reports_Common.Retrieve_Report_End(pos, eArgs)
        ' // Gather EMail/SMS ready for transfer to SQL
        Call Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Format fires for every page footer, so each page gets its number.
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Me.Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
