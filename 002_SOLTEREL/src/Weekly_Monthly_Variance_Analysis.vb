' Defines an ActiveReports section report: a subclass of SectionReport whose fields hold its
' detail section, many line controls, twelve chart controls, a page break and a label, along with
' private arrays and scalars as report state. Because the class is Partial, those fields are
' shared by the methods in every part of the class. The constructor and Dispose are the only
' members with bodies here.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Weekly_Monthly_Variance_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Detail1 is Private while the other controls are Friend, so code elsewhere in the assembly
    ''' can reach the lines, charts and label but not the detail section. WithEvents lets Handles
    ''' clauses bind to each control's events.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line28 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line29 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line30 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line31 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line34 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line32 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line33 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line35 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line36 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line37 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line38 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line39 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line40 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line41 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line42 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line43 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line44 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line45 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line46 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line47 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line48 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Twelve chart controls are declared, ChartControl1 to ChartControl12, with PageBreak1
    ''' declared between the eighth and ninth.
    ''' </summary>
    Friend WithEvents ChartControl1 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl2 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl3 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl4 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl5 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl6 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl7 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl8 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents PageBreak1 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Friend WithEvents ChartControl9 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl10 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl11 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl12 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Dim at class level makes these private fields. Integers start at 0 and Strings start as
    ''' Nothing until assigned.
    ''' </summary>
    Dim position As Integer
    Dim date_start As String
    Dim date_finish As String
    Dim output_info As Integer
    ''' <summary>
    ''' In VB a bound of 200 gives 201 elements, indexed 0 to 200. The per-item arrays that follow
    ''' share this bound, so one index i addresses the matching entry in each.
    ''' </summary>
    Dim Analysis_item(200) As Integer
    Dim Analysis_description(200) As String
    Dim Wk_Graph_Active(200) As Integer
    Dim Analysis_type(200) As Integer
    ''' <summary>
    ''' Single keeps only about seven significant digits. For example, 1234567.89 is held as roughly
    ''' 1234568, so large full-year figures lose their cents.
    ''' </summary>
    Dim Analysis_full_year(200) As Single
    ''' <summary>
    ''' Bounds (200, 12) give 201 rows by 13 columns, 2613 Singles in all. The column range 0 to 12
    ''' matches total_finance, total_attendance and X_Legend, each of which is also declared with a
    ''' bound of 12.
    ''' </summary>
    Dim Analysis_amount(200, 12) As Single
    Dim Graph_amount(200, 12) As Single
    Dim Graph_full_year(200) As Single
    Dim Analysis_total_records(200, 12) As Single
    Dim Analysis_total_full_records(200) As Single
    Dim total_finance(12) As Single
    ''' <summary>
    ''' Attendance totals are Integer, while finance totals are Single, so attendance holds only
    ''' whole numbers.
    ''' </summary>
    Dim total_attendance(12) As Integer
    Dim flt As String
    Dim financal_year As Integer
    Dim Total_Bottom As Integer
    Dim X_Legend(12) As String
    Dim year_v As Integer
    Dim month_v As Integer
    Dim finance_v As Integer

    ''' <summary>
    ''' The control fields are filled by InitializeComponent, so a report built through this
    ''' constructor has its layout in place before any other member runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds no cleanup of its own. The disposing flag is passed unchanged to SectionReport, which
    ''' handles releasing the report.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
