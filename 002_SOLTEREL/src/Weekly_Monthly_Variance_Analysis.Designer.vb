Partial Public Class Weekly_Monthly_Variance_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Logo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Page_Number As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents thin_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents thick_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Footer_vision As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Month1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Month12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Table_Details As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alpha_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Amount12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents full_year As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group_t As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents fin_t12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents finance_total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents attendance_total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents att_t12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim _defaultArea1 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis1 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis1 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series1 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea2 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis2 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis2 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series2 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea3 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis3 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis3 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series3 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea4 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis4 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis4 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series4 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea5 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis5 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis5 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series5 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea6 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis6 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis6 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series6 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea7 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis7 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis7 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series7 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea8 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis8 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis8 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series8 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea9 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis9 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis9 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series9 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea10 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis10 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis10 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series10 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea11 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis11 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis11 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series11 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim _defaultArea12 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis12 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis12 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _series12 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Table_Details = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Month12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.group_t = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Amount12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.full_year = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line30 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line31 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line34 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.finance_total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.attendance_total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.fin_t12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.att_t12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line32 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line35 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line36 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line37 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line38 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line39 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line40 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line41 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line42 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line43 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line44 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line45 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line46 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line47 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line48 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageBreak1 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.ChartControl1 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl2 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl3 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl4 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl5 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl6 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl7 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl8 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl9 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl10 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl11 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ChartControl12 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Table_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group_t, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amount12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.full_year, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.finance_total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.attendance_total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fin_t12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.att_t12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Table_Details})
        Me.ReportHeader1.Height = 0.85!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.28!
        Me.Title.Left = 0!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 14pt; font-weight: bold"
        Me.Title.Text = "Title"
        Me.Title.Top = 0!
        Me.Title.Width = 7.2!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.22!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 11pt"
        Me.Report_Name.Text = "Weekly Analysis Report"
        Me.Report_Name.Top = 0.3!
        Me.Report_Name.Width = 7.2!
        '
        'Logo
        '
        Me.Logo.Height = 0.5!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 7.22!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.58!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.55!
        Me.Header_line.Width = 8.82!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 8.82!
        Me.Header_line.Y1 = 0.55!
        Me.Header_line.Y2 = 0.55!
        '
        'Table_Details
        '
        Me.Table_Details.CanShrink = True
        Me.Table_Details.Height = 0.19685!
        Me.Table_Details.Left = 0!
        Me.Table_Details.Name = "Table_Details"
        Me.Table_Details.Style = "font-size: 9pt"
        Me.Table_Details.Text = "Table_Details"
        Me.Table_Details.Top = 0.6!
        Me.Table_Details.Width = 8.82!
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Month1, Me.Month2, Me.Month3, Me.Month4, Me.Month5, Me.Month6, Me.Month7, Me.Month8, Me.Month9, Me.Month10, Me.Month11, Me.Month12, Me.Label26, Me.Line1, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17})
        Me.PageHeader1.Height = 0.25!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.19685!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.04!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9pt; font-weight: bold"
        Me.Label1.Text = "Group"
        Me.Label1.Top = 0.03!
        Me.Label1.Width = 1.32!
        '
        'Month1
        '
        Me.Month1.Height = 0.19685!
        Me.Month1.HyperLink = Nothing
        Me.Month1.Left = 1.4!
        Me.Month1.Name = "Month1"
        Me.Month1.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month1.Text = "Month1"
        Me.Month1.Top = 0.03!
        Me.Month1.Width = 0.55!
        '
        'Month2
        '
        Me.Month2.Height = 0.19685!
        Me.Month2.HyperLink = Nothing
        Me.Month2.Left = 1.95!
        Me.Month2.Name = "Month2"
        Me.Month2.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month2.Text = "Month2"
        Me.Month2.Top = 0.03!
        Me.Month2.Width = 0.55!
        '
        'Month3
        '
        Me.Month3.Height = 0.19685!
        Me.Month3.HyperLink = Nothing
        Me.Month3.Left = 2.5!
        Me.Month3.Name = "Month3"
        Me.Month3.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month3.Text = "Month3"
        Me.Month3.Top = 0.03!
        Me.Month3.Width = 0.55!
        '
        'Month4
        '
        Me.Month4.Height = 0.19685!
        Me.Month4.HyperLink = Nothing
        Me.Month4.Left = 3.05!
        Me.Month4.Name = "Month4"
        Me.Month4.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month4.Text = "Month4"
        Me.Month4.Top = 0.03!
        Me.Month4.Width = 0.55!
        '
        'Month5
        '
        Me.Month5.Height = 0.19685!
        Me.Month5.HyperLink = Nothing
        Me.Month5.Left = 3.6!
        Me.Month5.Name = "Month5"
        Me.Month5.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month5.Text = "Month5"
        Me.Month5.Top = 0.03!
        Me.Month5.Width = 0.55!
        '
        'Month6
        '
        Me.Month6.Height = 0.19685!
        Me.Month6.HyperLink = Nothing
        Me.Month6.Left = 4.15!
        Me.Month6.Name = "Month6"
        Me.Month6.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month6.Text = "Month6"
        Me.Month6.Top = 0.03!
        Me.Month6.Width = 0.55!
        '
        'Month7
        '
        Me.Month7.Height = 0.19685!
        Me.Month7.HyperLink = Nothing
        Me.Month7.Left = 4.7!
        Me.Month7.Name = "Month7"
        Me.Month7.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month7.Text = "Month7"
        Me.Month7.Top = 0.03!
        Me.Month7.Width = 0.55!
        '
        'Month8
        '
        Me.Month8.Height = 0.19685!
        Me.Month8.HyperLink = Nothing
        Me.Month8.Left = 5.25!
        Me.Month8.Name = "Month8"
        Me.Month8.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month8.Text = "Month8"
        Me.Month8.Top = 0.03!
        Me.Month8.Width = 0.55!
        '
        'Month9
        '
        Me.Month9.Height = 0.19685!
        Me.Month9.HyperLink = Nothing
        Me.Month9.Left = 5.8!
        Me.Month9.Name = "Month9"
        Me.Month9.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month9.Text = "Month9"
        Me.Month9.Top = 0.03!
        Me.Month9.Width = 0.55!
        '
        'Month10
        '
        Me.Month10.Height = 0.19685!
        Me.Month10.HyperLink = Nothing
        Me.Month10.Left = 6.35!
        Me.Month10.Name = "Month10"
        Me.Month10.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month10.Text = "Month10"
        Me.Month10.Top = 0.03!
        Me.Month10.Width = 0.55!
        '
        'Month11
        '
        Me.Month11.Height = 0.19685!
        Me.Month11.HyperLink = Nothing
        Me.Month11.Left = 6.9!
        Me.Month11.Name = "Month11"
        Me.Month11.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month11.Text = "Month11"
        Me.Month11.Top = 0.03!
        Me.Month11.Width = 0.55!
        '
        'Month12
        '
        Me.Month12.Height = 0.19685!
        Me.Month12.HyperLink = Nothing
        Me.Month12.Left = 7.45!
        Me.Month12.Name = "Month12"
        Me.Month12.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Month12.Text = "Month12"
        Me.Month12.Top = 0.03!
        Me.Month12.Width = 0.55!
        '
        'Label26
        '
        Me.Label26.Height = 0.19685!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 8!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 9pt; font-weight: bold; text-align: center"
        Me.Label26.Text = "Year"
        Me.Label26.Top = 0.03!
        Me.Label26.Width = 0.8!
        '
        'Line1
        '
        Me.Line1.Height = 0.25!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 0!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 0!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0.25!
        '
        'Line2
        '
        Me.Line2.Height = 0.25!
        Me.Line2.Left = 1.4!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0!
        Me.Line2.Width = 0!
        Me.Line2.X1 = 1.4!
        Me.Line2.X2 = 1.4!
        Me.Line2.Y1 = 0!
        Me.Line2.Y2 = 0.25!
        '
        'Line3
        '
        Me.Line3.Height = 0.25!
        Me.Line3.Left = 1.95!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 0!
        Me.Line3.X1 = 1.95!
        Me.Line3.X2 = 1.95!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0.25!
        '
        'Line4
        '
        Me.Line4.Height = 0.25!
        Me.Line4.Left = 2.5!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0!
        Me.Line4.Width = 0!
        Me.Line4.X1 = 2.5!
        Me.Line4.X2 = 2.5!
        Me.Line4.Y1 = 0!
        Me.Line4.Y2 = 0.25!
        '
        'Line5
        '
        Me.Line5.Height = 0.25!
        Me.Line5.Left = 3.05!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0!
        Me.Line5.Width = 0!
        Me.Line5.X1 = 3.05!
        Me.Line5.X2 = 3.05!
        Me.Line5.Y1 = 0!
        Me.Line5.Y2 = 0.25!
        '
        'Line6
        '
        Me.Line6.Height = 0.25!
        Me.Line6.Left = 3.6!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0!
        Me.Line6.Width = 0!
        Me.Line6.X1 = 3.6!
        Me.Line6.X2 = 3.6!
        Me.Line6.Y1 = 0!
        Me.Line6.Y2 = 0.25!
        '
        'Line7
        '
        Me.Line7.Height = 0.25!
        Me.Line7.Left = 4.15!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0!
        Me.Line7.Width = 0!
        Me.Line7.X1 = 4.15!
        Me.Line7.X2 = 4.15!
        Me.Line7.Y1 = 0!
        Me.Line7.Y2 = 0.25!
        '
        'Line8
        '
        Me.Line8.Height = 0.25!
        Me.Line8.Left = 4.7!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0!
        Me.Line8.Width = 0!
        Me.Line8.X1 = 4.7!
        Me.Line8.X2 = 4.7!
        Me.Line8.Y1 = 0!
        Me.Line8.Y2 = 0.25!
        '
        'Line9
        '
        Me.Line9.Height = 0.25!
        Me.Line9.Left = 5.25!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0!
        Me.Line9.Width = 0!
        Me.Line9.X1 = 5.25!
        Me.Line9.X2 = 5.25!
        Me.Line9.Y1 = 0!
        Me.Line9.Y2 = 0.25!
        '
        'Line10
        '
        Me.Line10.Height = 0.25!
        Me.Line10.Left = 5.8!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0!
        Me.Line10.Width = 0!
        Me.Line10.X1 = 5.8!
        Me.Line10.X2 = 5.8!
        Me.Line10.Y1 = 0!
        Me.Line10.Y2 = 0.25!
        '
        'Line11
        '
        Me.Line11.Height = 0.25!
        Me.Line11.Left = 6.35!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 0!
        Me.Line11.Width = 0!
        Me.Line11.X1 = 6.35!
        Me.Line11.X2 = 6.35!
        Me.Line11.Y1 = 0!
        Me.Line11.Y2 = 0.25!
        '
        'Line12
        '
        Me.Line12.Height = 0.25!
        Me.Line12.Left = 6.9!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0!
        Me.Line12.Width = 0!
        Me.Line12.X1 = 6.9!
        Me.Line12.X2 = 6.9!
        Me.Line12.Y1 = 0!
        Me.Line12.Y2 = 0.25!
        '
        'Line13
        '
        Me.Line13.Height = 0.25!
        Me.Line13.Left = 7.45!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0!
        Me.Line13.Width = 0!
        Me.Line13.X1 = 7.45!
        Me.Line13.X2 = 7.45!
        Me.Line13.Y1 = 0!
        Me.Line13.Y2 = 0.25!
        '
        'Line14
        '
        Me.Line14.Height = 0.25!
        Me.Line14.Left = 8!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 0!
        Me.Line14.Width = 0!
        Me.Line14.X1 = 8!
        Me.Line14.X2 = 8!
        Me.Line14.Y1 = 0!
        Me.Line14.Y2 = 0.25!
        '
        'Line15
        '
        Me.Line15.Height = 0.25!
        Me.Line15.Left = 8.8!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 0!
        Me.Line15.Width = 0!
        Me.Line15.X1 = 8.8!
        Me.Line15.X2 = 8.8!
        Me.Line15.Y1 = 0!
        Me.Line15.Y2 = 0.25!
        '
        'Line16
        '
        Me.Line16.Height = 0!
        Me.Line16.Left = 0!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0!
        Me.Line16.Width = 8.82!
        Me.Line16.X1 = 0!
        Me.Line16.X2 = 8.82!
        Me.Line16.Y1 = 0!
        Me.Line16.Y2 = 0!
        '
        'Line17
        '
        Me.Line17.Height = 0!
        Me.Line17.Left = 0!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0.25!
        Me.Line17.Width = 8.82!
        Me.Line17.X1 = 0!
        Me.Line17.X2 = 8.82!
        Me.Line17.Y1 = 0.25!
        Me.Line17.Y2 = 0.25!
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.group_t, Me.Amount1, Me.Amount2, Me.Amount3, Me.Amount4, Me.Amount5, Me.Amount6, Me.Amount7, Me.Amount8, Me.Amount9, Me.Amount10, Me.Amount11, Me.Amount12, Me.full_year, Me.Alpha_label, Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, Me.Line24, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.Line29, Me.Line30, Me.Line31, Me.Line34})
        Me.Detail1.Height = 0.2!
        Me.Detail1.Name = "Detail1"
        '
        'group_t
        '
        Me.group_t.CanShrink = True
        Me.group_t.Height = 0.19685!
        Me.group_t.Left = 0.04!
        Me.group_t.Name = "group_t"
        Me.group_t.Style = "font-size: 8pt"
        Me.group_t.Text = "group_t"
        Me.group_t.Top = 0!
        Me.group_t.Width = 1.32!
        '
        'Amount1
        '
        Me.Amount1.CanShrink = True
        Me.Amount1.Height = 0.19685!
        Me.Amount1.Left = 1.4!
        Me.Amount1.Name = "Amount1"
        Me.Amount1.Style = "font-size: 8pt; text-align: right"
        Me.Amount1.Text = ""
        Me.Amount1.Top = 0!
        Me.Amount1.Width = 0.55!
        '
        'Amount2
        '
        Me.Amount2.CanShrink = True
        Me.Amount2.Height = 0.19685!
        Me.Amount2.Left = 1.95!
        Me.Amount2.Name = "Amount2"
        Me.Amount2.Style = "font-size: 8pt; text-align: right"
        Me.Amount2.Text = ""
        Me.Amount2.Top = 0!
        Me.Amount2.Width = 0.55!
        '
        'Amount3
        '
        Me.Amount3.CanShrink = True
        Me.Amount3.Height = 0.19685!
        Me.Amount3.Left = 2.5!
        Me.Amount3.Name = "Amount3"
        Me.Amount3.Style = "font-size: 8pt; text-align: right"
        Me.Amount3.Text = ""
        Me.Amount3.Top = 0!
        Me.Amount3.Width = 0.55!
        '
        'Amount4
        '
        Me.Amount4.CanShrink = True
        Me.Amount4.Height = 0.19685!
        Me.Amount4.Left = 3.05!
        Me.Amount4.Name = "Amount4"
        Me.Amount4.Style = "font-size: 8pt; text-align: right"
        Me.Amount4.Text = ""
        Me.Amount4.Top = 0!
        Me.Amount4.Width = 0.55!
        '
        'Amount5
        '
        Me.Amount5.CanShrink = True
        Me.Amount5.Height = 0.19685!
        Me.Amount5.Left = 3.6!
        Me.Amount5.Name = "Amount5"
        Me.Amount5.Style = "font-size: 8pt; text-align: right"
        Me.Amount5.Text = ""
        Me.Amount5.Top = 0!
        Me.Amount5.Width = 0.55!
        '
        'Amount6
        '
        Me.Amount6.CanShrink = True
        Me.Amount6.Height = 0.19685!
        Me.Amount6.Left = 4.15!
        Me.Amount6.Name = "Amount6"
        Me.Amount6.Style = "font-size: 8pt; text-align: right"
        Me.Amount6.Text = ""
        Me.Amount6.Top = 0!
        Me.Amount6.Width = 0.55!
        '
        'Amount7
        '
        Me.Amount7.CanShrink = True
        Me.Amount7.Height = 0.19685!
        Me.Amount7.Left = 4.7!
        Me.Amount7.Name = "Amount7"
        Me.Amount7.Style = "font-size: 8pt; text-align: right"
        Me.Amount7.Text = ""
        Me.Amount7.Top = 0!
        Me.Amount7.Width = 0.55!
        '
        'Amount8
        '
        Me.Amount8.CanShrink = True
        Me.Amount8.Height = 0.19685!
        Me.Amount8.Left = 5.25!
        Me.Amount8.Name = "Amount8"
        Me.Amount8.Style = "font-size: 8pt; text-align: right"
        Me.Amount8.Text = ""
        Me.Amount8.Top = 0!
        Me.Amount8.Width = 0.55!
        '
        'Amount9
        '
        Me.Amount9.CanShrink = True
        Me.Amount9.Height = 0.19685!
        Me.Amount9.Left = 5.8!
        Me.Amount9.Name = "Amount9"
        Me.Amount9.Style = "font-size: 8pt; text-align: right"
        Me.Amount9.Text = ""
        Me.Amount9.Top = 0!
        Me.Amount9.Width = 0.55!
        '
        'Amount10
        '
        Me.Amount10.CanShrink = True
        Me.Amount10.Height = 0.19685!
        Me.Amount10.Left = 6.35!
        Me.Amount10.Name = "Amount10"
        Me.Amount10.Style = "font-size: 8pt; text-align: right"
        Me.Amount10.Text = ""
        Me.Amount10.Top = 0!
        Me.Amount10.Width = 0.55!
        '
        'Amount11
        '
        Me.Amount11.CanShrink = True
        Me.Amount11.Height = 0.19685!
        Me.Amount11.Left = 6.9!
        Me.Amount11.Name = "Amount11"
        Me.Amount11.Style = "font-size: 8pt; text-align: right"
        Me.Amount11.Text = ""
        Me.Amount11.Top = 0!
        Me.Amount11.Width = 0.55!
        '
        'Amount12
        '
        Me.Amount12.CanShrink = True
        Me.Amount12.Height = 0.19685!
        Me.Amount12.Left = 7.45!
        Me.Amount12.Name = "Amount12"
        Me.Amount12.Style = "font-size: 8pt; text-align: right"
        Me.Amount12.Text = ""
        Me.Amount12.Top = 0!
        Me.Amount12.Width = 0.55!
        '
        'full_year
        '
        Me.full_year.CanShrink = True
        Me.full_year.Height = 0.19685!
        Me.full_year.Left = 8!
        Me.full_year.Name = "full_year"
        Me.full_year.Style = "font-size: 8pt; text-align: right"
        Me.full_year.Text = ""
        Me.full_year.Top = 0!
        Me.full_year.Width = 0.8!
        '
        'Alpha_label
        '
        Me.Alpha_label.CanShrink = True
        Me.Alpha_label.Height = 0.19685!
        Me.Alpha_label.Left = 0!
        Me.Alpha_label.Name = "Alpha_label"
        Me.Alpha_label.Style = "font-size: 8pt"
        Me.Alpha_label.Text = "Alpha label"
        Me.Alpha_label.Top = 0!
        Me.Alpha_label.Width = 1.4!
        Me.Alpha_label.Visible = False
        '
        'Line18
        '
        Me.Line18.Height = 0.2!
        Me.Line18.Left = 0!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0!
        Me.Line18.Width = 0!
        Me.Line18.X1 = 0!
        Me.Line18.X2 = 0!
        Me.Line18.Y1 = 0!
        Me.Line18.Y2 = 0.2!
        '
        'Line19
        '
        Me.Line19.Height = 0.2!
        Me.Line19.Left = 1.4!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 0!
        Me.Line19.Width = 0!
        Me.Line19.X1 = 1.4!
        Me.Line19.X2 = 1.4!
        Me.Line19.Y1 = 0!
        Me.Line19.Y2 = 0.2!
        '
        'Line20
        '
        Me.Line20.Height = 0.2!
        Me.Line20.Left = 1.95!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 0!
        Me.Line20.Width = 0!
        Me.Line20.X1 = 1.95!
        Me.Line20.X2 = 1.95!
        Me.Line20.Y1 = 0!
        Me.Line20.Y2 = 0.2!
        '
        'Line21
        '
        Me.Line21.Height = 0.2!
        Me.Line21.Left = 2.5!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 0!
        Me.Line21.Width = 0!
        Me.Line21.X1 = 2.5!
        Me.Line21.X2 = 2.5!
        Me.Line21.Y1 = 0!
        Me.Line21.Y2 = 0.2!
        '
        'Line22
        '
        Me.Line22.Height = 0.2!
        Me.Line22.Left = 3.05!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 0!
        Me.Line22.Width = 0!
        Me.Line22.X1 = 3.05!
        Me.Line22.X2 = 3.05!
        Me.Line22.Y1 = 0!
        Me.Line22.Y2 = 0.2!
        '
        'Line23
        '
        Me.Line23.Height = 0.2!
        Me.Line23.Left = 3.6!
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 0!
        Me.Line23.Width = 0!
        Me.Line23.X1 = 3.6!
        Me.Line23.X2 = 3.6!
        Me.Line23.Y1 = 0!
        Me.Line23.Y2 = 0.2!
        '
        'Line24
        '
        Me.Line24.Height = 0.2!
        Me.Line24.Left = 4.15!
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 0!
        Me.Line24.Width = 0!
        Me.Line24.X1 = 4.15!
        Me.Line24.X2 = 4.15!
        Me.Line24.Y1 = 0!
        Me.Line24.Y2 = 0.2!
        '
        'Line25
        '
        Me.Line25.Height = 0.2!
        Me.Line25.Left = 4.7!
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 0!
        Me.Line25.Width = 0!
        Me.Line25.X1 = 4.7!
        Me.Line25.X2 = 4.7!
        Me.Line25.Y1 = 0!
        Me.Line25.Y2 = 0.2!
        '
        'Line26
        '
        Me.Line26.Height = 0.2!
        Me.Line26.Left = 5.25!
        Me.Line26.LineWeight = 1.0!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 0!
        Me.Line26.Width = 0!
        Me.Line26.X1 = 5.25!
        Me.Line26.X2 = 5.25!
        Me.Line26.Y1 = 0!
        Me.Line26.Y2 = 0.2!
        '
        'Line27
        '
        Me.Line27.Height = 0.2!
        Me.Line27.Left = 5.8!
        Me.Line27.LineWeight = 1.0!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 0!
        Me.Line27.Width = 0!
        Me.Line27.X1 = 5.8!
        Me.Line27.X2 = 5.8!
        Me.Line27.Y1 = 0!
        Me.Line27.Y2 = 0.2!
        '
        'Line28
        '
        Me.Line28.Height = 0.2!
        Me.Line28.Left = 6.35!
        Me.Line28.LineWeight = 1.0!
        Me.Line28.Name = "Line28"
        Me.Line28.Top = 0!
        Me.Line28.Width = 0!
        Me.Line28.X1 = 6.35!
        Me.Line28.X2 = 6.35!
        Me.Line28.Y1 = 0!
        Me.Line28.Y2 = 0.2!
        '
        'Line29
        '
        Me.Line29.Height = 0.2!
        Me.Line29.Left = 6.9!
        Me.Line29.LineWeight = 1.0!
        Me.Line29.Name = "Line29"
        Me.Line29.Top = 0!
        Me.Line29.Width = 0!
        Me.Line29.X1 = 6.9!
        Me.Line29.X2 = 6.9!
        Me.Line29.Y1 = 0!
        Me.Line29.Y2 = 0.2!
        '
        'Line30
        '
        Me.Line30.Height = 0.2!
        Me.Line30.Left = 7.45!
        Me.Line30.LineWeight = 1.0!
        Me.Line30.Name = "Line30"
        Me.Line30.Top = 0!
        Me.Line30.Width = 0!
        Me.Line30.X1 = 7.45!
        Me.Line30.X2 = 7.45!
        Me.Line30.Y1 = 0!
        Me.Line30.Y2 = 0.2!
        '
        'Line31
        '
        Me.Line31.Height = 0.2!
        Me.Line31.Left = 8!
        Me.Line31.LineWeight = 1.0!
        Me.Line31.Name = "Line31"
        Me.Line31.Top = 0!
        Me.Line31.Width = 0!
        Me.Line31.X1 = 8!
        Me.Line31.X2 = 8!
        Me.Line31.Y1 = 0!
        Me.Line31.Y2 = 0.2!
        '
        'Line34
        '
        Me.Line34.Height = 0.2!
        Me.Line34.Left = 8.8!
        Me.Line34.LineWeight = 1.0!
        Me.Line34.Name = "Line34"
        Me.Line34.Top = 0!
        Me.Line34.Width = 0!
        Me.Line34.X1 = 8.8!
        Me.Line34.X2 = 8.8!
        Me.Line34.Y1 = 0!
        Me.Line34.Y2 = 0.2!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.finance_total, Me.attendance_total, Me.fin_t1, Me.att_t1, Me.fin_t2, Me.att_t2, Me.fin_t3, Me.att_t3, Me.fin_t4, Me.att_t4, Me.fin_t5, Me.att_t5, Me.fin_t6, Me.att_t6, Me.fin_t7, Me.att_t7, Me.fin_t8, Me.att_t8, Me.fin_t9, Me.att_t9, Me.fin_t10, Me.att_t10, Me.fin_t11, Me.att_t11, Me.fin_t12, Me.att_t12, Me.Line32, Me.Line33, Me.Line35, Me.Line36, Me.Line37, Me.Line38, Me.Line39, Me.Line40, Me.Line41, Me.Line42, Me.Line43, Me.Line44, Me.Line45, Me.Line46, Me.Line47, Me.Line48, Me.PageBreak1, Me.ChartControl1, Me.ChartControl2, Me.ChartControl3, Me.ChartControl4, Me.ChartControl5, Me.ChartControl6, Me.ChartControl7, Me.ChartControl8, Me.ChartControl9, Me.ChartControl10, Me.ChartControl11, Me.ChartControl12})
        Me.ReportFooter1.Height = 19.1!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'finance_total
        '
        Me.finance_total.CanShrink = True
        Me.finance_total.Height = 0.19685!
        Me.finance_total.Left = 0.04!
        Me.finance_total.Name = "finance_total"
        Me.finance_total.Style = "font-size: 8pt; font-weight: bold"
        Me.finance_total.Text = "Finance Total"
        Me.finance_total.Top = 0.05!
        Me.finance_total.Width = 1.32!
        Me.finance_total.Visible = False
        '
        'attendance_total
        '
        Me.attendance_total.CanShrink = True
        Me.attendance_total.Height = 0.19685!
        Me.attendance_total.Left = 0.04!
        Me.attendance_total.Name = "attendance_total"
        Me.attendance_total.Style = "font-size: 8pt; font-weight: bold"
        Me.attendance_total.Text = "Attendance Total"
        Me.attendance_total.Top = 0.25!
        Me.attendance_total.Width = 1.32!
        Me.attendance_total.Visible = False
        '
        'fin_t1
        '
        Me.fin_t1.CanShrink = True
        Me.fin_t1.Height = 0.19685!
        Me.fin_t1.Left = 1.4!
        Me.fin_t1.Name = "fin_t1"
        Me.fin_t1.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t1.Text = ""
        Me.fin_t1.Top = 0.05!
        Me.fin_t1.Width = 0.55!
        '
        'att_t1
        '
        Me.att_t1.CanShrink = True
        Me.att_t1.Height = 0.19685!
        Me.att_t1.Left = 1.4!
        Me.att_t1.Name = "att_t1"
        Me.att_t1.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t1.Text = ""
        Me.att_t1.Top = 0.25!
        Me.att_t1.Width = 0.55!
        '
        'fin_t2
        '
        Me.fin_t2.CanShrink = True
        Me.fin_t2.Height = 0.19685!
        Me.fin_t2.Left = 1.95!
        Me.fin_t2.Name = "fin_t2"
        Me.fin_t2.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t2.Text = ""
        Me.fin_t2.Top = 0.05!
        Me.fin_t2.Width = 0.55!
        '
        'att_t2
        '
        Me.att_t2.CanShrink = True
        Me.att_t2.Height = 0.19685!
        Me.att_t2.Left = 1.95!
        Me.att_t2.Name = "att_t2"
        Me.att_t2.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t2.Text = ""
        Me.att_t2.Top = 0.25!
        Me.att_t2.Width = 0.55!
        '
        'fin_t3
        '
        Me.fin_t3.CanShrink = True
        Me.fin_t3.Height = 0.19685!
        Me.fin_t3.Left = 2.5!
        Me.fin_t3.Name = "fin_t3"
        Me.fin_t3.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t3.Text = ""
        Me.fin_t3.Top = 0.05!
        Me.fin_t3.Width = 0.55!
        '
        'att_t3
        '
        Me.att_t3.CanShrink = True
        Me.att_t3.Height = 0.19685!
        Me.att_t3.Left = 2.5!
        Me.att_t3.Name = "att_t3"
        Me.att_t3.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t3.Text = ""
        Me.att_t3.Top = 0.25!
        Me.att_t3.Width = 0.55!
        '
        'fin_t4
        '
        Me.fin_t4.CanShrink = True
        Me.fin_t4.Height = 0.19685!
        Me.fin_t4.Left = 3.05!
        Me.fin_t4.Name = "fin_t4"
        Me.fin_t4.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t4.Text = ""
        Me.fin_t4.Top = 0.05!
        Me.fin_t4.Width = 0.55!
        '
        'att_t4
        '
        Me.att_t4.CanShrink = True
        Me.att_t4.Height = 0.19685!
        Me.att_t4.Left = 3.05!
        Me.att_t4.Name = "att_t4"
        Me.att_t4.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t4.Text = ""
        Me.att_t4.Top = 0.25!
        Me.att_t4.Width = 0.55!
        '
        'fin_t5
        '
        Me.fin_t5.CanShrink = True
        Me.fin_t5.Height = 0.19685!
        Me.fin_t5.Left = 3.6!
        Me.fin_t5.Name = "fin_t5"
        Me.fin_t5.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t5.Text = ""
        Me.fin_t5.Top = 0.05!
        Me.fin_t5.Width = 0.55!
        '
        'att_t5
        '
        Me.att_t5.CanShrink = True
        Me.att_t5.Height = 0.19685!
        Me.att_t5.Left = 3.6!
        Me.att_t5.Name = "att_t5"
        Me.att_t5.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t5.Text = ""
        Me.att_t5.Top = 0.25!
        Me.att_t5.Width = 0.55!
        '
        'fin_t6
        '
        Me.fin_t6.CanShrink = True
        Me.fin_t6.Height = 0.19685!
        Me.fin_t6.Left = 4.15!
        Me.fin_t6.Name = "fin_t6"
        Me.fin_t6.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t6.Text = ""
        Me.fin_t6.Top = 0.05!
        Me.fin_t6.Width = 0.55!
        '
        'att_t6
        '
        Me.att_t6.CanShrink = True
        Me.att_t6.Height = 0.19685!
        Me.att_t6.Left = 4.15!
        Me.att_t6.Name = "att_t6"
        Me.att_t6.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t6.Text = ""
        Me.att_t6.Top = 0.25!
        Me.att_t6.Width = 0.55!
        '
        'fin_t7
        '
        Me.fin_t7.CanShrink = True
        Me.fin_t7.Height = 0.19685!
        Me.fin_t7.Left = 4.7!
        Me.fin_t7.Name = "fin_t7"
        Me.fin_t7.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t7.Text = ""
        Me.fin_t7.Top = 0.05!
        Me.fin_t7.Width = 0.55!
        '
        'att_t7
        '
        Me.att_t7.CanShrink = True
        Me.att_t7.Height = 0.19685!
        Me.att_t7.Left = 4.7!
        Me.att_t7.Name = "att_t7"
        Me.att_t7.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t7.Text = ""
        Me.att_t7.Top = 0.25!
        Me.att_t7.Width = 0.55!
        '
        'fin_t8
        '
        Me.fin_t8.CanShrink = True
        Me.fin_t8.Height = 0.19685!
        Me.fin_t8.Left = 5.25!
        Me.fin_t8.Name = "fin_t8"
        Me.fin_t8.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t8.Text = ""
        Me.fin_t8.Top = 0.05!
        Me.fin_t8.Width = 0.55!
        '
        'att_t8
        '
        Me.att_t8.CanShrink = True
        Me.att_t8.Height = 0.19685!
        Me.att_t8.Left = 5.25!
        Me.att_t8.Name = "att_t8"
        Me.att_t8.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t8.Text = ""
        Me.att_t8.Top = 0.25!
        Me.att_t8.Width = 0.55!
        '
        'fin_t9
        '
        Me.fin_t9.CanShrink = True
        Me.fin_t9.Height = 0.19685!
        Me.fin_t9.Left = 5.8!
        Me.fin_t9.Name = "fin_t9"
        Me.fin_t9.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t9.Text = ""
        Me.fin_t9.Top = 0.05!
        Me.fin_t9.Width = 0.55!
        '
        'att_t9
        '
        Me.att_t9.CanShrink = True
        Me.att_t9.Height = 0.19685!
        Me.att_t9.Left = 5.8!
        Me.att_t9.Name = "att_t9"
        Me.att_t9.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t9.Text = ""
        Me.att_t9.Top = 0.25!
        Me.att_t9.Width = 0.55!
        '
        'fin_t10
        '
        Me.fin_t10.CanShrink = True
        Me.fin_t10.Height = 0.19685!
        Me.fin_t10.Left = 6.35!
        Me.fin_t10.Name = "fin_t10"
        Me.fin_t10.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t10.Text = ""
        Me.fin_t10.Top = 0.05!
        Me.fin_t10.Width = 0.55!
        '
        'att_t10
        '
        Me.att_t10.CanShrink = True
        Me.att_t10.Height = 0.19685!
        Me.att_t10.Left = 6.35!
        Me.att_t10.Name = "att_t10"
        Me.att_t10.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t10.Text = ""
        Me.att_t10.Top = 0.25!
        Me.att_t10.Width = 0.55!
        '
        'fin_t11
        '
        Me.fin_t11.CanShrink = True
        Me.fin_t11.Height = 0.19685!
        Me.fin_t11.Left = 6.9!
        Me.fin_t11.Name = "fin_t11"
        Me.fin_t11.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t11.Text = ""
        Me.fin_t11.Top = 0.05!
        Me.fin_t11.Width = 0.55!
        '
        'att_t11
        '
        Me.att_t11.CanShrink = True
        Me.att_t11.Height = 0.19685!
        Me.att_t11.Left = 6.9!
        Me.att_t11.Name = "att_t11"
        Me.att_t11.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t11.Text = ""
        Me.att_t11.Top = 0.25!
        Me.att_t11.Width = 0.55!
        '
        'fin_t12
        '
        Me.fin_t12.CanShrink = True
        Me.fin_t12.Height = 0.19685!
        Me.fin_t12.Left = 7.45!
        Me.fin_t12.Name = "fin_t12"
        Me.fin_t12.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.fin_t12.Text = ""
        Me.fin_t12.Top = 0.05!
        Me.fin_t12.Width = 0.55!
        '
        'att_t12
        '
        Me.att_t12.CanShrink = True
        Me.att_t12.Height = 0.19685!
        Me.att_t12.Left = 7.45!
        Me.att_t12.Name = "att_t12"
        Me.att_t12.Style = "font-size: 8pt; font-weight: bold; text-align: right"
        Me.att_t12.Text = ""
        Me.att_t12.Top = 0.25!
        Me.att_t12.Width = 0.55!
        '
        'Line32
        '
        Me.Line32.Height = 0.45!
        Me.Line32.Left = 0!
        Me.Line32.LineWeight = 1.0!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 0!
        Me.Line32.Width = 0!
        Me.Line32.X1 = 0!
        Me.Line32.X2 = 0!
        Me.Line32.Y1 = 0!
        Me.Line32.Y2 = 0.45!
        '
        'Line33
        '
        Me.Line33.Height = 0.45!
        Me.Line33.Left = 1.4!
        Me.Line33.LineWeight = 1.0!
        Me.Line33.Name = "Line33"
        Me.Line33.Top = 0!
        Me.Line33.Width = 0!
        Me.Line33.X1 = 1.4!
        Me.Line33.X2 = 1.4!
        Me.Line33.Y1 = 0!
        Me.Line33.Y2 = 0.45!
        '
        'Line35
        '
        Me.Line35.Height = 0.45!
        Me.Line35.Left = 1.95!
        Me.Line35.LineWeight = 1.0!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 0!
        Me.Line35.Width = 0!
        Me.Line35.X1 = 1.95!
        Me.Line35.X2 = 1.95!
        Me.Line35.Y1 = 0!
        Me.Line35.Y2 = 0.45!
        '
        'Line36
        '
        Me.Line36.Height = 0.45!
        Me.Line36.Left = 2.5!
        Me.Line36.LineWeight = 1.0!
        Me.Line36.Name = "Line36"
        Me.Line36.Top = 0!
        Me.Line36.Width = 0!
        Me.Line36.X1 = 2.5!
        Me.Line36.X2 = 2.5!
        Me.Line36.Y1 = 0!
        Me.Line36.Y2 = 0.45!
        '
        'Line37
        '
        Me.Line37.Height = 0.45!
        Me.Line37.Left = 3.05!
        Me.Line37.LineWeight = 1.0!
        Me.Line37.Name = "Line37"
        Me.Line37.Top = 0!
        Me.Line37.Width = 0!
        Me.Line37.X1 = 3.05!
        Me.Line37.X2 = 3.05!
        Me.Line37.Y1 = 0!
        Me.Line37.Y2 = 0.45!
        '
        'Line38
        '
        Me.Line38.Height = 0.45!
        Me.Line38.Left = 3.6!
        Me.Line38.LineWeight = 1.0!
        Me.Line38.Name = "Line38"
        Me.Line38.Top = 0!
        Me.Line38.Width = 0!
        Me.Line38.X1 = 3.6!
        Me.Line38.X2 = 3.6!
        Me.Line38.Y1 = 0!
        Me.Line38.Y2 = 0.45!
        '
        'Line39
        '
        Me.Line39.Height = 0.45!
        Me.Line39.Left = 4.15!
        Me.Line39.LineWeight = 1.0!
        Me.Line39.Name = "Line39"
        Me.Line39.Top = 0!
        Me.Line39.Width = 0!
        Me.Line39.X1 = 4.15!
        Me.Line39.X2 = 4.15!
        Me.Line39.Y1 = 0!
        Me.Line39.Y2 = 0.45!
        '
        'Line40
        '
        Me.Line40.Height = 0.45!
        Me.Line40.Left = 4.7!
        Me.Line40.LineWeight = 1.0!
        Me.Line40.Name = "Line40"
        Me.Line40.Top = 0!
        Me.Line40.Width = 0!
        Me.Line40.X1 = 4.7!
        Me.Line40.X2 = 4.7!
        Me.Line40.Y1 = 0!
        Me.Line40.Y2 = 0.45!
        '
        'Line41
        '
        Me.Line41.Height = 0.45!
        Me.Line41.Left = 5.25!
        Me.Line41.LineWeight = 1.0!
        Me.Line41.Name = "Line41"
        Me.Line41.Top = 0!
        Me.Line41.Width = 0!
        Me.Line41.X1 = 5.25!
        Me.Line41.X2 = 5.25!
        Me.Line41.Y1 = 0!
        Me.Line41.Y2 = 0.45!
        '
        'Line42
        '
        Me.Line42.Height = 0.45!
        Me.Line42.Left = 5.8!
        Me.Line42.LineWeight = 1.0!
        Me.Line42.Name = "Line42"
        Me.Line42.Top = 0!
        Me.Line42.Width = 0!
        Me.Line42.X1 = 5.8!
        Me.Line42.X2 = 5.8!
        Me.Line42.Y1 = 0!
        Me.Line42.Y2 = 0.45!
        '
        'Line43
        '
        Me.Line43.Height = 0.45!
        Me.Line43.Left = 6.35!
        Me.Line43.LineWeight = 1.0!
        Me.Line43.Name = "Line43"
        Me.Line43.Top = 0!
        Me.Line43.Width = 0!
        Me.Line43.X1 = 6.35!
        Me.Line43.X2 = 6.35!
        Me.Line43.Y1 = 0!
        Me.Line43.Y2 = 0.45!
        '
        'Line44
        '
        Me.Line44.Height = 0.45!
        Me.Line44.Left = 6.9!
        Me.Line44.LineWeight = 1.0!
        Me.Line44.Name = "Line44"
        Me.Line44.Top = 0!
        Me.Line44.Width = 0!
        Me.Line44.X1 = 6.9!
        Me.Line44.X2 = 6.9!
        Me.Line44.Y1 = 0!
        Me.Line44.Y2 = 0.45!
        '
        'Line45
        '
        Me.Line45.Height = 0.45!
        Me.Line45.Left = 7.45!
        Me.Line45.LineWeight = 1.0!
        Me.Line45.Name = "Line45"
        Me.Line45.Top = 0!
        Me.Line45.Width = 0!
        Me.Line45.X1 = 7.45!
        Me.Line45.X2 = 7.45!
        Me.Line45.Y1 = 0!
        Me.Line45.Y2 = 0.45!
        '
        'Line46
        '
        Me.Line46.Height = 0.45!
        Me.Line46.Left = 8!
        Me.Line46.LineWeight = 1.0!
        Me.Line46.Name = "Line46"
        Me.Line46.Top = 0!
        Me.Line46.Width = 0!
        Me.Line46.X1 = 8!
        Me.Line46.X2 = 8!
        Me.Line46.Y1 = 0!
        Me.Line46.Y2 = 0.45!
        '
        'Line47
        '
        Me.Line47.Height = 0.45!
        Me.Line47.Left = 8.8!
        Me.Line47.LineWeight = 1.0!
        Me.Line47.Name = "Line47"
        Me.Line47.Top = 0!
        Me.Line47.Width = 0!
        Me.Line47.X1 = 8.8!
        Me.Line47.X2 = 8.8!
        Me.Line47.Y1 = 0!
        Me.Line47.Y2 = 0.45!
        '
        'Line48
        '
        Me.Line48.Height = 0!
        Me.Line48.Left = 0!
        Me.Line48.LineWeight = 1.0!
        Me.Line48.Name = "Line48"
        Me.Line48.Top = 0.45!
        Me.Line48.Width = 8.82!
        Me.Line48.X1 = 0!
        Me.Line48.X2 = 8.82!
        Me.Line48.Y1 = 0.45!
        Me.Line48.Y2 = 0.45!
        '
        'PageBreak1
        '
        Me.PageBreak1.Height = 0.01!
        Me.PageBreak1.Left = 0!
        Me.PageBreak1.Name = "PageBreak1"
        Me.PageBreak1.Size = New System.Drawing.SizeF(8.82!, 0.01!)
        Me.PageBreak1.Top = 0.5!
        Me.PageBreak1.Width = 8.82!
        '
        'ChartControl1
        '
        Me.ChartControl1.AutoRefresh = True
        CType(_XAxis1, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis1, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis1, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea1.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis1, _YAxis1})
        CType(_defaultArea1, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea1.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl1.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea1})
        Me.ChartControl1.Height = 3!
        Me.ChartControl1.Left = 0!
        Me.ChartControl1.Name = "ChartControl1"
        _series1.AxisX = _XAxis1
        _series1.AxisY = _YAxis1
        _series1.ChartArea = _defaultArea1
        _series1.Name = "Series1"
        _series1.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl1.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series1})
        Me.ChartControl1.Top = 0.55!
        Me.ChartControl1.Visible = False
        Me.ChartControl1.Width = 4.36!
        '
        'ChartControl2
        '
        Me.ChartControl2.AutoRefresh = True
        CType(_XAxis2, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis2, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis2, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea2.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis2, _YAxis2})
        CType(_defaultArea2, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea2.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl2.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea2})
        Me.ChartControl2.Height = 3!
        Me.ChartControl2.Left = 4.41!
        Me.ChartControl2.Name = "ChartControl2"
        _series2.AxisX = _XAxis2
        _series2.AxisY = _YAxis2
        _series2.ChartArea = _defaultArea2
        _series2.Name = "Series1"
        _series2.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl2.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series2})
        Me.ChartControl2.Top = 0.55!
        Me.ChartControl2.Visible = False
        Me.ChartControl2.Width = 4.36!
        '
        'ChartControl3
        '
        Me.ChartControl3.AutoRefresh = True
        CType(_XAxis3, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis3, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis3, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea3.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis3, _YAxis3})
        CType(_defaultArea3, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea3.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl3.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea3})
        Me.ChartControl3.Height = 3!
        Me.ChartControl3.Left = 0!
        Me.ChartControl3.Name = "ChartControl3"
        _series3.AxisX = _XAxis3
        _series3.AxisY = _YAxis3
        _series3.ChartArea = _defaultArea3
        _series3.Name = "Series1"
        _series3.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl3.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series3})
        Me.ChartControl3.Top = 3.65!
        Me.ChartControl3.Visible = False
        Me.ChartControl3.Width = 4.36!
        '
        'ChartControl4
        '
        Me.ChartControl4.AutoRefresh = True
        CType(_XAxis4, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis4, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis4, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea4.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis4, _YAxis4})
        CType(_defaultArea4, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea4.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl4.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea4})
        Me.ChartControl4.Height = 3!
        Me.ChartControl4.Left = 4.41!
        Me.ChartControl4.Name = "ChartControl4"
        _series4.AxisX = _XAxis4
        _series4.AxisY = _YAxis4
        _series4.ChartArea = _defaultArea4
        _series4.Name = "Series1"
        _series4.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl4.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series4})
        Me.ChartControl4.Top = 3.65!
        Me.ChartControl4.Visible = False
        Me.ChartControl4.Width = 4.36!
        '
        'ChartControl5
        '
        Me.ChartControl5.AutoRefresh = True
        CType(_XAxis5, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis5, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis5, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea5.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis5, _YAxis5})
        CType(_defaultArea5, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea5.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl5.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea5})
        Me.ChartControl5.Height = 3!
        Me.ChartControl5.Left = 0!
        Me.ChartControl5.Name = "ChartControl5"
        _series5.AxisX = _XAxis5
        _series5.AxisY = _YAxis5
        _series5.ChartArea = _defaultArea5
        _series5.Name = "Series1"
        _series5.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl5.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series5})
        Me.ChartControl5.Top = 6.75!
        Me.ChartControl5.Visible = False
        Me.ChartControl5.Width = 4.36!
        '
        'ChartControl6
        '
        Me.ChartControl6.AutoRefresh = True
        CType(_XAxis6, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis6, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis6, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea6.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis6, _YAxis6})
        CType(_defaultArea6, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea6.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl6.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea6})
        Me.ChartControl6.Height = 3!
        Me.ChartControl6.Left = 4.41!
        Me.ChartControl6.Name = "ChartControl6"
        _series6.AxisX = _XAxis6
        _series6.AxisY = _YAxis6
        _series6.ChartArea = _defaultArea6
        _series6.Name = "Series1"
        _series6.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl6.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series6})
        Me.ChartControl6.Top = 6.75!
        Me.ChartControl6.Visible = False
        Me.ChartControl6.Width = 4.36!
        '
        'ChartControl7
        '
        Me.ChartControl7.AutoRefresh = True
        CType(_XAxis7, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis7, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis7, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea7.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis7, _YAxis7})
        CType(_defaultArea7, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea7.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl7.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea7})
        Me.ChartControl7.Height = 3!
        Me.ChartControl7.Left = 0!
        Me.ChartControl7.Name = "ChartControl7"
        _series7.AxisX = _XAxis7
        _series7.AxisY = _YAxis7
        _series7.ChartArea = _defaultArea7
        _series7.Name = "Series1"
        _series7.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl7.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series7})
        Me.ChartControl7.Top = 9.85!
        Me.ChartControl7.Visible = False
        Me.ChartControl7.Width = 4.36!
        '
        'ChartControl8
        '
        Me.ChartControl8.AutoRefresh = True
        CType(_XAxis8, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis8, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis8, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea8.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis8, _YAxis8})
        CType(_defaultArea8, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea8.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl8.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea8})
        Me.ChartControl8.Height = 3!
        Me.ChartControl8.Left = 4.41!
        Me.ChartControl8.Name = "ChartControl8"
        _series8.AxisX = _XAxis8
        _series8.AxisY = _YAxis8
        _series8.ChartArea = _defaultArea8
        _series8.Name = "Series1"
        _series8.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl8.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series8})
        Me.ChartControl8.Top = 9.85!
        Me.ChartControl8.Visible = False
        Me.ChartControl8.Width = 4.36!
        '
        'ChartControl9
        '
        Me.ChartControl9.AutoRefresh = True
        CType(_XAxis9, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis9, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis9, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea9.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis9, _YAxis9})
        CType(_defaultArea9, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea9.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl9.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea9})
        Me.ChartControl9.Height = 3!
        Me.ChartControl9.Left = 0!
        Me.ChartControl9.Name = "ChartControl9"
        _series9.AxisX = _XAxis9
        _series9.AxisY = _YAxis9
        _series9.ChartArea = _defaultArea9
        _series9.Name = "Series1"
        _series9.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl9.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series9})
        Me.ChartControl9.Top = 12.95!
        Me.ChartControl9.Visible = False
        Me.ChartControl9.Width = 4.36!
        '
        'ChartControl10
        '
        Me.ChartControl10.AutoRefresh = True
        CType(_XAxis10, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis10, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis10, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea10.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis10, _YAxis10})
        CType(_defaultArea10, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea10.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl10.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea10})
        Me.ChartControl10.Height = 3!
        Me.ChartControl10.Left = 4.41!
        Me.ChartControl10.Name = "ChartControl10"
        _series10.AxisX = _XAxis10
        _series10.AxisY = _YAxis10
        _series10.ChartArea = _defaultArea10
        _series10.Name = "Series1"
        _series10.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl10.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series10})
        Me.ChartControl10.Top = 12.95!
        Me.ChartControl10.Visible = False
        Me.ChartControl10.Width = 4.36!
        '
        'ChartControl11
        '
        Me.ChartControl11.AutoRefresh = True
        CType(_XAxis11, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis11, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis11, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea11.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis11, _YAxis11})
        CType(_defaultArea11, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea11.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl11.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea11})
        Me.ChartControl11.Height = 3!
        Me.ChartControl11.Left = 0!
        Me.ChartControl11.Name = "ChartControl11"
        _series11.AxisX = _XAxis11
        _series11.AxisY = _YAxis11
        _series11.ChartArea = _defaultArea11
        _series11.Name = "Series1"
        _series11.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl11.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series11})
        Me.ChartControl11.Top = 16.05!
        Me.ChartControl11.Visible = False
        Me.ChartControl11.Width = 4.36!
        '
        'ChartControl12
        '
        Me.ChartControl12.AutoRefresh = True
        CType(_XAxis12, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis12, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_YAxis12, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        _defaultArea12.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis12, _YAxis12})
        CType(_defaultArea12, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea12.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl12.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea12})
        Me.ChartControl12.Height = 3!
        Me.ChartControl12.Left = 4.41!
        Me.ChartControl12.Name = "ChartControl12"
        _series12.AxisX = _XAxis12
        _series12.AxisY = _YAxis12
        _series12.ChartArea = _defaultArea12
        _series12.Name = "Series1"
        _series12.Type = GrapeCity.ActiveReports.Chart.ChartType.Bar2D
        Me.ChartControl12.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series12})
        Me.ChartControl12.Top = 16.05!
        Me.ChartControl12.Visible = False
        Me.ChartControl12.Width = 4.36!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.6!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.19685!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 8.22!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.04!
        Me.Page_Number.Width = 0.58!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 8.82!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 8.82!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 1.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.04!
        Me.thick_line.Width = 8.82!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 8.82!
        Me.thick_line.Y1 = 0.04!
        Me.thick_line.Y2 = 0.04!
        Me.thick_line.LineWeight = 3.0!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.19685!
        Me.Footer_vision.Left = 0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07!
        Me.Footer_vision.Width = 8.12!
        '
        'Weekly_Monthly_Variance_Analysis
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.82!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Table_Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group_t, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amount12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.full_year, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.finance_total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.attendance_total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fin_t12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.att_t12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
