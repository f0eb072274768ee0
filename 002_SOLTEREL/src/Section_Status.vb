' A designer-generated section report with one detail section holding ten text boxes, plus private
' layout and position fields. The constructor calls InitializeComponent and does nothing else.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Status
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Detail1 is private, while the text boxes are Friend, so other code in the assembly can reach
    ''' the boxes but not the section itself.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Objects30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Objects29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Objects28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Objects27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Objects26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Objects60 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Objects59 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Objects58 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Objects57 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Objects56 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub_Report_Compensation As Single
    Private pos As Integer = -1 '"Pointer to what all in grid"
    Private Active_Sub As Integer = 1
    ''' <summary>
    ''' This field has no initializer, so it starts at 0, as do both Single fields.
    ''' </summary>
    Private Dont_Activate_build As Integer
    Private Group_Height_memory As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This only passes disposing on to the base report, and nothing declared here is released
    ''' separately.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

End Class
