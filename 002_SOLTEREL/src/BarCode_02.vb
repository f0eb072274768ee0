' Builds an ActiveReports section report that prints one barcode per data row. ReportStart lays
' out the shared report parts and prepares the data tables before any rows are fetched. Each
' FetchData call looks up the names for the row, decides whether the data has ended, and adds the
' row to the email and SMS transfer list. The detail section then sets its barcode, while the
' header and footer fill in the title and page number.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing

Public Class BarCode_02
    ''' <summary>
    ''' Starts at -1 and persists between FetchData calls, where both the name lookup and the
    ''' end-of-data check receive it.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()

    End Sub


    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Dim extra_space As Integer
        Dim extra_lines As Integer
        Dim name_lines As Integer
        name_lines = Report_Names.Retrieve_Report_Names2(extra_space, extra_lines, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)


        ' signal if this was the last row of data
        Reports_Common.Retrieve_Report_End(pos, eArgs)

        '********************* this part is for email transfers**************************
        Call Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)
        '*********************** end of email paragraph *******************************

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Appends "P" to the first entry of Report_person_id, so an id of 1234 prints as the
        ' barcode 1234P.
        Barcode1.Text = CStr(Startup_Shutdown.Report_person_id(0)) & "P"
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
