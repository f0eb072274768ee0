' Declares an ActiveReports section report whose constructor builds its designer layout through
' InitializeComponent and whose Dispose hands all cleanup to the base report.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Family_Groups
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private Sub_Report_Compensation As Single
    Private pos As Integer = -1
    Private Active_Sub As Integer = 11
    Private Dont_Activate_build As Integer
    Private Group_Height_memory As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds no cleanup of its own before calling the base.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
