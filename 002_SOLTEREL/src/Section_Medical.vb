' Partial ActiveReports section report: its constructor sets up the report through the
' designer-generated InitializeComponent, and its disposal passes straight to the base report,
' which releases the report's resources.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Medical
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private Sub_Report_Compensation As Single
    Private pos As Integer = -1
    Private Active_Sub As Integer = 4
    Private Dont_Activate_build As Integer
    Private Group_Height_memory As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
