''' <summary>
''' A section report that sets up its layout and data tables when it starts, then on each FetchData
''' retrieves names and report-end state through the shared pos counter and calls the email/SMS
''' gathering step, while each detail section prints a barcode built from a person id.
''' </summary>
Public Class BarCode_06

    ' Current record position in the report data
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        ' Layout setup runs before the data tables are prepared, and ReportStart fires before the
        ' first FetchData, so both are ready for it.
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' pos starts at -1 and is passed to both this call and Retrieve_Report_End, so they share
        ' one record position across FetchData calls.
        Report_Names.Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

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
        ' Only element 0 of Report_person_id is used, with "P" appended; an id of 1234 gives the
        ' barcode text "1234P".
        Barcode1.Text = CStr(Startup_Shutdown.Report_person_id(0)) & "P"
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
