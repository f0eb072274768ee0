''' <summary>
''' An ActiveReports section report that hands its work to shared routines from its event handlers.
''' ReportStart sets up the layout and data tables. Each FetchData event passes the class-level
''' position counter to Retrieve_Report_Names2 and Retrieve_Report_End, then calls
''' Add_To_Email_SMS_Transfer_List. The page footer and report header events fill in page numbers
''' and header content.
''' </summary>
Public Class Duty_Of_Care_07

    ''' <summary>
    ''' Declared at class level so its value carries over between FetchData events instead of
    ''' resetting on each one.
    ''' </summary>
    Private pos As Integer = -1                                      ' keeps track of the current position

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()
    End Sub


    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Org_ID As Integer
        Dim Round_ID As Integer

        ' Org_ID and Round_ID are never assigned in this method, so they reach this call holding
        ' zero.
        Call Retrieve_Report_Names2(Org_ID, Round_ID, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        Call Retrieve_Report_End(pos, eArgs)

        ' Runs on every FetchData event, not once per report.
        Call Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub


    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
    End Sub
End Class
