' Declares the designer side of an ActiveReports section report: a detail section, thirty line
' controls and a label held as WithEvents fields, plus private arrays and counters kept per report
' instance. The constructor runs InitializeComponent, and Dispose hands cleanup to the base
' SectionReport. All these fields are shared with the other parts of this partial class.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Chart
Imports GrapeCity.ActiveReports.SectionReportModel

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Weekly_Yearly_Average_Analysis
  Inherits GrapeCity.ActiveReports.SectionReport

  ''' <summary>
  ''' Detail1 is Private WithEvents, so handlers in this class can attach with Handles clauses. The
  ''' line and label fields are Friend, so other code in the same assembly can reach them.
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

  ''' <summary>
  ''' Class-level Dim declares private instance fields. Numeric fields start at zero and strings at
  ''' Nothing, fresh for each report instance.
  ''' </summary>
  Dim position As Integer
  Dim date_start As String
  Dim date_finish As String
  Dim output_info As Integer

  ''' <summary>
  ''' VB array bounds give the upper index, so (200) makes 201 slots, 0 through 200. Indexing past
  ''' 200 throws IndexOutOfRangeException.
  ''' </summary>
  Dim Analysis_item(200) As Integer
  Dim Analysis_description(200) As String

  Dim Wk_Graph_Active(200) As Integer
  Dim Analysis_type(200) As Integer
  Dim Analysis_full_year(200) As Single
  ''' <summary>
  ''' These two-dimensional arrays are 201 by 13. The second index runs 0 through 12, the same range
  ''' as the (12) arrays below.
  ''' </summary>
  Dim Analysis_amount(200, 12) As Single
  Dim Analysis_total_records(200, 12) As Single
  Dim Analysis_total_full_records(200) As Single
  Dim total_finance(12) As Single
  Dim total_attendance(12) As Integer
  Dim flt As String
  Dim financal_year As Integer
  Dim Total_Bottom As Integer
  ''' <summary>
  ''' X_Legend has no bounds, so it stays Nothing until ReDim or assignment. Indexing it before then
  ''' throws NullReferenceException.
  ''' </summary>
  Dim X_Legend() As String
  Dim mk_text(12) As String
  Dim mk_value(12) As Integer
  Dim year_position(12) As Integer
  Dim graph_objects As Integer

  Public Sub New()
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Dispose adds no cleanup of its own and passes the disposing flag to the base report.
  ''' </summary>
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    MyBase.Dispose(disposing)
  End Sub
End Class
