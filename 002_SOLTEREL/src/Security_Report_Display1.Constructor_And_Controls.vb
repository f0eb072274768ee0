' An ActiveReports section report whose constructor lays out the report through
' InitializeComponent, and whose disposal goes straight to the base report.
Partial Public Class Security_Report_Display1
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Dim pos As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
