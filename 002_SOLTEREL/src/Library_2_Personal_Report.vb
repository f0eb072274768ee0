''' <summary>
''' A borrower's library report (1019) in the second layout: Library_B_Personal_Report, with the second
''' layout's sub reports (Library_2_personal_on_loan, _overdue, _reserved and _history) in its four places.
''' </summary>
Public Class Library_2_Personal_Report
    Inherits Library_B_Personal_Report

    Private Sub Library_2_Personal_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim detail = Sections("Detail1")
        CType(detail.Controls("SubReport1"), GrapeCity.ActiveReports.SectionReportModel.SubReport).Report = New Library_2_personal_on_loan
        CType(detail.Controls("SubReport2"), GrapeCity.ActiveReports.SectionReportModel.SubReport).Report = New Library_2_personal_overdue
        CType(detail.Controls("SubReport3"), GrapeCity.ActiveReports.SectionReportModel.SubReport).Report = New Library_2_personal_reserved
        CType(detail.Controls("SubReport4"), GrapeCity.ActiveReports.SectionReportModel.SubReport).Report = New Library_2_personal_history
    End Sub
End Class
