Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing
Imports System.ComponentModel

Partial Public Class Roll_LookBack_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' Required method for designer support - do not modify
	''' the contents of this method with the code editor.
	''' </summary>
    <DebuggerStepThrough> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Roll_LookBack_Analysis))
        Dim ChartArea11 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea
        Dim Axis17 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Axis18 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Axis19 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Axis20 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Axis21 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Legend11 As GrapeCity.ActiveReports.Chart.Legend = New GrapeCity.ActiveReports.Chart.Legend
        Dim Title11 As GrapeCity.ActiveReports.Chart.Title = New GrapeCity.ActiveReports.Chart.Title
        Dim Title12 As GrapeCity.ActiveReports.Chart.Title = New GrapeCity.ActiveReports.Chart.Title
        Dim Series11 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series
        Dim ChartArea12 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea
        Dim Axis22 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Axis23 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Axis24 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Axis25 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Axis26 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis
        Dim Legend12 As GrapeCity.ActiveReports.Chart.Legend = New GrapeCity.ActiveReports.Chart.Legend
        Dim Title13 As GrapeCity.ActiveReports.Chart.Title = New GrapeCity.ActiveReports.Chart.Title
        Dim Title14 As GrapeCity.ActiveReports.Chart.Title = New GrapeCity.ActiveReports.Chart.Title
        Dim Series12 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Service1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Attend1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.visitors1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Service2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Attend2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.visitors2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Service3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Attend3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.visitors3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Service4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Attend4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.visitors4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Service5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Attend5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.visitors5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Service6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Attend6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.visitors6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Service7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Attend7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.visitors7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Absent1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.abs1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Absent2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.abs2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Absent3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.abs3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Absent4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.abs4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.differant = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.all = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ChartControl1 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.total1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.total2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.total3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.total4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.total5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.total6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.total7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageBreak1 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average0 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageBreak2 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.ChartControl2 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Info = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Service1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Attend1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitors1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Service2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Attend2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitors2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Service3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Attend3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitors3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Service4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Attend4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitors4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Service5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Attend5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitors5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Service6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Attend6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitors6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Service7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Attend7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitors7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Absent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.abs1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Absent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.abs2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Absent3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.abs3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Absent4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.abs4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.differant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.all, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.total1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.total2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.total3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.total4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.total5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.total6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.total7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Label10, Me.Label1, Me.Label2, Me.Label3, Me.Service1, Me.Attend1, Me.visitors1, Me.Line1, Me.Service2, Me.Attend2, Me.visitors2, Me.Service3, Me.Attend3, Me.visitors3, Me.Service4, Me.Attend4, Me.visitors4, Me.Service5, Me.Attend5, Me.visitors5, Me.Service6, Me.Attend6, Me.visitors6, Me.Service7, Me.Attend7, Me.visitors7, Me.Line2, Me.Label4, Me.Line3, Me.Absent1, Me.abs1, Me.Absent2, Me.abs2, Me.Absent3, Me.abs3, Me.Absent4, Me.abs4, Me.Line4, Me.Label6, Me.Label8, Me.differant, Me.all, Me.ChartControl1, Me.Label7, Me.Label9, Me.total1, Me.total2, Me.total3, Me.total4, Me.total5, Me.total6, Me.total7, Me.Label11, Me.Label5, Me.PageBreak1, Me.Label12, Me.Label13, Me.Label14, Me.Line5, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label23, Me.Label24, Me.Label25, Me.Label26, Me.Label27, Me.Label28, Me.Label29, Me.Label30, Me.Label31, Me.Label33, Me.Label34, Me.Label35, Me.average0, Me.average1, Me.average2, Me.average3, Me.average4, Me.average5, Me.average6, Me.average7, Me.average8, Me.average9, Me.average10, Me.average11, Me.average12, Me.average13, Me.average14, Me.average15, Me.average16, Me.average17, Me.average18, Me.average19, Me.Line6, Me.Label32, Me.average, Me.PageBreak2, Me.ChartControl2, Me.Label36, Me.Line7, Me.Line8})
        Me.Detail1.Height = 19.62992!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.1968502!
        Me.Alpha_Label.Left = 0!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "alpha label"
        Me.Alpha_Label.Top = 0.2755906!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 7.283465!
        '
        'Label10
        '
        Me.Label10.Height = 0.1574802!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.433071!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label10.Text = "Total"
        Me.Label10.Top = 0.2755906!
        Me.Label10.Width = 0.6299214!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574803!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 1.967323!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label1.Text = "Event"
        Me.Label1.Top = 0.2755905!
        Me.Label1.Width = 0.5905515!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.666535!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label2.Text = "Attendance"
        Me.Label2.Top = 0.2755905!
        Me.Label2.Width = 0.8598418!
        '
        'Label3
        '
        Me.Label3.Height = 0.1574803!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.645669!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label3.Text = "Visitors"
        Me.Label3.Top = 0.2755905!
        Me.Label3.Width = 0.6287398!
        '
        'Service1
        '
        Me.Service1.CanShrink = True
        Me.Service1.Height = 0.1968504!
        Me.Service1.Left = 1.967323!
        Me.Service1.Name = "Service1"
        Me.Service1.Text = Nothing
        Me.Service1.Top = 0.5118111!
        Me.Service1.Width = 1.924459!
        '
        'Attend1
        '
        Me.Attend1.CanShrink = True
        Me.Attend1.Height = 0.1968504!
        Me.Attend1.Left = 3.935827!
        Me.Attend1.Name = "Attend1"
        Me.Attend1.Style = "text-align: right"
        Me.Attend1.Text = Nothing
        Me.Attend1.Top = 0.511811!
        Me.Attend1.Width = 0.5905512!
        '
        'visitors1
        '
        Me.visitors1.CanShrink = True
        Me.visitors1.Height = 0.1968504!
        Me.visitors1.Left = 4.683858!
        Me.visitors1.Name = "visitors1"
        Me.visitors1.Style = "text-align: right"
        Me.visitors1.Text = Nothing
        Me.visitors1.Top = 0.5118111!
        Me.visitors1.Width = 0.5905513!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 1.896046!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.4330709!
        Me.Line1.Width = 4.166553!
        Me.Line1.X1 = 1.896046!
        Me.Line1.X2 = 6.062599!
        Me.Line1.Y1 = 0.4330709!
        Me.Line1.Y2 = 0.4330709!
        '
        'Service2
        '
        Me.Service2.CanShrink = True
        Me.Service2.Height = 0.1968504!
        Me.Service2.Left = 1.967323!
        Me.Service2.Name = "Service2"
        Me.Service2.Text = Nothing
        Me.Service2.Top = 0.7480315!
        Me.Service2.Width = 1.924459!
        '
        'Attend2
        '
        Me.Attend2.CanShrink = True
        Me.Attend2.Height = 0.1968504!
        Me.Attend2.Left = 3.935827!
        Me.Attend2.Name = "Attend2"
        Me.Attend2.Style = "text-align: right"
        Me.Attend2.Text = Nothing
        Me.Attend2.Top = 0.7480315!
        Me.Attend2.Width = 0.5905512!
        '
        'visitors2
        '
        Me.visitors2.CanShrink = True
        Me.visitors2.Height = 0.1968504!
        Me.visitors2.Left = 4.683858!
        Me.visitors2.Name = "visitors2"
        Me.visitors2.Style = "text-align: right"
        Me.visitors2.Text = Nothing
        Me.visitors2.Top = 0.7480315!
        Me.visitors2.Width = 0.5905513!
        '
        'Service3
        '
        Me.Service3.CanShrink = True
        Me.Service3.Height = 0.1968504!
        Me.Service3.Left = 1.967323!
        Me.Service3.Name = "Service3"
        Me.Service3.Text = Nothing
        Me.Service3.Top = 0.984252!
        Me.Service3.Width = 1.924459!
        '
        'Attend3
        '
        Me.Attend3.CanShrink = True
        Me.Attend3.Height = 0.1968504!
        Me.Attend3.Left = 3.935827!
        Me.Attend3.Name = "Attend3"
        Me.Attend3.Style = "text-align: right"
        Me.Attend3.Text = Nothing
        Me.Attend3.Top = 0.984252!
        Me.Attend3.Width = 0.5905512!
        '
        'visitors3
        '
        Me.visitors3.CanShrink = True
        Me.visitors3.Height = 0.1968504!
        Me.visitors3.Left = 4.683858!
        Me.visitors3.Name = "visitors3"
        Me.visitors3.Style = "text-align: right"
        Me.visitors3.Text = Nothing
        Me.visitors3.Top = 0.984252!
        Me.visitors3.Width = 0.5905513!
        '
        'Service4
        '
        Me.Service4.CanShrink = True
        Me.Service4.Height = 0.1968504!
        Me.Service4.Left = 1.967323!
        Me.Service4.Name = "Service4"
        Me.Service4.Text = Nothing
        Me.Service4.Top = 1.212205!
        Me.Service4.Width = 1.924459!
        '
        'Attend4
        '
        Me.Attend4.CanShrink = True
        Me.Attend4.Height = 0.1968504!
        Me.Attend4.Left = 3.935827!
        Me.Attend4.Name = "Attend4"
        Me.Attend4.Style = "text-align: right"
        Me.Attend4.Text = Nothing
        Me.Attend4.Top = 1.212205!
        Me.Attend4.Width = 0.5905512!
        '
        'visitors4
        '
        Me.visitors4.CanShrink = True
        Me.visitors4.Height = 0.1968504!
        Me.visitors4.Left = 4.683858!
        Me.visitors4.Name = "visitors4"
        Me.visitors4.Style = "text-align: right"
        Me.visitors4.Text = Nothing
        Me.visitors4.Top = 1.212205!
        Me.visitors4.Width = 0.5905513!
        '
        'Service5
        '
        Me.Service5.CanShrink = True
        Me.Service5.Height = 0.1968504!
        Me.Service5.Left = 1.967323!
        Me.Service5.Name = "Service5"
        Me.Service5.Text = Nothing
        Me.Service5.Top = 1.448425!
        Me.Service5.Width = 1.924459!
        '
        'Attend5
        '
        Me.Attend5.CanShrink = True
        Me.Attend5.Height = 0.1968504!
        Me.Attend5.Left = 3.935827!
        Me.Attend5.Name = "Attend5"
        Me.Attend5.Style = "text-align: right"
        Me.Attend5.Text = Nothing
        Me.Attend5.Top = 1.448425!
        Me.Attend5.Width = 0.5905512!
        '
        'visitors5
        '
        Me.visitors5.CanShrink = True
        Me.visitors5.Height = 0.1968504!
        Me.visitors5.Left = 4.683859!
        Me.visitors5.Name = "visitors5"
        Me.visitors5.Style = "text-align: right"
        Me.visitors5.Text = Nothing
        Me.visitors5.Top = 1.448425!
        Me.visitors5.Width = 0.5905513!
        '
        'Service6
        '
        Me.Service6.CanShrink = True
        Me.Service6.Height = 0.1968504!
        Me.Service6.Left = 1.967322!
        Me.Service6.Name = "Service6"
        Me.Service6.Text = Nothing
        Me.Service6.Top = 1.68937!
        Me.Service6.Width = 1.924459!
        '
        'Attend6
        '
        Me.Attend6.CanShrink = True
        Me.Attend6.Height = 0.1968504!
        Me.Attend6.Left = 3.935827!
        Me.Attend6.Name = "Attend6"
        Me.Attend6.Style = "text-align: right"
        Me.Attend6.Text = Nothing
        Me.Attend6.Top = 1.68937!
        Me.Attend6.Width = 0.5905512!
        '
        'visitors6
        '
        Me.visitors6.CanShrink = True
        Me.visitors6.Height = 0.1968504!
        Me.visitors6.Left = 4.683858!
        Me.visitors6.Name = "visitors6"
        Me.visitors6.Style = "text-align: right"
        Me.visitors6.Text = Nothing
        Me.visitors6.Top = 1.68937!
        Me.visitors6.Width = 0.5905513!
        '
        'Service7
        '
        Me.Service7.CanShrink = True
        Me.Service7.Height = 0.1968504!
        Me.Service7.Left = 1.967323!
        Me.Service7.Name = "Service7"
        Me.Service7.Text = Nothing
        Me.Service7.Top = 1.925591!
        Me.Service7.Width = 1.924459!
        '
        'Attend7
        '
        Me.Attend7.CanShrink = True
        Me.Attend7.Height = 0.1968504!
        Me.Attend7.Left = 3.935827!
        Me.Attend7.Name = "Attend7"
        Me.Attend7.Style = "text-align: right"
        Me.Attend7.Text = Nothing
        Me.Attend7.Top = 1.925591!
        Me.Attend7.Width = 0.5905512!
        '
        'visitors7
        '
        Me.visitors7.CanShrink = True
        Me.visitors7.Height = 0.1968504!
        Me.visitors7.Left = 4.683859!
        Me.visitors7.Name = "visitors7"
        Me.visitors7.Style = "text-align: right"
        Me.visitors7.Text = Nothing
        Me.visitors7.Top = 1.925591!
        Me.visitors7.Width = 0.5905513!
        '
        'Line2
        '
        Me.Line2.Height = 0.0001308918!
        Me.Line2.Left = 1.896063!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 2.180578!
        Me.Line2.Width = 4.166535!
        Me.Line2.X1 = 1.896063!
        Me.Line2.X2 = 6.062598!
        Me.Line2.Y1 = 2.180709!
        Me.Line2.Y2 = 2.180578!
        '
        'Label4
        '
        Me.Label4.Height = 0.1574803!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 1.967323!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label4.Text = "Absent State"
        Me.Label4.Top = 2.362205!
        Me.Label4.Width = 1.299213!
        '
        'Line3
        '
        Me.Line3.Height = 0.0001311302!
        Me.Line3.Left = 1.896063!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 2.580972!
        Me.Line3.Width = 4.166535!
        Me.Line3.X1 = 1.896063!
        Me.Line3.X2 = 6.062598!
        Me.Line3.Y1 = 2.581103!
        Me.Line3.Y2 = 2.580972!
        '
        'Absent1
        '
        Me.Absent1.CanShrink = True
        Me.Absent1.Height = 0.1968504!
        Me.Absent1.Left = 1.967323!
        Me.Absent1.Name = "Absent1"
        Me.Absent1.Text = Nothing
        Me.Absent1.Top = 2.633071!
        Me.Absent1.Width = 1.924459!
        '
        'abs1
        '
        Me.abs1.CanShrink = True
        Me.abs1.Height = 0.1968504!
        Me.abs1.Left = 3.935827!
        Me.abs1.Name = "abs1"
        Me.abs1.Style = "text-align: right"
        Me.abs1.Text = Nothing
        Me.abs1.Top = 2.633071!
        Me.abs1.Width = 0.5905504!
        '
        'Absent2
        '
        Me.Absent2.CanShrink = True
        Me.Absent2.Height = 0.1968504!
        Me.Absent2.Left = 1.967323!
        Me.Absent2.Name = "Absent2"
        Me.Absent2.Text = Nothing
        Me.Absent2.Top = 2.869292!
        Me.Absent2.Width = 1.924459!
        '
        'abs2
        '
        Me.abs2.CanShrink = True
        Me.abs2.Height = 0.1968504!
        Me.abs2.Left = 3.935827!
        Me.abs2.Name = "abs2"
        Me.abs2.Style = "text-align: right"
        Me.abs2.Text = Nothing
        Me.abs2.Top = 2.869292!
        Me.abs2.Width = 0.5905504!
        '
        'Absent3
        '
        Me.Absent3.CanShrink = True
        Me.Absent3.Height = 0.1968504!
        Me.Absent3.Left = 1.967323!
        Me.Absent3.Name = "Absent3"
        Me.Absent3.Text = Nothing
        Me.Absent3.Top = 3.100788!
        Me.Absent3.Width = 1.924459!
        '
        'abs3
        '
        Me.abs3.CanShrink = True
        Me.abs3.Height = 0.1968504!
        Me.abs3.Left = 3.935827!
        Me.abs3.Name = "abs3"
        Me.abs3.Style = "text-align: right"
        Me.abs3.Text = Nothing
        Me.abs3.Top = 3.100788!
        Me.abs3.Width = 0.5905504!
        '
        'Absent4
        '
        Me.Absent4.CanShrink = True
        Me.Absent4.Height = 0.1968504!
        Me.Absent4.Left = 1.967323!
        Me.Absent4.Name = "Absent4"
        Me.Absent4.Text = Nothing
        Me.Absent4.Top = 3.344095!
        Me.Absent4.Width = 1.924459!
        '
        'abs4
        '
        Me.abs4.CanShrink = True
        Me.abs4.Height = 0.1968504!
        Me.abs4.Left = 3.935827!
        Me.abs4.Name = "abs4"
        Me.abs4.Style = "text-align: right"
        Me.abs4.Text = Nothing
        Me.abs4.Top = 3.344095!
        Me.abs4.Width = 0.5905504!
        '
        'Line4
        '
        Me.Line4.Height = 0.0001320839!
        Me.Line4.Left = 1.896063!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 3.580184!
        Me.Line4.Width = 4.166535!
        Me.Line4.X1 = 1.896063!
        Me.Line4.X2 = 6.062598!
        Me.Line4.Y1 = 3.580316!
        Me.Line4.Y2 = 3.580184!
        '
        'Label6
        '
        Me.Label6.Height = 0.1968504!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 1.967323!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label6.Text = "Different People Attending"
        Me.Label6.Top = 3.622047!
        Me.Label6.Width = 1.92441!
        '
        'Label8
        '
        Me.Label8.Height = 0.1968504!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.967323!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label8.Text = "Attended All Events"
        Me.Label8.Top = 3.858268!
        Me.Label8.Width = 1.92441!
        '
        'differant
        '
        Me.differant.CanShrink = True
        Me.differant.Height = 0.1968504!
        Me.differant.Left = 3.935827!
        Me.differant.Name = "differant"
        Me.differant.Style = "text-align: right"
        Me.differant.Text = Nothing
        Me.differant.Top = 3.622047!
        Me.differant.Width = 0.5905504!
        '
        'all
        '
        Me.all.CanShrink = True
        Me.all.Height = 0.1968504!
        Me.all.Left = 3.935827!
        Me.all.Name = "all"
        Me.all.Style = "text-align: right"
        Me.all.Text = Nothing
        Me.all.Top = 3.858268!
        Me.all.Width = 0.5905508!
        '
        'ChartControl1
        '
        Me.ChartControl1.AutoRefresh = True
        Me.ChartControl1.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Color.White, System.Drawing.Color.SteelBlue)
        ChartArea11.AntiAliasMode = GrapeCity.ActiveReports.Chart.Graphics.AntiAliasMode.All
        Axis17.AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        Axis17.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis17.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 1.0R, 0!, False)
        Axis17.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis17.SmartLabels = False
        Axis17.Title = "Axis X"
        Axis17.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis18.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis18.LabelsGap = 0
        Axis18.LabelsVisible = False
        Axis18.Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        Axis18.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis18.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis18.Position = 0.0R
        Axis18.TickOffset = 0.0R
        Axis18.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis18.Visible = False
        Axis19.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis19.LabelsVisible = False
        Axis19.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis19.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis19.Position = 0.0R
        Axis19.Title = "Axis Y"
        Axis19.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!), -90.0!)
        Axis20.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis20.LabelsVisible = False
        Axis20.Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        Axis20.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis20.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis20.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis20.Visible = False
        Axis21.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis21.LabelsGap = 0
        Axis21.LabelsVisible = False
        Axis21.Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        Axis21.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis21.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis21.Position = 0.0R
        Axis21.TickOffset = 0.0R
        Axis21.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis21.Visible = False
        ChartArea11.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {Axis17, Axis18, Axis19, Axis20, Axis21})
        ChartArea11.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(GrapeCity.ActiveReports.Chart.Graphics.BackdropStyle.Transparent, System.Drawing.Color.White, System.Drawing.Color.White, GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Drawing2D.HatchStyle.DottedGrid, Nothing, GrapeCity.ActiveReports.Chart.Graphics.PicturePutStyle.Stretched)
        ChartArea11.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        ChartArea11.Light = New GrapeCity.ActiveReports.Chart.Light(New GrapeCity.ActiveReports.Chart.Graphics.Point3d(10.0!, 40.0!, 20.0!), GrapeCity.ActiveReports.Chart.LightType.InfiniteDirectional, 0.3!)
        ChartArea11.Name = "defaultArea"
        ChartArea11.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl1.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {ChartArea11})
        Me.ChartControl1.ChartBorder = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        Me.ChartControl1.Height = 4.066931!
        Me.ChartControl1.Left = 0.472441!
        Legend11.Alignment = GrapeCity.ActiveReports.Chart.Alignment.TopRight
        Legend11.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(System.Drawing.Color.White, CType(128, Byte))
        Legend11.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(), 0, System.Drawing.Color.Black)
        Legend11.DockArea = ChartArea11
        Title11.Backdrop = New GrapeCity.ActiveReports.Chart.Graphics.Backdrop(GrapeCity.ActiveReports.Chart.Graphics.BackdropStyle.Transparent, System.Drawing.Color.White, System.Drawing.Color.White, GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Drawing2D.HatchStyle.DottedGrid, Nothing, GrapeCity.ActiveReports.Chart.Graphics.PicturePutStyle.Stretched)
        Title11.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        Title11.DockArea = Nothing
        Title11.Font = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Title11.Name = ""
        Title11.Text = ""
        Legend11.Footer = Title11
        Legend11.GridLayout = New GrapeCity.ActiveReports.Chart.GridLayout(1, 5)
        Title12.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.White, 2), 0, System.Drawing.Color.Black)
        Title12.DockArea = Nothing
        Title12.Font = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Title12.Name = ""
        Title12.Text = "Legend"
        Title12.Visible = False
        Legend11.Header = Title12
        Legend11.LabelsFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Legend11.Name = "defaultLegend"
        Me.ChartControl1.Legends.AddRange(New GrapeCity.ActiveReports.Chart.Legend() {Legend11})
        Me.ChartControl1.Name = "ChartControl1"
        Series11.AxisX = Axis17
        Series11.AxisY = Axis19
        Series11.ChartArea = ChartArea11
        Series11.Legend = Legend11
        Series11.LegendItemsMode = GrapeCity.ActiveReports.Chart.LegendMode.ByType
        Series11.LegendText = ""
        Series11.Name = "Series1"
        Series11.Type = GrapeCity.ActiveReports.Chart.ChartType.StackedArea
        Series11.ValueMembersY = Nothing
        Series11.ValueMemberX = Nothing
        Me.ChartControl1.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {Series11})
        Me.ChartControl1.Top = 11.29921!
        Me.ChartControl1.Visible = False
        Me.ChartControl1.Width = 6.889764!
        '
        'Label7
        '
        Me.Label7.Height = 0.1841372!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.2755906!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = ""
        Me.Label7.Text = "Different People Attending is the amount of different individuals who have attend" &
    "ed one or more events for the day."
        Me.Label7.Top = 4.370079!
        Me.Label7.Width = 7.322835!
        '
        'Label9
        '
        Me.Label9.Height = 0.1841372!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.2755906!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "Visitors are not included in the Different People Attending amount."
        Me.Label9.Top = 4.566928!
        Me.Label9.Width = 7.069305!
        '
        'total1
        '
        Me.total1.CanShrink = True
        Me.total1.Height = 0.1968504!
        Me.total1.Left = 5.472441!
        Me.total1.Name = "total1"
        Me.total1.Style = "text-align: right"
        Me.total1.Text = Nothing
        Me.total1.Top = 0.5118111!
        Me.total1.Width = 0.5905513!
        '
        'total2
        '
        Me.total2.CanShrink = True
        Me.total2.Height = 0.1968504!
        Me.total2.Left = 5.472441!
        Me.total2.Name = "total2"
        Me.total2.Style = "text-align: right"
        Me.total2.Text = Nothing
        Me.total2.Top = 0.7480314!
        Me.total2.Width = 0.5905513!
        '
        'total3
        '
        Me.total3.CanShrink = True
        Me.total3.Height = 0.1968504!
        Me.total3.Left = 5.472441!
        Me.total3.Name = "total3"
        Me.total3.Style = "text-align: right"
        Me.total3.Text = Nothing
        Me.total3.Top = 0.9842521!
        Me.total3.Width = 0.5905513!
        '
        'total4
        '
        Me.total4.CanShrink = True
        Me.total4.Height = 0.1968504!
        Me.total4.Left = 5.472441!
        Me.total4.Name = "total4"
        Me.total4.Style = "text-align: right"
        Me.total4.Text = Nothing
        Me.total4.Top = 1.212205!
        Me.total4.Width = 0.5905513!
        '
        'total5
        '
        Me.total5.CanShrink = True
        Me.total5.Height = 0.1968504!
        Me.total5.Left = 5.472443!
        Me.total5.Name = "total5"
        Me.total5.Style = "text-align: right"
        Me.total5.Text = Nothing
        Me.total5.Top = 1.448425!
        Me.total5.Width = 0.5905513!
        '
        'total6
        '
        Me.total6.CanShrink = True
        Me.total6.Height = 0.1968504!
        Me.total6.Left = 5.472441!
        Me.total6.Name = "total6"
        Me.total6.Style = "text-align: right"
        Me.total6.Text = Nothing
        Me.total6.Top = 1.68937!
        Me.total6.Width = 0.5905513!
        '
        'total7
        '
        Me.total7.CanShrink = True
        Me.total7.Height = 0.1968504!
        Me.total7.Left = 5.472443!
        Me.total7.Name = "total7"
        Me.total7.Style = "text-align: right"
        Me.total7.Text = Nothing
        Me.total7.Top = 1.925591!
        Me.total7.Width = 0.5905513!
        '
        'Label11
        '
        Me.Label11.Height = 0.3149608!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 3.897638!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label11.Text = "Average Total"
        Me.Label11.Top = 2.204724!
        Me.Label11.Width = 0.6287396!
        '
        'Label5
        '
        Me.Label5.Height = 0.1841372!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.2755906!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "Overall Average Attendance is the combined amount of everyones attendance to give" &
    " you a single index figure."
        Me.Label5.Top = 10.92992!
        Me.Label5.Width = 7.069305!
        '
        'PageBreak1
        '
        Me.PageBreak1.Height = 0.01!
        Me.PageBreak1.Left = 0!
        Me.PageBreak1.Name = "PageBreak1"
        Me.PageBreak1.Size = New System.Drawing.SizeF(6.5!, 0.01!)
        Me.PageBreak1.Top = 4.80315!
        Me.PageBreak1.Width = 6.5!
        '
        'Label12
        '
        Me.Label12.Height = 0.2409449!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.1574803!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 12pt; font-weight: bold"
        Me.Label12.Text = "Attendance Percentage"
        Me.Label12.Top = 4.92126!
        Me.Label12.Width = 1.968504!
        '
        'Label13
        '
        Me.Label13.Height = 0.2362204!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 2.677166!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label13.Text = "Percentage"
        Me.Label13.Top = 5.314961!
        Me.Label13.Width = 0.8267717!
        '
        'Label14
        '
        Me.Label14.Height = 0.2362204!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 3.740158!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label14.Text = "People"
        Me.Label14.Top = 5.314961!
        Me.Label14.Width = 0.8267715!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 2.362205!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 5.511811!
        Me.Line5.Width = 2.244094!
        Me.Line5.X1 = 2.362205!
        Me.Line5.X2 = 4.606299!
        Me.Line5.Y1 = 5.511811!
        Me.Line5.Y2 = 5.511811!
        '
        'Label15
        '
        Me.Label15.Height = 0.1968508!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 2.755906!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label15.Text = "0% - 5%"
        Me.Label15.Top = 5.629921!
        Me.Label15.Width = 0.5905516!
        '
        'Label16
        '
        Me.Label16.Height = 0.1968508!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 2.755906!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label16.Text = "6% - 10%"
        Me.Label16.Top = 5.866142!
        Me.Label16.Width = 0.669291!
        '
        'Label17
        '
        Me.Label17.Height = 0.1968508!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 2.69685!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label17.Text = "11% - 15%"
        Me.Label17.Top = 6.102363!
        Me.Label17.Width = 0.7283471!
        '
        'Label18
        '
        Me.Label18.Height = 0.1968508!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 2.696851!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label18.Text = "16% - 20%"
        Me.Label18.Top = 6.338583!
        Me.Label18.Width = 0.7283471!
        '
        'Label19
        '
        Me.Label19.Height = 0.1968508!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 2.696851!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label19.Text = "21% - 25%"
        Me.Label19.Top = 6.57441!
        Me.Label19.Width = 0.7283471!
        '
        'Label20
        '
        Me.Label20.Height = 0.1968508!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 2.696851!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label20.Text = "26% - 30%"
        Me.Label20.Top = 6.810631!
        Me.Label20.Width = 0.7283471!
        '
        'Label21
        '
        Me.Label21.Height = 0.1968508!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 2.696851!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label21.Text = "31% - 35%"
        Me.Label21.Top = 7.046851!
        Me.Label21.Width = 0.7283471!
        '
        'Label22
        '
        Me.Label22.Height = 0.1968508!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 2.696851!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label22.Text = "36% - 40%"
        Me.Label22.Top = 7.283071!
        Me.Label22.Width = 0.7283471!
        '
        'Label23
        '
        Me.Label23.Height = 0.1968508!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 2.696852!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label23.Text = "66% - 70%"
        Me.Label23.Top = 8.699998!
        Me.Label23.Width = 0.7283471!
        '
        'Label24
        '
        Me.Label24.Height = 0.1968508!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 2.696851!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label24.Text = "41% - 45%"
        Me.Label24.Top = 7.519292!
        Me.Label24.Width = 0.7283471!
        '
        'Label25
        '
        Me.Label25.Height = 0.1968508!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 2.696851!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label25.Text = "46% - 50%"
        Me.Label25.Top = 7.755512!
        Me.Label25.Width = 0.7283471!
        '
        'Label26
        '
        Me.Label26.Height = 0.1968508!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 2.696851!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label26.Text = "51% - 55%"
        Me.Label26.Top = 7.991339!
        Me.Label26.Width = 0.7283471!
        '
        'Label27
        '
        Me.Label27.Height = 0.1968508!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 2.696851!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label27.Text = "56% - 60%"
        Me.Label27.Top = 8.227559!
        Me.Label27.Width = 0.7283471!
        '
        'Label28
        '
        Me.Label28.Height = 0.1968508!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 2.696851!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label28.Text = "61% - 65%"
        Me.Label28.Top = 8.463777!
        Me.Label28.Width = 0.7283471!
        '
        'Label29
        '
        Me.Label29.Height = 0.1968508!
        Me.Label29.HyperLink = Nothing
        Me.Label29.Left = 2.696851!
        Me.Label29.Name = "Label29"
        Me.Label29.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label29.Text = "71% - 75%"
        Me.Label29.Top = 8.935827!
        Me.Label29.Width = 0.7283471!
        '
        'Label30
        '
        Me.Label30.Height = 0.1968508!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 2.696851!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label30.Text = "76% - 80%"
        Me.Label30.Top = 9.172045!
        Me.Label30.Width = 0.7283471!
        '
        'Label31
        '
        Me.Label31.Height = 0.1968508!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 2.696851!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label31.Text = "81% - 85%"
        Me.Label31.Top = 9.408266!
        Me.Label31.Width = 0.7283471!
        '
        'Label33
        '
        Me.Label33.Height = 0.1968508!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 2.696851!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label33.Text = "86% - 90%"
        Me.Label33.Top = 9.644489!
        Me.Label33.Width = 0.7283471!
        '
        'Label34
        '
        Me.Label34.Height = 0.1968508!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 2.696851!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label34.Text = "91% - 95%"
        Me.Label34.Top = 9.880711!
        Me.Label34.Width = 0.7283471!
        '
        'Label35
        '
        Me.Label35.Height = 0.1968508!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 2.696851!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.Label35.Text = "96% - 100%"
        Me.Label35.Top = 10.11654!
        Me.Label35.Width = 0.787401!
        '
        'average0
        '
        Me.average0.Height = 0.1968508!
        Me.average0.HyperLink = Nothing
        Me.average0.Left = 3.740158!
        Me.average0.Name = "average0"
        Me.average0.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average0.Text = ""
        Me.average0.Top = 5.629921!
        Me.average0.Width = 0.6692913!
        '
        'average1
        '
        Me.average1.Height = 0.1968508!
        Me.average1.HyperLink = Nothing
        Me.average1.Left = 3.740158!
        Me.average1.Name = "average1"
        Me.average1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average1.Text = ""
        Me.average1.Top = 5.866142!
        Me.average1.Width = 0.6692913!
        '
        'average2
        '
        Me.average2.Height = 0.1968508!
        Me.average2.HyperLink = Nothing
        Me.average2.Left = 3.740158!
        Me.average2.Name = "average2"
        Me.average2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average2.Text = ""
        Me.average2.Top = 6.102363!
        Me.average2.Width = 0.6692913!
        '
        'average3
        '
        Me.average3.Height = 0.1968508!
        Me.average3.HyperLink = Nothing
        Me.average3.Left = 3.740158!
        Me.average3.Name = "average3"
        Me.average3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average3.Text = ""
        Me.average3.Top = 6.338583!
        Me.average3.Width = 0.6692913!
        '
        'average4
        '
        Me.average4.Height = 0.1968508!
        Me.average4.HyperLink = Nothing
        Me.average4.Left = 3.740158!
        Me.average4.Name = "average4"
        Me.average4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average4.Text = ""
        Me.average4.Top = 6.57441!
        Me.average4.Width = 0.6692913!
        '
        'average5
        '
        Me.average5.Height = 0.1968508!
        Me.average5.HyperLink = Nothing
        Me.average5.Left = 3.740158!
        Me.average5.Name = "average5"
        Me.average5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average5.Text = ""
        Me.average5.Top = 6.81063!
        Me.average5.Width = 0.6692913!
        '
        'average6
        '
        Me.average6.Height = 0.1968508!
        Me.average6.HyperLink = Nothing
        Me.average6.Left = 3.740158!
        Me.average6.Name = "average6"
        Me.average6.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average6.Text = ""
        Me.average6.Top = 7.046851!
        Me.average6.Width = 0.6692913!
        '
        'average7
        '
        Me.average7.Height = 0.1968508!
        Me.average7.HyperLink = Nothing
        Me.average7.Left = 3.740158!
        Me.average7.Name = "average7"
        Me.average7.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average7.Text = ""
        Me.average7.Top = 7.283072!
        Me.average7.Width = 0.6692913!
        '
        'average8
        '
        Me.average8.Height = 0.1968508!
        Me.average8.HyperLink = Nothing
        Me.average8.Left = 3.740158!
        Me.average8.Name = "average8"
        Me.average8.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average8.Text = ""
        Me.average8.Top = 7.519292!
        Me.average8.Width = 0.6692913!
        '
        'average9
        '
        Me.average9.Height = 0.1968508!
        Me.average9.HyperLink = Nothing
        Me.average9.Left = 3.740158!
        Me.average9.Name = "average9"
        Me.average9.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average9.Text = ""
        Me.average9.Top = 7.755119!
        Me.average9.Width = 0.6692913!
        '
        'average10
        '
        Me.average10.Height = 0.1968508!
        Me.average10.HyperLink = Nothing
        Me.average10.Left = 3.740158!
        Me.average10.Name = "average10"
        Me.average10.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average10.Text = ""
        Me.average10.Top = 7.991339!
        Me.average10.Width = 0.6692913!
        '
        'average11
        '
        Me.average11.Height = 0.1968508!
        Me.average11.HyperLink = Nothing
        Me.average11.Left = 3.740158!
        Me.average11.Name = "average11"
        Me.average11.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average11.Text = ""
        Me.average11.Top = 8.22756!
        Me.average11.Width = 0.6692913!
        '
        'average12
        '
        Me.average12.Height = 0.1968508!
        Me.average12.HyperLink = Nothing
        Me.average12.Left = 3.740158!
        Me.average12.Name = "average12"
        Me.average12.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average12.Text = ""
        Me.average12.Top = 8.46378!
        Me.average12.Width = 0.6692913!
        '
        'average13
        '
        Me.average13.Height = 0.1968508!
        Me.average13.HyperLink = Nothing
        Me.average13.Left = 3.740158!
        Me.average13.Name = "average13"
        Me.average13.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average13.Text = ""
        Me.average13.Top = 8.700001!
        Me.average13.Width = 0.6692913!
        '
        'average14
        '
        Me.average14.Height = 0.1968508!
        Me.average14.HyperLink = Nothing
        Me.average14.Left = 3.740158!
        Me.average14.Name = "average14"
        Me.average14.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average14.Text = ""
        Me.average14.Top = 8.935827!
        Me.average14.Width = 0.6692913!
        '
        'average15
        '
        Me.average15.Height = 0.1968508!
        Me.average15.HyperLink = Nothing
        Me.average15.Left = 3.740158!
        Me.average15.Name = "average15"
        Me.average15.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average15.Text = ""
        Me.average15.Top = 9.172049!
        Me.average15.Width = 0.6692913!
        '
        'average16
        '
        Me.average16.Height = 0.1968508!
        Me.average16.HyperLink = Nothing
        Me.average16.Left = 3.740158!
        Me.average16.Name = "average16"
        Me.average16.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average16.Text = ""
        Me.average16.Top = 9.408272!
        Me.average16.Width = 0.6692913!
        '
        'average17
        '
        Me.average17.Height = 0.1968508!
        Me.average17.HyperLink = Nothing
        Me.average17.Left = 3.740158!
        Me.average17.Name = "average17"
        Me.average17.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average17.Text = ""
        Me.average17.Top = 9.644487!
        Me.average17.Width = 0.6692913!
        '
        'average18
        '
        Me.average18.Height = 0.1968508!
        Me.average18.HyperLink = Nothing
        Me.average18.Left = 3.740158!
        Me.average18.Name = "average18"
        Me.average18.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average18.Text = ""
        Me.average18.Top = 9.88071!
        Me.average18.Width = 0.6692913!
        '
        'average19
        '
        Me.average19.Height = 0.1968508!
        Me.average19.HyperLink = Nothing
        Me.average19.Left = 3.740158!
        Me.average19.Name = "average19"
        Me.average19.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average19.Text = ""
        Me.average19.Top = 10.11654!
        Me.average19.Width = 0.6692913!
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 2.362205!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 10.41693!
        Me.Line6.Width = 2.244094!
        Me.Line6.X1 = 2.362205!
        Me.Line6.X2 = 4.606299!
        Me.Line6.Y1 = 10.41693!
        Me.Line6.Y2 = 10.41693!
        '
        'Label32
        '
        Me.Label32.Height = 0.1968499!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 1.299213!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label32.Text = "Combined Average Attendance"
        Me.Label32.Top = 10.51181!
        Me.Label32.Width = 2.047244!
        '
        'average
        '
        Me.average.Height = 0.1968508!
        Me.average.HyperLink = Nothing
        Me.average.Left = 3.740158!
        Me.average.Name = "average"
        Me.average.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal"
        Me.average.Text = ""
        Me.average.Top = 10.51181!
        Me.average.Width = 0.5905516!
        '
        'PageBreak2
        '
        Me.PageBreak2.Enabled = False
        Me.PageBreak2.Height = 0.01!
        Me.PageBreak2.Left = 0!
        Me.PageBreak2.Name = "PageBreak2"
        Me.PageBreak2.Size = New System.Drawing.SizeF(6.5!, 0.01!)
        Me.PageBreak2.Top = 11.1811!
        Me.PageBreak2.Width = 6.5!
        '
        'ChartControl2
        '
        Me.ChartControl2.AutoRefresh = True
        Me.ChartControl2.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Color.White, System.Drawing.Color.SteelBlue)
        ChartArea12.AntiAliasMode = GrapeCity.ActiveReports.Chart.Graphics.AntiAliasMode.All
        Axis22.AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        Axis22.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis22.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 1.0R, 0!, False)
        Axis22.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis22.SmartLabels = False
        Axis22.Title = "Axis X"
        Axis22.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis23.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis23.LabelsGap = 0
        Axis23.LabelsVisible = False
        Axis23.Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        Axis23.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis23.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis23.Position = 0.0R
        Axis23.TickOffset = 0.0R
        Axis23.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis23.Visible = False
        Axis24.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis24.LabelsVisible = False
        Axis24.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis24.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis24.Position = 0.0R
        Axis24.Title = "Axis Y"
        Axis24.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!), -90.0!)
        Axis25.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis25.LabelsVisible = False
        Axis25.Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        Axis25.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis25.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis25.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis25.Visible = False
        Axis26.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis26.LabelsGap = 0
        Axis26.LabelsVisible = False
        Axis26.Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        Axis26.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis26.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0!, False)
        Axis26.Position = 0.0R
        Axis26.TickOffset = 0.0R
        Axis26.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis26.Visible = False
        ChartArea12.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {Axis22, Axis23, Axis24, Axis25, Axis26})
        ChartArea12.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(GrapeCity.ActiveReports.Chart.Graphics.BackdropStyle.Transparent, System.Drawing.Color.White, System.Drawing.Color.White, GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Drawing2D.HatchStyle.DottedGrid, Nothing, GrapeCity.ActiveReports.Chart.Graphics.PicturePutStyle.Stretched)
        ChartArea12.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        ChartArea12.Light = New GrapeCity.ActiveReports.Chart.Light(New GrapeCity.ActiveReports.Chart.Graphics.Point3d(10.0!, 40.0!, 20.0!), GrapeCity.ActiveReports.Chart.LightType.InfiniteDirectional, 0.3!)
        ChartArea12.Name = "defaultArea"
        ChartArea12.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl2.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {ChartArea12})
        Me.ChartControl2.ChartBorder = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        Me.ChartControl2.Height = 4.066929!
        Me.ChartControl2.Left = 0.472441!
        Legend12.Alignment = GrapeCity.ActiveReports.Chart.Alignment.TopRight
        Legend12.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(System.Drawing.Color.White, CType(128, Byte))
        Legend12.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(), 0, System.Drawing.Color.Black)
        Legend12.DockArea = ChartArea12
        Title13.Backdrop = New GrapeCity.ActiveReports.Chart.Graphics.Backdrop(GrapeCity.ActiveReports.Chart.Graphics.BackdropStyle.Transparent, System.Drawing.Color.White, System.Drawing.Color.White, GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Drawing2D.HatchStyle.DottedGrid, Nothing, GrapeCity.ActiveReports.Chart.Graphics.PicturePutStyle.Stretched)
        Title13.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        Title13.DockArea = Nothing
        Title13.Font = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Title13.Name = ""
        Title13.Text = ""
        Legend12.Footer = Title13
        Legend12.GridLayout = New GrapeCity.ActiveReports.Chart.GridLayout(1, 5)
        Title14.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.White, 2), 0, System.Drawing.Color.Black)
        Title14.DockArea = Nothing
        Title14.Font = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Title14.Name = ""
        Title14.Text = "Legend"
        Title14.Visible = False
        Legend12.Header = Title14
        Legend12.LabelsFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Legend12.Name = "defaultLegend"
        Me.ChartControl2.Legends.AddRange(New GrapeCity.ActiveReports.Chart.Legend() {Legend12})
        Me.ChartControl2.Name = "ChartControl2"
        Series12.AxisX = Axis22
        Series12.AxisY = Axis24
        Series12.ChartArea = ChartArea12
        Series12.Legend = Legend12
        Series12.LegendItemsMode = GrapeCity.ActiveReports.Chart.LegendMode.ByType
        Series12.LegendText = ""
        Series12.Name = "Series1"
        Series12.Type = GrapeCity.ActiveReports.Chart.ChartType.StackedArea
        Series12.ValueMembersY = Nothing
        Series12.ValueMemberX = Nothing
        Me.ChartControl2.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {Series12})
        Me.ChartControl2.Top = 15.56299!
        Me.ChartControl2.Visible = False
        Me.ChartControl2.Width = 6.889764!
        '
        'Label36
        '
        Me.Label36.Height = 0.1968504!
        Me.Label36.HyperLink = Nothing
        Me.Label36.Left = 4.566929!
        Me.Label36.Name = "Label36"
        Me.Label36.Style = "font-size: 12pt; font-weight: bold; text-align: right"
        Me.Label36.Text = "Averages"
        Me.Label36.Top = 0.03937008!
        Me.Label36.Width = 0.8267717!
        '
        'Line7
        '
        Me.Line7.Height = 0!
        Me.Line7.Left = 3.740158!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.1354331!
        Me.Line7.Width = 0.786221!
        Me.Line7.X1 = 3.740158!
        Me.Line7.X2 = 4.526379!
        Me.Line7.Y1 = 0.1354331!
        Me.Line7.Y2 = 0.1354331!
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 5.433071!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.1354331!
        Me.Line8.Width = 0.786221!
        Me.Line8.X1 = 5.433071!
        Me.Line8.X2 = 6.219292!
        Me.Line8.Y1 = 0.1354331!
        Me.Line8.Y2 = 0.1354331!
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0.02047244!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 6.04252!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.02047244!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Look Back Analysis"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 6.04252!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.165749!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0.02047244!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.7874016!
        Me.Header_line.Width = 7.774803!
        Me.Header_line.X1 = 0.02047244!
        Me.Header_line.X2 = 7.795275!
        Me.Header_line.Y1 = 0.7874016!
        Me.Header_line.Y2 = 0.7874016!
        '
        'Info
        '
        Me.Info.Height = 0.1875!
        Me.Info.Left = 0.02047244!
        Me.Info.Name = "Info"
        Me.Info.Style = "font-size: 12pt"
        Me.Info.Text = "TextBox1"
        Me.Info.Top = 0.5511811!
        Me.Info.Width = 7.677166!
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Report_Name, Me.Title, Me.Logo, Me.Header_line, Me.Info})
        Me.PageHeader1.Height = 1.520833!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.541667!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.165355!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937006!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.795275!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937006!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.03937006!
        Me.thick_line.Y2 = 0.03937006!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125985!
        Me.Footer_vision.Width = 7.086615!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Height = 0!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Roll_LookBack_Analysis
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795276!
        Me.Script = vbCrLf & vbCrLf & vbCrLf & vbCrLf
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Service1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Attend1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitors1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Service2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Attend2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitors2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Service3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Attend3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitors3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Service4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Attend4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitors4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Service5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Attend5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitors5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Service6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Attend6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitors6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Service7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Attend7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitors7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Absent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.abs1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Absent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.abs2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Absent3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.abs3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Absent4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.abs4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.differant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.all, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.total1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.total2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.total3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.total4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.total5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.total6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.total7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
