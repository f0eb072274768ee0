<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Floating_General_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Header2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Header3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Header4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Header5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Header11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents Header8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents Header7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents Header9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents Header10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Friend WithEvents Header16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Header23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Barcode1 As GrapeCity.ActiveReports.SectionReportModel.Barcode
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
    Dim Dont_Activate_build As Integer
    Dim Group_Height_memory As Single

    Private pos As Integer = - 1

    Dim D_Occupation As String
    Dim D_Condition As String

    Dim D_Gender As String
    Dim D_title As String
    Dim D_BirthDate As String
    Dim D_Surname As String
    Dim D_Middle As String
    Dim D_Email As String
    Dim D_Mobile As String
    Dim D_Business_phone As String
    Dim D_Business_email As String
    Dim D_Business_fax As String
    Dim D_School_year As String
    Dim D_prefer As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
