' An ActiveReports report class that hands its work to shared helper routines: at report start it
' passes its controls to setup routines, and each FetchData event retrieves the next row through a
' position counter that persists between events. Page footers get page numbers, and the header is
' filled in just before it prints.
Imports GrapeCity.ActiveReports

Public Class Duty_Of_Care_13
    ''' <summary>
    ''' Starts at -1 and goes to both retrieval helpers on every FetchData, so the read position
    ''' carries across fetches.
    ''' </summary>
    Private pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1,
                     ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' Never assigned here, so both reach Retrieve_Report_Names2 as 0.
        Dim from_date, to_date As Integer
        Retrieve_Report_Names2(from_date, to_date, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        Retrieve_Report_End(pos, eArgs)

        ' Runs on every FetchData event, after the retrieval calls.
        Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
