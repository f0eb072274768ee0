' Section report that passes its title, logo, line, section and label controls to Report_Setup
' when the report starts. On each FetchData it advances through records using the shared pos
' counter, and it fills the header and page number as those sections render.
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Duty_Of_Care_12


    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' Runs after Setup_Report, and ReportStart fires before any FetchData, so the data tables
        ' are set up before the first fetch.
        Report_Setup.Setup_Report_Data_Tables()

    End Sub

    ''' <summary>
    ''' Starts at -1 for each report instance and is passed to both retrieval calls on every
    ''' FetchData.
    ''' </summary>
    Private pos As Integer = -1

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) _
            Handles Me.FetchData

        Dim value1, value2 As Integer

        Report_Names.Retrieve_Report_Names2(value1, value2, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

        Reports_Common.Retrieve_Report_End(pos, eArgs)

        ' Called once per FetchData event, always with 500 and -1.
        Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint

        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
