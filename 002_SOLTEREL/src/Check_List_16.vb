' A section report lays out its sections through shared setup helpers when the report starts, then
' fills one detail row per FetchData call, with the field pos tracking progress between calls.
Imports GrapeCity.ActiveReports

Public Class Check_List_16
    ''' <summary>
    ''' Shared row position for both retrieval helpers; it starts at -1 before the first fetch.
    ''' </summary>
    Private pos As Integer = -1
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Report_Names.Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

        ' Runs after the row is read, so the end check sees the updated pos and eArgs.
        Retrieve_Report_End(pos, eArgs)
        ' Runs on every fetch, including the last.
        Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

    End Sub
End Class
