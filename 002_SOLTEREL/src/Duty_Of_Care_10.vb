' Drives a section report through its engine events: ReportStart lays out the report's controls
' and prepares data tables through shared setup helpers, then FetchData fills each detail row from
' a shared name-retrieval routine and hands pos and the fetch arguments to a common end-of-report
' check. The header and page footer are set up by the same helper module on each print or format.
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Resources
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Duty_Of_Care_10
    ''' <summary>
    ''' Position shared across FetchData calls; it starts at -1 before the first fetch and is not
    ''' reset within this class.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart


        Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line,
            Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' Runs after the controls are passed to Setup_Report.
        Report_Setup.Setup_Report_Data_Tables()

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Declared per fetch, so their values never carry over between rows.
        Dim Start_Date As Integer
        Dim End_Date As Integer

        Dim report_mode As Integer

        report_mode = Report_Names.Retrieve_Report_Names2(Start_Date, End_Date, pos, 2, surname,
                                                           Detail1, Alpha_Label, Adult_name, Nothing)

        ' Uses pos and eArgs, so this call must follow the name retrieval for the same row.
        Reports_Common.Retrieve_Report_End(pos, eArgs)

        Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        ' Runs on every page footer format.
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
