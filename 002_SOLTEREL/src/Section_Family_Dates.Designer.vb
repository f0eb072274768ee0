<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Family_Dates
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private Sub_Report_Compensation As Single
    Private pos As Integer = -1
    Private Active_Sub As Integer = 13
    Private F_key() As Integer
    Private Dont_Activate_build As Integer
    Private Group_Height_memory As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
