' Defines the layout of an ActiveReports section report: one detail section holding text boxes,
' lines and shapes, plus a few private working fields. The controls are declared WithEvents, so
' handlers elsewhere in this partial class can bind to them with Handles clauses. The constructor
' must run InitializeComponent before any of these controls is touched.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Floating_Fixed_Data_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Detail1 is the section whose events, such as Format, a handler would bind to through
    ''' WithEvents.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Header2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header23 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Each Objects field is a separate TextBox, so code that fills them must set each one by name.
    ''' </summary>
    Private WithEvents Objects30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects60 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects59 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects58 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects57 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects56 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Single fields start at 0 until code assigns them.
    ''' </summary>
    Dim Sub_Report_Compensation As Single
    ''' <summary>
    ''' pos starts at -1 rather than the default 0, so code that reads it before any assignment can
    ''' tell that nothing has been set yet.
    ''' </summary>
    Dim pos As Integer = -1

    ''' <summary>
    ''' F_key is declared without bounds, so it stays Nothing until a ReDim or an assignment, and
    ''' indexing it before then throws a NullReferenceException.
    ''' </summary>
    Dim F_key() As Integer
    Dim Target_done As Integer
    Dim Dont_Activate_build As Integer
    Dim Group_Height_memory As Single

    ''' <summary>
    ''' Every WithEvents control above is Nothing until InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Passes disposal straight to SectionReport, which releases the report's resources.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
