''' <summary>
''' Drives a GrapeCity ActiveReports section report: ReportStart runs the shared layout setup and
''' then loads the data tables, and each FetchData event passes the cursor pos to the name-retrieval
''' and end-of-data helpers before adding an entry to the email/SMS transfer list, while the page
''' footer and report header events hand page numbering and header drawing to shared routines.
''' </summary>
Public Class Duty_Of_Care_06
    ''' <summary>
    ''' Fetch cursor, starting at -1 and handed to both helpers on every FetchData event.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        ' This is the only call that receives eArgs, the fetch event's arguments.
        Retrieve_Report_End(pos, eArgs)

        Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
