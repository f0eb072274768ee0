' Builds the per-person duty lines of a roster subreport. ReportStart opens the
' qry_roster_duty_report_person query, filtered by PassB with PassC appended. Each FetchData then
' moves pos forward one row of that result and fills four text fields, until pos passes MaxRowSV2.
Imports GrapeCity.ActiveReports

Public Class Duty_Order_By_Person_Report_Sub
    ''' <summary>
    ''' Starts at -1 so the first FetchData reads row 0. It is reset to -1 at the end so that a
    ''' rerun starts from row 0 again.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos = pos + 1
        ' Rows 0 through MaxRowSV2 are shown. For example, with MaxRowSV2 = 2 the fourth call (pos
        ' 3) sets EOF.
        If pos > MaxRowSV2 Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
            ' Clearing the fields first stops the previous row's text from staying when a value
            ' below is zero or empty.
            Display.Text = ""
            subs.Text = ""
            Frequency.Text = ""
            Event_text.Text = ""
            Dim TempIntManual As Integer = ViewSV2("people_priority_frequency", pos)
            If TempIntManual > 0 Then Frequency.Text = "Frequency in Auto Build = " & TempIntManual
            Dim TempInt As Integer = ViewSV2("people_max", pos)
            If TempInt > 0 Then subs.Text = "Max Amount in Auto Build = " & TempInt
            Dim TempList As String = ViewSV2("Display", pos)
            If Len(TempList) > 0 Then Display.Text = "Substitute Text = " & TempList

            ' The roster project is put in front of the duty only when the flag is set.
            If Include_Event_Roster_Report = True Then
                Event_text.Text = ViewSV2("roster_project", pos) & " \ " & Roster_Module.Duty_Fix(ViewSV2("duty", pos))
            Else
                Event_text.Text = Roster_Module.Duty_Fix(ViewSV2("duty", pos))
            End If
        End If
    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        OpenSV2("SELECT * FROM [qry_roster_duty_report_person] WHERE (" & PassB & ")" & PassC & ";")
    End Sub

End Class
