' Drives an ActiveReports section report. ReportStart prepares the layout controls and data tables
' once, then FetchData runs for each record, passing the shared pos value and a fixed sort order
' to the shared report helpers. The header and footer handlers fill in title content and page
' numbers as those sections render.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Check_List_03
    ''' <summary>
    ''' Kept as a field so its value persists between FetchData calls; it starts at -1 before the
    ''' first record.
    ''' </summary>
    Dim pos As Integer = -1

    ''' <summary>
    ''' ReportStart fires before any FetchData, so the controls and data tables are ready before
    ''' records are read.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Par_Sort_Order As Integer = 2
        Dim Record_Position_Identifyer As Integer = Report_Names.Retrieve_Report_Names2(0, 0, pos, Par_Sort_Order, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        ' The fetch arguments carry the EOF flag that decides whether ActiveReports keeps
        ' fetching; they are handed to the shared end check together with pos.
        Reports_Common.Retrieve_Report_End(pos, eArgs)
        Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    ''' <summary>
    ''' Format fires for each page's footer, so the page number is set again on every page.
    ''' </summary>
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
