' Declares the page header, detail and page footer sections of an ActiveReports section report,
' builds the layout in the constructor and leaves disposal to the base report.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Controls
Imports System.Drawing.Printing

Partial Public Class Custom_Report_Builder
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter

#Region "Designer Variances"
    Dim Pos As Integer = -1

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only the base report's cleanup runs, because no extra resources are held here.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
