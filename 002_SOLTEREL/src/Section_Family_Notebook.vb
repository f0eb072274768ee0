' Designer-generated part of a GrapeCity ActiveReports section report: the constructor sets up the
' layout through InitializeComponent, and Dispose passes straight to the base report.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Family_Notebook
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Dim Sub_Report_Compensation As Single
    Dim pos As Integer = -1
    Dim Active_Sub As Integer = 16
    Dim Group_Height_memory As Single
    Dim Sub_activated As Integer
    Dim FloatingSubSubReport As GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is passed through unchanged, so the base report decides what to
        ' release.
        MyBase.Dispose(disposing)
    End Sub

End Class
