' Declares a designer-generated ActiveReports section report that holds its detail section and ten
' text boxes as WithEvents fields, so event handlers can attach to them by name; the constructor
' runs InitializeComponent when each report instance is created.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Relationship
    Inherits GrapeCity.ActiveReports.SectionReport
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' These text boxes are Friend, so other code in the same assembly can reach them, while
    ''' Detail1 is Private.
    ''' </summary>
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

    Dim Sub_Report_Compensation As Single
    Dim pos As Integer = -1
    Dim Active_Sub As Integer = 5
    Dim Dont_Activate_build As Integer
    Dim Group_Height_memory As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only forwards to SectionReport, so disposal adds nothing beyond the base class behaviour for
    ''' the disposing flag.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
