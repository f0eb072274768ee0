' An ActiveReports section report for the duty of care form that hands nearly all its work to
' shared helper modules. ReportStart builds the layout and prepares the data tables before any row
' is fetched. Each FetchData event then fills the detail controls using the pos cursor, checks for
' the end of the data through the event args, and queues an email/SMS transfer entry. Page numbers
' are written as the footer formats, and the title block is set just before the header prints.
Imports GrapeCity.ActiveReports

Public Class Duty_Of_Care_04
   ' Duty Of Care Form

   ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
   ' Report_Setup
   ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
   Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
      ' Hands this report and its title, logo, line, section and label controls to one shared
      ' setup routine, so the layout is built there rather than in this class.
      Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line,
                                Footer_vision, Detail1, ReportHeader1, PageFooter1,
                                Report_Name, Alpha_Label, 0)

      ' Runs inside ReportStart, which ActiveReports raises before the first FetchData, so the
      ' data tables are prepared before any row is read.
      Report_Setup.Setup_Report_Data_Tables()
   End Sub
   ' ==================================================================================================================
   ' ==================================================================================================================
   ' Report_Data_Fetch
   ' ==================================================================================================================
   ' ==================================================================================================================
   Private pos As Integer = -1

   Private Sub PC_Report_FetchData(ByVal sender As Object, _
                                   ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) _
                                   Handles Me.FetchData

      Report_Names.Retrieve_Report_Names2(Nothing, Nothing, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

      ' Receives the same pos plus the fetch args, the object through which a FetchData handler
      ' tells ActiveReports via EOF whether more rows follow.
      Reports_Common.Retrieve_Report_End(pos, eArgs)

      ' Called on every FetchData event, after the end check, including the final one.
      Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, -1)
   End Sub
   ' ==================================================================================================================
   ' ==================================================================================================================
   ' Report Page Numbering
   ' ==================================================================================================================
   ' ==================================================================================================================
   Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
      ' The footer formats once per page, so the page number is refreshed on each page.
      Report_Setup.Report_Page_Number(Page_Number, Me)
   End Sub
   ' ==================================================================================================================
   ' ==================================================================================================================
   ' Report Initialization
   ' ==================================================================================================================
   ' ==================================================================================================================
   Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
      ' Set up the report's title block
      Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
   End Sub

   Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

   End Sub

   Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format
      ' there is no need to do anything here. It just needs to exist that is all.
   End Sub

   Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

   End Sub
End Class
