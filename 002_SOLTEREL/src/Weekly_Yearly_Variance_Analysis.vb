' Declares the layout of a GrapeCity ActiveReports section report, marked as designer-generated,
' along with the arrays and counters that the rest of this partial class works with. The layout is
' one detail band that holds 45 line controls, 12 chart controls, a page break and a label. Each
' control is a WithEvents field, so a handler elsewhere in the class can attach to its events with
' a Handles clause. The constructor only calls InitializeComponent, and Dispose only passes the
' call to the base report.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports SOLTEREL.PC_Class
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Weekly_Yearly_Variance_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The band that is repeated for each record, and the one that holds every control declared
    ''' below.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' The line controls are not declared in number order (Line18 comes first and Line34 sits
    ''' between Line31 and Line32). Find them by name, not by where they appear in this list.
    ''' </summary>
    Private WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line28 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line29 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line30 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line31 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line34 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line32 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line35 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line36 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line37 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line38 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line39 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line40 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line41 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line42 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line43 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line44 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line45 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line46 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line47 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line48 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Twelve chart controls in total, with PageBreak1 declared between the eighth and the ninth.
    ''' </summary>
    Private WithEvents ChartControl1 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl2 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl3 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl4 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl5 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl6 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl7 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl8 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents PageBreak1 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents ChartControl9 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl10 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl11 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents ChartControl12 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' These have no access modifier, so in a class they are Private. They start at zero or
    ''' Nothing.
    ''' </summary>
    Dim position As Integer
    Dim date_start As String
    Dim date_finish As String
    Dim output_info As Integer
    ''' <summary>
    ''' In VB a bound of 200 means indices 0 through 200, so each of these arrays holds 201
    ''' elements. Index 0 is a valid slot, and code that counts from 1 leaves it unused.
    ''' </summary>
    Dim Analysis_item(200) As Integer
    Dim Analysis_description(200) As String
    Dim Wk_Graph_Active(200) As Integer
    Dim Analysis_type(200) As Integer
    Dim Analysis_full_year(200) As Single
    ''' <summary>
    ''' Two-dimensional arrays with bounds (200, 12), which gives 201 × 13 = 2613 Single elements
    ''' each. The second index runs from 0 through 12.
    ''' </summary>
    Dim Analysis_amount(200, 12) As Single
    Dim Graph_amount(200, 12) As Single
    Dim Graph_full_year(200) As Single
    Dim Analysis_total_records(200, 12) As Single
    Dim Analysis_total_full_records(200) As Single
    ''' <summary>
    ''' total_finance and total_attendance have a bound of 12 (13 elements, 0–12). That matches the
    ''' second dimension of the arrays above, so the same index lines up across them.
    ''' </summary>
    Dim total_finance(12) As Single
    Dim total_attendance(12) As Integer
    Dim flt As String
    Dim financal_year As Integer
    Dim Total_Bottom As Integer

    ''' <summary>
    ''' Declared with no size, so X_Legend is Nothing until code assigns or ReDims it. Reading an
    ''' element before that raises an exception.
    ''' </summary>
    Dim X_Legend() As String
    Dim year_v As Integer
    Dim month_v As Integer
    Dim finance_v As Integer

    ''' <summary>
    ''' mk_text and mk_value share the bound 12, so index i in one pairs with index i in the other.
    ''' </summary>
    Dim mk_text(12) As String
    Dim mk_value(12) As Integer

    ''' <summary>
    ''' year_position has the same 0–12 range as the other twelve-bound arrays.
    ''' </summary>
    Dim year_position(12) As Integer
    Dim graph_objects As Integer

    ''' <summary>
    ''' New calls only InitializeComponent, so any other setup has to happen in event handlers or in
    ''' callers after construction.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds no cleanup of its own and passes disposing straight to SectionReport.Dispose.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
