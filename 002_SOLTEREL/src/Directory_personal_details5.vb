''' <summary>
''' Feeds this ActiveReports section subreport one person per record from the shared
''' Report_person_id arrays, skipping anyone whose retrieved details are empty; pos is the cursor
''' that carries over between FetchData calls.
''' </summary>
Public Class Directory_personal_details5
   ''' <summary>
   ''' Starts at -1 so the first increment lands on index 0.
   ''' </summary>
   Private pos As Integer = -1
   Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

   End Sub

   Private Sub Directory_personal_details_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
      eArgs.EOF = False
      ' Keeps advancing while the filled Details text is empty, so people with no details produce
      ' no record.
      Do
         pos += 1
         If pos > UBound(Report_person_id) Then
            eArgs.EOF = True
            ' Resetting pos to -1 lets the next run of this subreport start again from the first
            ' person.
            pos = -1
            Exit Sub
         End If
         Retrieve_Personal_Details_in_one_object(Report_person_id(pos), Report_Given_Position(pos), Details)
      Loop While Len(Details.Text) = 0
      ' Reads the name at the same pos, keeping the name paired with its details.
      P_Name.Text = Report_Given_Name(pos)
   End Sub

   Private Sub Directory_personal_details5_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
      Setup_Sub_Report(Me)
   End Sub
End Class
