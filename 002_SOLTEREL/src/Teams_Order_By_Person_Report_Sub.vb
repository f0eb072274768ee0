' Lists roster duties and teams for one person: ReportStart runs the filtered query, then each
' FetchData call moves pos forward and fills the Duty label until pos passes MaxRowSV2.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Public Class Teams_Order_By_Person_Report_Sub
    ''' <summary>
    ''' Starts at -1 so the first FetchData increment lands on row 0.
    ''' </summary>
    Private pos As Integer = -1
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
    Private Sub Roster_Build_Report_Sub_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        ' With MaxRowSV2 of 2, rows 0 to 2 print and the fourth fetch ends the report.
        If pos > MaxRowSV2 Then
            eArgs.EOF = True
            ' Resetting lets a rerun start again at row 0.
            pos = -1
        Else
            eArgs.EOF = False
            ' The roster project is prefixed only when the event roster report is included.
            If Include_Event_Roster_Report = True Then
                Duty.Text = ViewSV2("roster_project", pos) & " \ " & Duty_Fix(ViewSV2("duty", pos)) & " \ " & ViewSV2("team", pos)
            Else
                Duty.Text = Duty_Fix(ViewSV2("duty", pos)) & " \ " & ViewSV2("team", pos)
            End If
        End If
    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        OpenSV2("SELECT * FROM [qry_roster_team_report_person] WHERE (" & PassB & ")" & PassC & ";")
    End Sub


End Class
