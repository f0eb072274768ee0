' Section report that, on start, runs the shared sub-report setup and fills its two sub-report
' slots with new detail reports.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class EC1_Sub1_Launch

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint


    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Portrait_details8_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
        Dim p As New EC1_Personal_Details
        Dim f1 As New EC1_Family_Details

        ' A fresh personal report and family report are built on each start and bound to the two
        ' slots.
        SubReport1.Report = p
        SubReport2.Report = f1


    End Sub


End Class
