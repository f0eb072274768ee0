''' <summary>
''' Builds an ActiveReports section report. ReportStart sets up the layout and loads the list data
''' tables. Each FetchData then pulls the next record using the shared pos counter, decides whether
''' the data has ended, and adds that record's contacts to the email and SMS send list.
''' </summary>
Public Class Check_List_09
    ''' <summary>
    ''' Starts at -1 and is passed to both fetch calls, so they work from the same position.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' This runs in ReportStart, which ActiveReports raises before the first FetchData, so the
        ' tables are ready before any row is read.
        Call Report_Setup.Setup_Report_Data_Tables() 'Loads Report List Data Tables
    End Sub
    Private Sub PC_Report_FetchData(Sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Call Report_Names.Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        ' This gets eArgs so it can tell ActiveReports when the data has run out.
        Call Reports_Common.Retrieve_Report_End(pos, eArgs)
        Call Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1) 'This attaches the Email and SMS to the send list. 
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
End Class  'End partial class
