' Declares the controls and working storage for a report built on the ActiveReports SectionReport
' class. One detail section holds many line controls, twelve chart controls, a page break and a
' label. All of them are WithEvents fields, so other parts of this partial class can attach
' handlers with Handles clauses. Item arrays indexed 0 to 200 sit beside two-dimensional arrays
' that add a second index from 0 to 12. The constructor only runs InitializeComponent, and Dispose
' passes straight to the base report.
Imports GrapeCity.ActiveReports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Weekly_Monthly_Average_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Detail1 is Private while the other controls are Friend. Only this class can reach the
    ''' section, but any code in the assembly can reach the controls placed in it.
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
    ''' The chart controls are numbered 1 to 12 with no gaps. Line fields skip no numbers from 4 to
    ''' 48 but are declared out of order, so their declaration order says nothing about layout.
    ''' </summary>
    Friend WithEvents ChartControl1 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl2 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl3 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl4 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl5 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl6 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl7 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl8 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    ''' <summary>
    ''' A PageBreak control starts a new page at its position in the section. Anything placed below
    ''' it prints on the following page.
    ''' </summary>
    Friend WithEvents PageBreak1 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Friend WithEvents ChartControl9 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl10 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl11 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents ChartControl12 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Dim at class level declares Private fields. Integers start at 0 and Strings start as Nothing
    ''' until something assigns them.
    ''' </summary>
    Dim position As Integer
    Dim date_start As String
    Dim date_finish As String
    Dim output_info As Integer

    ''' <summary>
    ''' A Visual Basic array bound is the highest index, not the length. So (200) gives 201 slots, 0
    ''' through 200, and index 201 throws IndexOutOfRangeException.
    ''' </summary>
    Dim Analysis_item(200) As Integer
    Dim Analysis_description(200) As String
    Dim Wk_Graph_Active(200) As Integer
    Dim Analysis_type(200) As Integer
    Dim Analysis_full_year(200) As Single
    ''' <summary>
    ''' This array is 201 rows by 13 columns of Single. Its first bound matches the one-dimensional
    ''' arrays above, so one item index can address the same row in each of them.
    ''' </summary>
    Dim Analysis_amount(200, 12) As Single
    ''' <summary>
    ''' Record totals are stored as Single. Single holds whole numbers exactly only up to
    ''' 16,777,216, so larger totals lose precision.
    ''' </summary>
    Dim Analysis_total_records(200, 12) As Single
    Dim Analysis_total_full_records(200) As Single
    ''' <summary>
    ''' Both arrays have 13 slots, indices 0 to 12. Finance totals are Single and attendance totals
    ''' are Integer, so attendance values keep no fractions.
    ''' </summary>
    Dim total_finance(12) As Single
    Dim total_attendance(12) As Integer
    Dim flt As String
    Dim financal_year As Integer

    Dim Total_Bottom As Integer

    ''' <summary>
    ''' Holds 13 strings, indices 0 to 12. Each stays Nothing until assigned.
    ''' </summary>
    Dim X_Legend(12) As String

    ''' <summary>
    ''' InitializeComponent is the only step here, and no other field is set up by the constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The disposing flag goes to SectionReport.Dispose unchanged. Nothing owned by this class is
    ''' released here, so the arrays are left to garbage collection.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
