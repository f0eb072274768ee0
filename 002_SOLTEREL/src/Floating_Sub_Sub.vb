' Defines the layout of an ActiveReports section report as a designer-marked partial class. It
' declares one detail band with text boxes, lines, shapes and a nested subreport, plus private
' numeric fields and a second report reference. The constructor runs InitializeComponent, and
' disposal is left entirely to the SectionReport base class.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Floating_Sub_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Because these fields are declared WithEvents, any handler written with a Handles clause for
    ''' them is attached automatically once the field is assigned.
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
    ''' This SubReport control hosts another section report inside the detail band.
    ''' </summary>
    Private WithEvents SubSubFloating As GrapeCity.ActiveReports.SectionReportModel.SubReport

    ''' <summary>
    ''' Single fields start at 0 until code assigns them.
    ''' </summary>
    Private Sub_Report_Compensation As Single
    ''' <summary>
    ''' The initializer runs before the constructor body, so pos is already -1 when
    ''' InitializeComponent starts, rather than the Integer default of 0.
    ''' </summary>
    Private pos As Integer = -1
    Private Group_Height_memory As Single
    ''' <summary>
    ''' As an Integer, it holds 0 until it is set.
    ''' </summary>
    Private Sub_activated As Integer
    ''' <summary>
    ''' The reference stays Nothing until something assigns a report to it.
    ''' </summary>
    Private FloatingSubSubReport As GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The control fields are Nothing until InitializeComponent returns, so no code in the
    ''' constructor should use them before that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This override adds no cleanup of its own; passing disposing through lets the base report
    ''' tell an explicit Dispose call from finalization.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
