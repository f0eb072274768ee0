' Drives a section report: ReportStart sets up the layout and data tables once, then each
' FetchData call passes the shared row position pos to the helpers that fill the detail section
' and judge the end of data, while the header and footer events fill the title block and page
' number.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Document

Public Class Check_List_11
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart


        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        Retrieve_Report_End(pos, eArgs)

        Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    ''' <summary>
    ''' Starts at -1, keeps its value across FetchData calls, and is handed to both retrieval
    ''' helpers.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub


    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

    End Sub
End Class
