' Declares the designer-built half of a GrapeCity ActiveReports section report. It holds one
' detail section and the report's text boxes, lines, shapes and barcode as WithEvents fields,
' along with a group of private state fields. The constructor runs the base SectionReport
' constructor and then InitializeComponent, so this setup happens once for each instance. Dispose
' does no work of its own and passes straight to the base class. All the state fields sit at class
' level, so every method of an instance shares them, and they keep their values from one report
' event to the next for as long as the instance lives.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Personal_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' MyBase.New runs first, so the base report object exists before InitializeComponent works on
    ''' it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'required by designer
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Only forwards the disposing flag, so disposal behaves exactly as SectionReport defines it.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the designer
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' WithEvents lets any method of this class bind these controls' events through a Handles
    ''' clause.
    ''' </summary>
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
    Private WithEvents Barcode1 As GrapeCity.ActiveReports.SectionReportModel.Barcode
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
    ''' Dim at class level makes a field Private in VB. A Single with no initializer starts at 0.
    ''' </summary>
    Dim Sub_Report_Compensation As Single
    ''' <summary>
    ''' pos is the only field given a non-default start value (-1). Active_Sub is set explicitly to
    ''' 0, which is the same as the Integer default.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Active_Sub As Integer = 0
    Dim Group_Height_memory As Single
    ''' <summary>
    ''' None of the D_ strings has an initializer, so each one is Nothing until something assigns
    ''' it, and code that reads them must allow for Nothing.
    ''' </summary>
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

    ''' <summary>
    ''' Neither Integer has an initializer, so both start at 0.
    ''' </summary>
    Dim Dont_Activate_build As Integer
    Dim Objects_Turned_Off As Integer
End Class
