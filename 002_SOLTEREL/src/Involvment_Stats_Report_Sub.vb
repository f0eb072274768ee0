''' <summary>
''' Fills an ActiveReports section report with one record per run of consecutive ViewSV2 rows that
''' share a duty_id, showing project, duty and the run length; pos carries between FetchData calls.
''' </summary>
Public Class Involvment_Stats_Report_Sub
    Dim pos As Integer = 0
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Past the last row, end the report and reset pos so a later run starts at row 0.
        If pos > MaxRowSV2 Then
            eArgs.EOF = True
            pos = 0
            Exit Sub
        End If
        eArgs.EOF = False
        Event_text.Text = ViewSV2("roster_project", pos) & " \ " & Duty_Fix(ViewSV2("duty", pos))

        Dim starting_duty_id As Integer = ViewSV2("duty_id", pos)
        Dim i As Integer = 0
        ' With duty_ids 5,5,7 from pos 0, i counts 2 and pos stops at 2.
        While pos <= MaxRowSV2
            i += 1
            pos += 1
            ' Skips the lookup once pos passes MaxRowSV2.
            If pos < (MaxRowSV2 + 1) Then
                If ViewSV2("duty_id", pos) <> starting_duty_id Then
                    Exit While
                End If
            End If
        End While
        Count_text.Text = i & " X"
    End Sub
    Private Sub Roster_Build_Report_Sub_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
    End Sub
End Class
