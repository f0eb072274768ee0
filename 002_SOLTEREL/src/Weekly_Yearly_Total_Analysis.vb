' Declares the state of a GrapeCity ActiveReports section report: one detail section, thirty line
' controls and one label held as WithEvents fields, plus private counters, date strings and
' fixed-size arrays. The constructor runs the base SectionReport constructor and then
' InitializeComponent. Dispose passes straight to the base class, so the class adds no cleanup of
' its own. No field gets a starting value here, so each holds its type's default (zero, Nothing or
' empty arrays of zeros) until other code sets it.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Weekly_Yearly_Total_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Being WithEvents, these controls can be bound to handler methods through Handles clauses;
    ''' the fields themselves start as Nothing.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label

    Private position As Integer
    Private date_start As String
    Private date_finish As String
    Private output_info As Integer
    ''' <summary>
    ''' VB array bounds are inclusive, so each of these per-item arrays holds 201 slots, indices 0
    ''' to 200. They share that bound, so one index can address all four.
    ''' </summary>
    Private Analysis_item(200) As Integer
    Private Analysis_description(200) As String
    Private Wk_Graph_Active(200) As Integer
    Private Analysis_type(200) As Integer
    Private Analysis_full_year(200) As Single
    ''' <summary>
    ''' This is a 201 by 13 grid, item index 0 to 200 by column index 0 to 12, matching the 13 slots
    ''' of the arrays below.
    ''' </summary>
    Private Analysis_amount(200, 12) As Single
    Private total_finance(12) As Single
    Private total_attendance(12) As Integer
    Private flt As String
    Private financal_year As Integer
    Private Total_Bottom As Integer
    ''' <summary>
    ''' Declared without a bound, this stays Nothing until it is ReDimmed or assigned, so indexing
    ''' it before then throws.
    ''' </summary>
    Private X_Legend() As String
    Private mk_text(12) As String
    Private mk_value(12) As Integer
    Private year_position(12) As Integer
    Private graph_objects As Integer

    Public Sub New()
        ' The base SectionReport must be constructed before InitializeComponent runs, because that
        ' call works on the report the base builds.
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the disposing flag is forwarded; no fields are released here.
        MyBase.Dispose(disposing)
    End Sub

End Class
