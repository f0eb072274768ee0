' Declares a section-based ActiveReports report with one detail band, a set of line controls and
' one label, all declared WithEvents so that event handlers can attach to them. Alongside the
' controls it keeps scalar fields and fixed-size arrays of 201 rows and 13 columns for report
' data. The constructor calls InitializeComponent, and Dispose passes straight through to the base
' report.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Weekly_Monthly_Total_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Detail1 is Private while the lines and the label are Friend, so other code in the same
    ''' assembly can reach those controls but not the band itself.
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
    ''' date_start and date_finish are held as String, not Date, so any comparison or arithmetic on
    ''' them needs an explicit conversion first.
    ''' </summary>
    Private position As Integer, date_start As String, date_finish As String, output_info As Integer
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so each of these arrays has 201 elements, indexed 0
    ''' through 200.
    ''' </summary>
    Dim Analysis_item(200) As Integer, Analysis_description(200) As String, Wk_Graph_Active(200) As Integer
    Dim Analysis_type(200) As Integer, Analysis_full_year(200) As Single
    ''' <summary>
    ''' Analysis_amount has 201 rows (0 to 200) by 13 columns (0 to 12), and total_finance and
    ''' total_attendance each have 13 slots; an index past those bounds raises
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim Analysis_amount(200, 12) As Single, total_finance(12) As Single, total_attendance(12) As Integer
    ''' <summary>
    ''' X_Legend also has 13 slots, indexed 0 to 12, the same as the column range of
    ''' Analysis_amount.
    ''' </summary>
    Dim flt As String, financal_year As Integer, Total_Bottom As Integer, X_Legend(12) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only forwards to the base report's Dispose; any disposable resource added to this class
    ''' would need releasing here, before that call.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
