' Subreport body that shows one event date and title, taken from PassC and PassB; the shared
' counter pos ends its data after a single row.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class ChildSafe_Build_Event_sub

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub CarePlus_Build_Procedure_sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Entering at -1, the first fetch makes pos 0 and yields a row; the second makes it 1,
        ' ends the data and resets pos to -1 for the next run.
        pos += 1
        If pos > 0 Then
            eArgs.EOF = True
            pos = -1
            Event_Date.Text = ""
            event_title.Text = ""
            Exit Sub
        Else
            eArgs.EOF = False
            Event_Date.Text = PassC
            event_title.Text = PassB
        End If
    End Sub

    Private Sub CarePlus_Build_Procedure_sub_PageEnd(sender As Object, e As EventArgs) Handles Me.PageEnd

    End Sub

    Private Sub CarePlus_Build_Procedure_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
    End Sub


End Class
