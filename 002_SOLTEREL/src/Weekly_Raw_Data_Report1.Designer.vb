<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Weekly_Raw_Data_Report1
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Required method for ActiveReport designer support; do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Weekly_Raw_Data_Report1))
        Dim _defaultArea As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim _XAxis As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YSecondaryAxis As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _YAxis As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _XSecondaryAxis As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _ZAxis As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim _defaultLegend As GrapeCity.ActiveReports.Chart.Legend = New GrapeCity.ActiveReports.Chart.Legend()
        Dim _LegendFooter As GrapeCity.ActiveReports.Chart.Title = New GrapeCity.ActiveReports.Chart.Title()
        Dim _LegendHeader As GrapeCity.ActiveReports.Chart.Title = New GrapeCity.ActiveReports.Chart.Title()
        Dim _series As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group1_i = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group2_i = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group3_i = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group4_i = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.date_i = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group5_i = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group6_i = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Table_Details = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ChartControl1 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.finished1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.finished2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.finished3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.finished4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.finished5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.finished6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.highest1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.highest2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.highest3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.highest4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.highest5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.highest6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lowest1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lowest2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lowest3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lowest4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lowest5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lowest6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Month1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.group1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.group6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group1_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group2_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group3_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group4_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group5_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group6_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Table_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.finished1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.finished2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.finished3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.finished4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.finished5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.finished6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.highest1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.highest2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.highest3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.highest4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.highest5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.highest6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lowest1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lowest2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lowest3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lowest4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lowest5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lowest6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Month1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.group6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.group1_i, Me.group2_i, Me.group3_i, Me.group4_i, Me.date_i, Me.group5_i, Me.group6_i})
        Me.Detail1.Height = 0.4934384!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.1968504!
        Me.Alpha_Label.Left = 0.1574803!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "Alpha label"
        Me.Alpha_Label.Top = 0.6299213!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 7.283465!
        '
        'group1_i
        '
        Me.group1_i.Height = 0.1968504!
        Me.group1_i.Left = 0.9740158!
        Me.group1_i.Name = "group1_i"
        Me.group1_i.Style = "text-align: right"
        Me.group1_i.Text = Nothing
        Me.group1_i.Top = 0.0!
        Me.group1_i.Width = 1.091339!
        '
        'group2_i
        '
        Me.group2_i.Height = 0.1968504!
        Me.group2_i.Left = 2.108662!
        Me.group2_i.Name = "group2_i"
        Me.group2_i.Style = "text-align: right"
        Me.group2_i.Text = Nothing
        Me.group2_i.Top = 0.0!
        Me.group2_i.Width = 1.091339!
        '
        'group3_i
        '
        Me.group3_i.Height = 0.1968504!
        Me.group3_i.Left = 3.23937!
        Me.group3_i.Name = "group3_i"
        Me.group3_i.Style = "text-align: right"
        Me.group3_i.Text = Nothing
        Me.group3_i.Top = 0.0!
        Me.group3_i.Width = 1.091339!
        '
        'group4_i
        '
        Me.group4_i.Height = 0.1968504!
        Me.group4_i.Left = 4.381103!
        Me.group4_i.Name = "group4_i"
        Me.group4_i.Style = "text-align: right"
        Me.group4_i.Text = Nothing
        Me.group4_i.Top = 0.0!
        Me.group4_i.Width = 1.091339!
        '
        'date_i
        '
        Me.date_i.Height = 0.1968504!
        Me.date_i.Left = 0.0!
        Me.date_i.Name = "date_i"
        Me.date_i.Text = Nothing
        Me.date_i.Top = 0.0!
        Me.date_i.Width = 0.9448819!
        '
        'group5_i
        '
        Me.group5_i.Height = 0.1968504!
        Me.group5_i.Left = 5.522835!
        Me.group5_i.Name = "group5_i"
        Me.group5_i.Style = "text-align: right"
        Me.group5_i.Text = Nothing
        Me.group5_i.Top = 0.0!
        Me.group5_i.Width = 1.091338!
        '
        'group6_i
        '
        Me.group6_i.Height = 0.1968504!
        Me.group6_i.Left = 6.664567!
        Me.group6_i.Name = "group6_i"
        Me.group6_i.Style = "text-align: right"
        Me.group6_i.Text = Nothing
        Me.group6_i.Top = 0.0!
        Me.group6_i.Width = 1.091338!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Table_Details})
        Me.ReportHeader1.Height = 1.25!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0.0!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 6.141733!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Weekly Statistics Raw Data"
        Me.Report_Name.Top = 0.0!
        Me.Report_Name.Width = 6.141733!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.181103!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0.0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0.0!
        Me.Header_line.Left = 0.0!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.5511811!
        Me.Header_line.Width = 7.755906!
        Me.Header_line.X1 = 0.0!
        Me.Header_line.X2 = 7.755906!
        Me.Header_line.Y1 = 0.5511811!
        Me.Header_line.Y2 = 0.5511811!
        '
        'Table_Details
        '
        Me.Table_Details.Height = 0.1666667!
        Me.Table_Details.Left = 0.0!
        Me.Table_Details.Name = "Table_Details"
        Me.Table_Details.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Table_Details.Text = Nothing
        Me.Table_Details.Top = 0.6196851!
        Me.Table_Details.Width = 6.9375!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label4, Me.Line2, Me.ChartControl1, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.finished1, Me.finished2, Me.finished3, Me.finished4, Me.finished5, Me.finished6, Me.average1, Me.average2, Me.average3, Me.average4, Me.average5, Me.average6, Me.highest1, Me.highest2, Me.highest3, Me.highest4, Me.highest5, Me.highest6, Me.lowest1, Me.lowest2, Me.lowest3, Me.lowest4, Me.lowest5, Me.lowest6})
        Me.ReportFooter1.Height = 5.708662!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Label4
        '
        Me.Label4.Height = 0.3543307!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.03937008!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = "Averages are calculated by adding the total amounts together and dividing them by" &
    " the total amount of non-zero records. Lowest values are determined by the lowe" &
    "st non zero amount found."
        Me.Label4.Top = 1.141732!
        Me.Label4.Width = 7.6875!
        '
        'Line2
        '
        Me.Line2.Height = 2.086163E-07!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0!
        Me.Line2.Width = 7.755903!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 7.755903!
        Me.Line2.Y1 = 0.0!
        Me.Line2.Y2 = 2.086163E-07!
        '
        'ChartControl1
        '
        Me.ChartControl1.AutoRefresh = True
        Me.ChartControl1.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Color.White, System.Drawing.Color.SteelBlue)
        CType(_defaultArea, GrapeCity.ActiveReports.Chart.DrawCustomizableItem).AntiAliasMode = GrapeCity.ActiveReports.Chart.Graphics.AntiAliasMode.Strong
        CType(_XAxis, GrapeCity.ActiveReports.Chart.AxisBase).AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        CType(_XAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_XAxis, GrapeCity.ActiveReports.Chart.AxisBase).MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 1.0R, 0.0!, False)
        CType(_XAxis, GrapeCity.ActiveReports.Chart.AxisBase).MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        CType(_XAxis, GrapeCity.ActiveReports.Chart.AxisBase).SmartLabels = False
        CType(_XAxis, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis X"
        CType(_XAxis, GrapeCity.ActiveReports.Chart.AxisBase).TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelsGap = 0
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelsVisible = False
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).Position = 0.0R
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).TickOffset = 0.0R
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_YSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).Visible = False
        CType(_YAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_YAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelsVisible = False
        CType(_YAxis, GrapeCity.ActiveReports.Chart.AxisBase).MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        CType(_YAxis, GrapeCity.ActiveReports.Chart.AxisBase).MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        CType(_YAxis, GrapeCity.ActiveReports.Chart.AxisBase).Position = 0.0R
        CType(_YAxis, GrapeCity.ActiveReports.Chart.AxisBase).Title = "Axis Y"
        CType(_YAxis, GrapeCity.ActiveReports.Chart.AxisBase).TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!), -90.0!)
        CType(_XSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_XSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelsVisible = False
        CType(_XSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        CType(_XSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        CType(_XSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        CType(_XSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_XSecondaryAxis, GrapeCity.ActiveReports.Chart.AxisBase).Visible = False
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelsGap = 0
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).LabelsVisible = False
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).Position = 0.0R
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).TickOffset = 0.0R
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_ZAxis, GrapeCity.ActiveReports.Chart.AxisBase).Visible = False
        _defaultArea.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {_XAxis, _YSecondaryAxis, _YAxis, _XSecondaryAxis, _ZAxis})
        _defaultArea.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(GrapeCity.ActiveReports.Chart.Graphics.BackdropStyle.Transparent, System.Drawing.Color.White, System.Drawing.Color.White, GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Drawing2D.HatchStyle.DottedGrid, Nothing, GrapeCity.ActiveReports.Chart.Graphics.PicturePutStyle.Stretched)
        _defaultArea.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        _defaultArea.Light = New GrapeCity.ActiveReports.Chart.Light(New GrapeCity.ActiveReports.Chart.Graphics.Point3d(10.0!, 40.0!, 20.0!), GrapeCity.ActiveReports.Chart.LightType.InfiniteDirectional, 0.3!)
        CType(_defaultArea, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultArea"
        _defaultArea.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl1.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {_defaultArea})
        Me.ChartControl1.ChartBorder = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        Me.ChartControl1.Height = 4.015748!
        Me.ChartControl1.Left = 0.03937008!
        _defaultLegend.Alignment = GrapeCity.ActiveReports.Chart.Alignment.Center
        _defaultLegend.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(System.Drawing.Color.White, CType(128, Byte))
        _defaultLegend.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(), 0, System.Drawing.Color.Black)
        _defaultLegend.DockArea = _defaultArea
        _LegendFooter.Backdrop = New GrapeCity.ActiveReports.Chart.Graphics.Backdrop(GrapeCity.ActiveReports.Chart.Graphics.BackdropStyle.Transparent, System.Drawing.Color.White, System.Drawing.Color.White, GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Drawing2D.HatchStyle.DottedGrid, Nothing, GrapeCity.ActiveReports.Chart.Graphics.PicturePutStyle.Stretched)
        _LegendFooter.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        _LegendFooter.DockArea = Nothing
        _LegendFooter.Font = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        _LegendFooter.Name = ""
        _LegendFooter.Text = ""
        _defaultLegend.Footer = _LegendFooter
        _defaultLegend.GridLayout = New GrapeCity.ActiveReports.Chart.GridLayout(1, 5)
        _LegendHeader.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.White, 2), 0, System.Drawing.Color.Black)
        _LegendHeader.DockArea = Nothing
        _LegendHeader.Font = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        _LegendHeader.Name = ""
        _LegendHeader.Text = "Legend"
        _LegendHeader.Visible = False
        _defaultLegend.Header = _LegendHeader
        _defaultLegend.LabelsFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        CType(_defaultLegend, GrapeCity.ActiveReports.Chart.DrawCustomizableComponent).Name = "defaultLegend"
        Me.ChartControl1.Legends.AddRange(New GrapeCity.ActiveReports.Chart.Legend() {_defaultLegend})
        Me.ChartControl1.Name = "ChartControl1"
        _series.AxisX = _XAxis
        _series.AxisY = _YAxis
        _series.ChartArea = _defaultArea
        _series.Legend = _defaultLegend
        _series.LegendItemsMode = GrapeCity.ActiveReports.Chart.LegendMode.Merge
        _series.LegendText = ""
        _series.Name = "Series1"
        _series.Type = GrapeCity.ActiveReports.Chart.ChartType.Pie
        _series.ValueMembersY = Nothing
        _series.ValueMemberX = Nothing
        Me.ChartControl1.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {_series})
        Me.ChartControl1.Top = 1.692914!
        Me.ChartControl1.Visible = False
        Me.ChartControl1.Width = 7.716536!
        '
        'Label5
        '
        Me.Label5.Height = 0.1968504!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.03937008!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: left"
        Me.Label5.Text = "Total"
        Me.Label5.Top = 0.03937008!
        Me.Label5.Width = 0.9055119!
        '
        'Label6
        '
        Me.Label6.Height = 0.1968504!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.03937008!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Average"
        Me.Label6.Top = 0.2755906!
        Me.Label6.Width = 0.9055119!
        '
        'Label7
        '
        Me.Label7.Height = 0.1968504!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.03937008!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: left"
        Me.Label7.Text = "Highest"
        Me.Label7.Top = 0.5118111!
        Me.Label7.Width = 0.9055119!
        '
        'Label8
        '
        Me.Label8.Height = 0.1968504!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.03937008!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: left"
        Me.Label8.Text = "Lowest"
        Me.Label8.Top = 0.7480316!
        Me.Label8.Width = 0.9055119!
        '
        'finished1
        '
        Me.finished1.Height = 0.1968504!
        Me.finished1.HyperLink = Nothing
        Me.finished1.Left = 0.9740158!
        Me.finished1.Name = "finished1"
        Me.finished1.Style = "text-align: right"
        Me.finished1.Text = ""
        Me.finished1.Top = 0.03937008!
        Me.finished1.Width = 1.091339!
        '
        'finished2
        '
        Me.finished2.Height = 0.1968504!
        Me.finished2.HyperLink = Nothing
        Me.finished2.Left = 2.108662!
        Me.finished2.Name = "finished2"
        Me.finished2.Style = "text-align: right"
        Me.finished2.Text = ""
        Me.finished2.Top = 0.03937009!
        Me.finished2.Width = 1.091339!
        '
        'finished3
        '
        Me.finished3.Height = 0.1968504!
        Me.finished3.HyperLink = Nothing
        Me.finished3.Left = 3.23937!
        Me.finished3.Name = "finished3"
        Me.finished3.Style = "text-align: right"
        Me.finished3.Text = ""
        Me.finished3.Top = 0.03937009!
        Me.finished3.Width = 1.091338!
        '
        'finished4
        '
        Me.finished4.Height = 0.1968504!
        Me.finished4.HyperLink = Nothing
        Me.finished4.Left = 4.381103!
        Me.finished4.Name = "finished4"
        Me.finished4.Style = "text-align: right"
        Me.finished4.Text = ""
        Me.finished4.Top = 0.03937006!
        Me.finished4.Width = 1.091338!
        '
        'finished5
        '
        Me.finished5.Height = 0.1968504!
        Me.finished5.HyperLink = Nothing
        Me.finished5.Left = 5.522835!
        Me.finished5.Name = "finished5"
        Me.finished5.Style = "text-align: right"
        Me.finished5.Text = ""
        Me.finished5.Top = 0.03937008!
        Me.finished5.Width = 1.091338!
        '
        'finished6
        '
        Me.finished6.Height = 0.1968504!
        Me.finished6.HyperLink = Nothing
        Me.finished6.Left = 6.664567!
        Me.finished6.Name = "finished6"
        Me.finished6.Style = "text-align: right"
        Me.finished6.Text = ""
        Me.finished6.Top = 0.03937006!
        Me.finished6.Width = 1.091338!
        '
        'average1
        '
        Me.average1.Height = 0.1968504!
        Me.average1.HyperLink = Nothing
        Me.average1.Left = 0.9740157!
        Me.average1.Name = "average1"
        Me.average1.Style = "text-align: right"
        Me.average1.Text = ""
        Me.average1.Top = 0.2755906!
        Me.average1.Width = 1.091339!
        '
        'average2
        '
        Me.average2.Height = 0.1968504!
        Me.average2.HyperLink = Nothing
        Me.average2.Left = 2.108661!
        Me.average2.Name = "average2"
        Me.average2.Style = "text-align: right"
        Me.average2.Text = ""
        Me.average2.Top = 0.2755906!
        Me.average2.Width = 1.091339!
        '
        'average3
        '
        Me.average3.Height = 0.1968504!
        Me.average3.HyperLink = Nothing
        Me.average3.Left = 3.23937!
        Me.average3.Name = "average3"
        Me.average3.Style = "text-align: right"
        Me.average3.Text = ""
        Me.average3.Top = 0.2755906!
        Me.average3.Width = 1.091338!
        '
        'average4
        '
        Me.average4.Height = 0.1968504!
        Me.average4.HyperLink = Nothing
        Me.average4.Left = 4.381103!
        Me.average4.Name = "average4"
        Me.average4.Style = "text-align: right"
        Me.average4.Text = ""
        Me.average4.Top = 0.2755906!
        Me.average4.Width = 1.091338!
        '
        'average5
        '
        Me.average5.Height = 0.1968504!
        Me.average5.HyperLink = Nothing
        Me.average5.Left = 5.522835!
        Me.average5.Name = "average5"
        Me.average5.Style = "text-align: right"
        Me.average5.Text = ""
        Me.average5.Top = 0.2755906!
        Me.average5.Width = 1.091338!
        '
        'average6
        '
        Me.average6.Height = 0.1968504!
        Me.average6.HyperLink = Nothing
        Me.average6.Left = 6.664567!
        Me.average6.Name = "average6"
        Me.average6.Style = "text-align: right"
        Me.average6.Text = ""
        Me.average6.Top = 0.2755906!
        Me.average6.Width = 1.091338!
        '
        'highest1
        '
        Me.highest1.Height = 0.1968504!
        Me.highest1.HyperLink = Nothing
        Me.highest1.Left = 0.974016!
        Me.highest1.Name = "highest1"
        Me.highest1.Style = "text-align: right"
        Me.highest1.Text = ""
        Me.highest1.Top = 0.5118111!
        Me.highest1.Width = 1.091339!
        '
        'highest2
        '
        Me.highest2.Height = 0.1968504!
        Me.highest2.HyperLink = Nothing
        Me.highest2.Left = 2.108662!
        Me.highest2.Name = "highest2"
        Me.highest2.Style = "text-align: right"
        Me.highest2.Text = ""
        Me.highest2.Top = 0.5118111!
        Me.highest2.Width = 1.091339!
        '
        'highest3
        '
        Me.highest3.Height = 0.1968504!
        Me.highest3.HyperLink = Nothing
        Me.highest3.Left = 3.23937!
        Me.highest3.Name = "highest3"
        Me.highest3.Style = "text-align: right"
        Me.highest3.Text = ""
        Me.highest3.Top = 0.5118111!
        Me.highest3.Width = 1.091338!
        '
        'highest4
        '
        Me.highest4.Height = 0.1968504!
        Me.highest4.HyperLink = Nothing
        Me.highest4.Left = 4.381103!
        Me.highest4.Name = "highest4"
        Me.highest4.Style = "text-align: right"
        Me.highest4.Text = ""
        Me.highest4.Top = 0.5118111!
        Me.highest4.Width = 1.091338!
        '
        'highest5
        '
        Me.highest5.Height = 0.1968504!
        Me.highest5.HyperLink = Nothing
        Me.highest5.Left = 5.522836!
        Me.highest5.Name = "highest5"
        Me.highest5.Style = "text-align: right"
        Me.highest5.Text = ""
        Me.highest5.Top = 0.5118111!
        Me.highest5.Width = 1.091338!
        '
        'highest6
        '
        Me.highest6.Height = 0.1968504!
        Me.highest6.HyperLink = Nothing
        Me.highest6.Left = 6.664568!
        Me.highest6.Name = "highest6"
        Me.highest6.Style = "text-align: right"
        Me.highest6.Text = ""
        Me.highest6.Top = 0.5118111!
        Me.highest6.Width = 1.091338!
        '
        'lowest1
        '
        Me.lowest1.Height = 0.1968504!
        Me.lowest1.HyperLink = Nothing
        Me.lowest1.Left = 0.974016!
        Me.lowest1.Name = "lowest1"
        Me.lowest1.Style = "text-align: right"
        Me.lowest1.Text = ""
        Me.lowest1.Top = 0.7480316!
        Me.lowest1.Width = 1.091339!
        '
        'lowest2
        '
        Me.lowest2.Height = 0.1968504!
        Me.lowest2.HyperLink = Nothing
        Me.lowest2.Left = 2.108662!
        Me.lowest2.Name = "lowest2"
        Me.lowest2.Style = "text-align: right"
        Me.lowest2.Text = ""
        Me.lowest2.Top = 0.7480316!
        Me.lowest2.Width = 1.091339!
        '
        'lowest3
        '
        Me.lowest3.Height = 0.1968504!
        Me.lowest3.HyperLink = Nothing
        Me.lowest3.Left = 3.23937!
        Me.lowest3.Name = "lowest3"
        Me.lowest3.Style = "text-align: right"
        Me.lowest3.Text = ""
        Me.lowest3.Top = 0.7480316!
        Me.lowest3.Width = 1.091338!
        '
        'lowest4
        '
        Me.lowest4.Height = 0.1968504!
        Me.lowest4.HyperLink = Nothing
        Me.lowest4.Left = 4.381103!
        Me.lowest4.Name = "lowest4"
        Me.lowest4.Style = "text-align: right"
        Me.lowest4.Text = ""
        Me.lowest4.Top = 0.7480316!
        Me.lowest4.Width = 1.091338!
        '
        'lowest5
        '
        Me.lowest5.Height = 0.1968504!
        Me.lowest5.HyperLink = Nothing
        Me.lowest5.Left = 5.522836!
        Me.lowest5.Name = "lowest5"
        Me.lowest5.Style = "text-align: right"
        Me.lowest5.Text = ""
        Me.lowest5.Top = 0.7480316!
        Me.lowest5.Width = 1.091338!
        '
        'lowest6
        '
        Me.lowest6.Height = 0.1968504!
        Me.lowest6.HyperLink = Nothing
        Me.lowest6.Left = 6.664568!
        Me.lowest6.Name = "lowest6"
        Me.lowest6.Style = "text-align: right"
        Me.lowest6.Text = ""
        Me.lowest6.Top = 0.7480316!
        Me.lowest6.Width = 1.091338!
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Month1, Me.Line1, Me.group1, Me.group2, Me.group3, Me.group4, Me.group5, Me.group6})
        Me.PageHeader1.Height = 0.3229167!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Month1
        '
        Me.Month1.Height = 0.1968504!
        Me.Month1.HyperLink = Nothing
        Me.Month1.Left = 3.72529E-09!
        Me.Month1.Name = "Month1"
        Me.Month1.Style = "text-align: left"
        Me.Month1.Text = "Date"
        Me.Month1.Top = 0.0!
        Me.Month1.Width = 0.9055119!
        '
        'Line1
        '
        Me.Line1.Height = 2.086163E-07!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2362205!
        Me.Line1.Width = 7.755903!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.755903!
        Me.Line1.Y1 = 0.2362205!
        Me.Line1.Y2 = 0.2362207!
        '
        'group1
        '
        Me.group1.Height = 0.1968504!
        Me.group1.Left = 0.9740158!
        Me.group1.Name = "group1"
        Me.group1.Style = "text-align: right"
        Me.group1.Text = Nothing
        Me.group1.Top = 0.0!
        Me.group1.Width = 1.091339!
        '
        'group2
        '
        Me.group2.Height = 0.1968504!
        Me.group2.Left = 2.108661!
        Me.group2.Name = "group2"
        Me.group2.Style = "text-align: right"
        Me.group2.Text = Nothing
        Me.group2.Top = 0.0!
        Me.group2.Width = 1.091339!
        '
        'group3
        '
        Me.group3.Height = 0.1968504!
        Me.group3.Left = 3.23937!
        Me.group3.Name = "group3"
        Me.group3.Style = "text-align: right"
        Me.group3.Text = Nothing
        Me.group3.Top = 0.0!
        Me.group3.Width = 1.091339!
        '
        'group4
        '
        Me.group4.Height = 0.1968504!
        Me.group4.Left = 4.381103!
        Me.group4.Name = "group4"
        Me.group4.Style = "text-align: right"
        Me.group4.Text = Nothing
        Me.group4.Top = 0.0!
        Me.group4.Width = 1.091339!
        '
        'group5
        '
        Me.group5.Height = 0.1968504!
        Me.group5.Left = 5.522835!
        Me.group5.Name = "group5"
        Me.group5.Style = "text-align: right"
        Me.group5.Text = Nothing
        Me.group5.Top = 0.0!
        Me.group5.Width = 1.091339!
        '
        'group6
        '
        Me.group6.Height = 0.1968504!
        Me.group6.Left = 6.664567!
        Me.group6.Name = "group6"
        Me.group6.Style = "text-align: right"
        Me.group6.Text = Nothing
        Me.group6.Top = 0.0!
        Me.group6.Width = 1.091339!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.3541667!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.174804!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937008!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0.0!
        Me.thin_line.Left = 0.0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.0!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0.0!
        Me.thin_line.X2 = 7.795275!
        Me.thin_line.Y1 = 0.0!
        Me.thin_line.Y2 = 0.0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0.0!
        Me.thick_line.Left = 0.0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0.0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0.0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125985!
        Me.Footer_vision.Width = 7.047245!
        '
        'Weekly_Raw_Data_Report1
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group1_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group2_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group3_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group4_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group5_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group6_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Table_Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.finished1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.finished2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.finished3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.finished4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.finished5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.finished6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.highest1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.highest2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.highest3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.highest4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.highest5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.highest6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lowest1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lowest2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lowest3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lowest4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lowest5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lowest6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Month1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.group6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Table_Details As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Month1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents group1_i As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group2_i As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group3_i As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group4_i As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents date_i As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents ChartControl1 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents group5_i As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group6_i As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents finished1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents finished2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents finished3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents finished4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents finished5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents finished6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents highest1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents highest2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents highest3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents highest4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents highest5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents highest6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lowest1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lowest2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lowest3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lowest4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lowest5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lowest6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents group1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents group6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
