' Runs a section report: ReportStart lays out the sections and prepares the data tables, then each
' FetchData event fills the detail section using the shared pos cursor and lets
' Retrieve_Report_End decide whether fetching stops. Header and footer events fill in the title,
' logo and page number as each section prints.
Partial Public Class Check_List_04

    ''' <summary>
    ''' A field rather than a local so its value survives between FetchData events, where both
    ''' retrieval calls use it; it starts at -1 before the first fetch.
    ''' </summary>
    Private pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim pointer1 As Integer
        Dim new_page1 As Integer

        Retrieve_Report_Names2(pointer1, new_page1, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

        Retrieve_Report_End(pos, eArgs)

        Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub


    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub
End Class
