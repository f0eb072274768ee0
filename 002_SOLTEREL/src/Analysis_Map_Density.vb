' Builds a map density report. When the report starts, it loads the analysis query and walks each
' master row's family rows. Each person with a positive res_map is counted as adult or child under
' that map, in three parallel arrays (map number, adult count, child count), and each master row
' is counted as attached or not attached. The detail section then steps through those arrays one
' map per row, using the class-level cursor pos that FetchData advances. The header shows the
' overall totals. Everything depends on ReportStart filling the arrays and totals before FetchData
' and the Format handlers read them.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Controls
Imports GrapeCity.ActiveReports.Document.Section.TextBoxControlExtensions
Imports GrapeCity.ActiveReports.Document.Section.ARControlExtensions
Imports GrapeCity.ActiveReports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Analysis_Map_Density
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Cursor into the Group_ arrays; -1 means before the first map.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Group_Name() As String
    ''' <summary>
    ''' Distinct res_map values in the order they are first met; the index matches Group_Adult_Count
    ''' and Group_Child_Count.
    ''' </summary>
    Dim Group_Map_Number() As Integer
    Dim Group_Map_Count() As Integer
    ''' <summary>
    ''' Number of master rows, and the single denominator for every percentage in the report.
    ''' </summary>
    Dim Total_Found As Integer
    ''' <summary>
    ''' Adults counted per map, at the same index as Group_Map_Number.
    ''' </summary>
    Dim Group_Adult_Count() As Integer
    ''' <summary>
    ''' Children counted per map, at the same index as Group_Map_Number.
    ''' </summary>
    Dim Group_Child_Count() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer
    ''' <summary>
    ''' Master rows with no family row that has a positive res_map.
    ''' </summary>
    Dim not_attached As Integer
    ''' <summary>
    ''' Master rows with at least one family row that has a positive res_map.
    ''' </summary>
    Dim attached As Integer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Analysis_Map_Density))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.found = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.C_Amount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.C_Percentage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.A_Amount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.A_percentage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.R_Total = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.r_With = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.R_Without = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.age_description = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.found, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_Amount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_Percentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.A_Amount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.A_percentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_With, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Without, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_description, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnCount = 2
        Me.Detail1.ColumnSpacing = 0.07874016!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.found, Me.C_Amount, Me.Alpha_Label, Me.C_Percentage, Me.A_Amount, Me.A_percentage})
        Me.Detail1.Height = 1.052083!
        Me.Detail1.Name = "Detail1"
        '
        'found
        '
        Me.found.Height = 0.1968504!
        Me.found.Left = 0!
        Me.found.Name = "found"
        Me.found.Text = "Found"
        Me.found.Top = 0.003937008!
        Me.found.Width = 0.5204725!
        '
        'C_Amount
        '
        Me.C_Amount.CanShrink = True
        Me.C_Amount.Height = 0.1968504!
        Me.C_Amount.Left = 2.343701!
        Me.C_Amount.Name = "C_Amount"
        Me.C_Amount.Style = "text-align: right"
        Me.C_Amount.Text = "Total"
        Me.C_Amount.Top = 0.003937008!
        Me.C_Amount.Width = 0.598032!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.Height = 0.1968504!
        Me.Alpha_Label.Left = 0.0452756!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Text = "Alpha_Label_hidden"
        Me.Alpha_Label.Top = 0.4374016!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 2.202363!
        '
        'C_Percentage
        '
        Me.C_Percentage.CanShrink = True
        Me.C_Percentage.Height = 0.1968504!
        Me.C_Percentage.Left = 3.391732!
        Me.C_Percentage.Name = "C_Percentage"
        Me.C_Percentage.Style = "text-align: right"
        Me.C_Percentage.Text = "Per"
        Me.C_Percentage.Top = 0!
        Me.C_Percentage.Width = 0.3322835!
        '
        'A_Amount
        '
        Me.A_Amount.Height = 0.1968504!
        Me.A_Amount.Left = 0.8125985!
        Me.A_Amount.Name = "A_Amount"
        Me.A_Amount.Style = "text-align: right"
        Me.A_Amount.Text = "Adult"
        Me.A_Amount.Top = 0!
        Me.A_Amount.Width = 0.4893701!
        '
        'A_percentage
        '
        Me.A_percentage.Height = 0.1968504!
        Me.A_percentage.Left = 1.708662!
        Me.A_percentage.Name = "A_percentage"
        Me.A_percentage.Style = "text-align: right"
        Me.A_percentage.Text = "per"
        Me.A_percentage.Top = 0!
        Me.A_percentage.Width = 0.3322835!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Label1, Me.Label2, Me.Label3, Me.R_Total, Me.r_With, Me.R_Without, Me.Line2, Me.age_description})
        Me.ReportHeader1.Height = 1.302083!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 6.150394!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Map Denisity Analysis"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 6.150394!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.214567!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.5511811!
        Me.Header_line.Width = 7.795275!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 7.795275!
        Me.Header_line.Y1 = 0.5511811!
        Me.Header_line.Y2 = 0.5511811!
        '
        'Label1
        '
        Me.Label1.Height = 0.1771654!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Total People Found:"
        Me.Label1.Top = 0.8385828!
        Me.Label1.Width = 1.301968!
        '
        'Label2
        '
        Me.Label2.Height = 0.1771653!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.962599!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right"
        Me.Label2.Text = "People attachecd to a map:"
        Me.Label2.Top = 0.8385827!
        Me.Label2.Width = 1.761417!
        '
        'Label3
        '
        Me.Label3.Height = 0.1771653!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.747244!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: right"
        Me.Label3.Text = "People not attached to a map:"
        Me.Label3.Top = 0.8385827!
        Me.Label3.Width = 1.940158!
        '
        'R_Total
        '
        Me.R_Total.Height = 0.1771653!
        Me.R_Total.HyperLink = Nothing
        Me.R_Total.Left = 1.371653!
        Me.R_Total.Name = "R_Total"
        Me.R_Total.Style = ""
        Me.R_Total.Text = "Total"
        Me.R_Total.Top = 0.8385828!
        Me.R_Total.Width = 0.549607!
        '
        'r_With
        '
        Me.r_With.Height = 0.1771653!
        Me.r_With.HyperLink = Nothing
        Me.r_With.Left = 3.791339!
        Me.r_With.Name = "r_With"
        Me.r_With.Style = ""
        Me.r_With.Text = "Total"
        Me.r_With.Top = 0.8385827!
        Me.r_With.Width = 0.8933072!
        '
        'R_Without
        '
        Me.R_Without.Height = 0.1771653!
        Me.R_Without.HyperLink = Nothing
        Me.R_Without.Left = 6.759843!
        Me.R_Without.Name = "R_Without"
        Me.R_Without.Style = ""
        Me.R_Without.Text = "Total"
        Me.R_Without.Top = 0.8385827!
        Me.R_Without.Width = 0.9417324!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.046457!
        Me.Line2.Width = 7.795278!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.795278!
        Me.Line2.Y1 = 1.046457!
        Me.Line2.Y2 = 1.046457!
        '
        'age_description
        '
        Me.age_description.Height = 0.1771653!
        Me.age_description.HyperLink = Nothing
        Me.age_description.Left = 0!
        Me.age_description.Name = "age_description"
        Me.age_description.Style = "text-align: left"
        Me.age_description.Text = "Adult Age"
        Me.age_description.Top = 0.6031497!
        Me.age_description.Width = 7.701575!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label4, Me.Label5, Me.Line3, Me.Label8, Me.Label9, Me.Label10, Me.Label6, Me.Label7, Me.Label13, Me.Label14, Me.Label15})
        Me.PageHeader1.Height = 0.7839731!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label4
        '
        Me.Label4.Height = 0.1771653!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.247638!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: right"
        Me.Label4.Text = "Child Amount"
        Me.Label4.Top = 0!
        Me.Label4.Width = 0.9074807!
        '
        'Label5
        '
        Me.Label5.Height = 0.1771653!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.526772!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: right"
        Me.Label5.Text = "%"
        Me.Label5.Top = 0!
        Me.Label5.Width = 0.1972444!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.1944882!
        Me.Line3.Width = 7.795278!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 7.795278!
        Me.Line3.Y1 = 0.1944882!
        Me.Line3.Y2 = 0.1944882!
        '
        'Label8
        '
        Me.Label8.Height = 0.1771653!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: left"
        Me.Label8.Text = "Map #"
        Me.Label8.Top = 0!
        Me.Label8.Width = 0.5204728!
        '
        'Label9
        '
        Me.Label9.Height = 0.1771653!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.7078741!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Adult Amount"
        Me.Label9.Top = 0!
        Me.Label9.Width = 0.9114174!
        '
        'Label10
        '
        Me.Label10.Height = 0.1771653!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 1.796063!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: right"
        Me.Label10.Text = "%"
        Me.Label10.Top = 0!
        Me.Label10.Width = 0.2448821!
        '
        'Label6
        '
        Me.Label6.Height = 0.1771653!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 6.178347!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Child Amount"
        Me.Label6.Top = 0!
        Me.Label6.Width = 0.9074805!
        '
        'Label7
        '
        Me.Label7.Height = 0.1771653!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 7.457481!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: right"
        Me.Label7.Text = "%"
        Me.Label7.Top = 0!
        Me.Label7.Width = 0.1972445!
        '
        'Label13
        '
        Me.Label13.Height = 0.1771653!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 3.930709!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: left"
        Me.Label13.Text = "Map #"
        Me.Label13.Top = 0!
        Me.Label13.Width = 0.5204728!
        '
        'Label14
        '
        Me.Label14.Height = 0.1771653!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 4.638583!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: right"
        Me.Label14.Text = "Adult Amount"
        Me.Label14.Top = 0!
        Me.Label14.Width = 0.9114174!
        '
        'Label15
        '
        Me.Label15.Height = 0.1771653!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 5.726772!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: right"
        Me.Label15.Text = "%"
        Me.Label15.Top = 0!
        Me.Label15.Width = 0.2448821!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Label11, Me.Label12, Me.Line1})
        Me.PageFooter1.Height = 2.333333!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.214174!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.96063!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.9212599!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.795275!
        Me.thin_line.Y1 = 0.9212599!
        Me.thin_line.Y2 = 0.9212599!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.96063!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.96063!
        Me.thick_line.Y2 = 0.96063!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0.03070866!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 1.02441!
        Me.Footer_vision.Width = 7.214174!
        '
        'Label11
        '
        Me.Label11.Height = 0.5208662!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.04251969!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = ""
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.Top = 0!
        Me.Label11.Width = 7.607825!
        '
        'Label12
        '
        Me.Label12.Height = 0.364567!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.03070866!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = ""
        Me.Label12.Text = "The percentage figures are worked out by dividing the total amount of people foun" & _
    "d by the amount of people found in each category."
        Me.Label12.Top = 0.5208662!
        Me.Label12.Width = 7.607826!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 7.795278!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.795278!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'Analysis_Map_Density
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.found, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_Amount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_Percentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.A_Amount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.A_percentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_With, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Without, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_description, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents found As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents C_Amount As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Private WithEvents C_Percentage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents R_Total As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents r_With As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents R_Without As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents A_Amount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents A_percentage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents age_description As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    ''' <summary>
    ''' Does all the counting up front, so FetchData and the Format handlers only read finished
    ''' arrays and totals.
    ''' </summary>
    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' ReDim to -1 leaves zero-length arrays with UBound -1, so a second run starts with no
        ' maps and the search loop below runs no times.
        ReDim Group_Name(-1)
        ReDim Group_Map_Number(-1)
        ReDim Group_Adult_Count(-1)
        ReDim Group_Child_Count(-1)
        ' Reset so that a second run does not add to the previous totals.
        attached = 0
        not_attached = 0

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Dim dealer_date As Date
        ' Every age in this report is measured against this one date.
        dealer_date = PassB
        age_description.Text = "Adult age is determined when a person turns " & pass3 & " based on an analysis date of " & Date_Short_Time(PassB)

        ' Master_Table and the "XX" family lookup are read straight after this call, so it must
        ' come before the counting loop.
        DB_Access.Report_DB(New String() {"qry_analysis_map"}, New String() {"XX"})
        ' Includes master rows that end up with no map, so per-map percentages can add up to less
        ' than 100.
        Total_Found = Master_Table.Rows.Count
        ' This local pos hides the field pos, so the counting loop here leaves the FetchData
        ' cursor at -1.
        Dim pos As Integer
        Dim location As Integer
        Dim found As Boolean
        Dim attached_found As Integer

        Dim map_number As Integer
        Dim age As Integer
        Dim bday As String
        ' Example with pass3 = 18: a master row has family rows with res_map 5 (age 30), 5 (age
        ' 10) and 0. The first appends map 5 with adult 1, the second finds map 5 and adds a
        ' child, and the third is skipped. found is True, so attached rises by one.
        For pos = 0 To Master_Table.Rows.Count - 1
            ' Column 3 of the master row is used as the person_id that selects its family rows.
            map_number = Master_Table.Rows(pos)(3)
            ' Reset for each master row; any one qualifying family row makes this master row
            ' attached.
            found = False
            For Each row In Family_Table_Data("XX", "person_id=" & map_number)
                location = Mrow(row, "res_map")
                ' Only a res_map above zero counts as attached; zero or negative values leave
                ' found False for that row.
                If location > 0 Then
                    ' Reset for each family row; the search below sets it to -1 only when the
                    ' location is already listed.
                    attached_found = 0
                    found = True
                    ' A linear search over maps seen so far; on the first qualifying row UBound is
                    ' -1, so it runs no times and the map is appended below.
                    For nloc = 0 To UBound(Group_Map_Number)
                        If Group_Map_Number(nloc) = location Then
                            bday = Mrow(row, "birthdate")
                            attached_found = -1
                            If Len(bday) > 0 Then
                                age = Workout_Age(bday, dealer_date)
                                ' Ages above 139 skip the age test and fall through to the
                                ' position1 rule below, as do rows with no birthdate.
                                If age <= 139 Then
                                    ' With a threshold of 18, age 18 counts as adult and 17 as
                                    ' child; the comparison is age >= pass3 written for whole
                                    ' numbers.
                                    If age > pass3 - 1 Then
                                        Group_Adult_Count(nloc) += 1
                                    Else
                                        Group_Child_Count(nloc) += 1
                                    End If
                                    ' Leaves the search once the age has decided the count, which
                                    ' skips the position1 fallback so the person is not counted
                                    ' twice.
                                    Exit For
                                End If
                            End If
                            ' Fallback when age cannot be used: a position1 below 3 counts as
                            ' adult, anything else as child.
                            If Mrow(row, "position1") < 3 Then
                                Group_Adult_Count(nloc) += 1
                            Else
                                Group_Child_Count(nloc) += 1
                            End If
                            ' Each map number is stored once, so no later index could match and
                            ' the search can stop.
                            Exit For
                        End If
                    Next
                    ' attached_found stays 0 only when no entry in Group_Map_Number matches this
                    ' location.
                    If attached_found = 0 Then
                        ' The three Group_ arrays are parallel and must grow together, so index
                        ' nloc names the same map in each.
                        ReDim Preserve Group_Map_Number(UBound(Group_Map_Number) + 1)
                        ReDim Preserve Group_Adult_Count(UBound(Group_Adult_Count) + 1)
                        ReDim Preserve Group_Child_Count(UBound(Group_Child_Count) + 1)
                        ' ReDim Preserve leaves the new count slots at 0, so exactly one of the
                        ' two lines below makes this person the first count for the map.
                        Group_Map_Number(Group_Map_Number.GetUpperBound(0)) = location
                        bday = Mrow(row, "birthdate")
                        If Len(bday) > 0 Then
                            age = Workout_Age(bday, dealer_date)
                            ' A newly added map has no 139 age cap, unlike the branch for a map
                            ' already in the list.
                            If age > pass3 - 1 Then
                                Group_Adult_Count(Group_Adult_Count.GetUpperBound(0)) = 1
                            Else
                                Group_Child_Count(Group_Child_Count.GetUpperBound(0)) = 1
                            End If
                            attached_found = -1
                            ' Moves on to the next family row, skipping the position1 fallback
                            ' below because the age already decided the count.
                            Continue For
                        End If
                        ' Reached only when the birthdate is empty; the same position1 rule as for
                        ' an existing map.
                        If Mrow(row, "position1") < 3 Then
                            Group_Adult_Count(Group_Adult_Count.GetUpperBound(0)) = 1
                        Else
                            Group_Child_Count(Group_Child_Count.GetUpperBound(0)) = 1
                        End If
                    End If
                End If
            Next
' Each master row adds exactly once to attached or not_attached, so the two always sum to
' Total_Found.
done:
            If found = False Then
                not_attached += 1
            Else
                attached += 1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Drives one detail row per map entry.
    ''' </summary>
    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Incrementing before the test turns the starting -1 into index 0 on the first fetch.
        pos += 1
        ' pos moves one map per fetch; past the last index the report ends and pos returns to -1.
        ' With no maps the first fetch ends it.
        If pos > UBound(Group_Map_Number) Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
        ' Runs on every page footer format, so each page gets its own number.
        Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
        ' Runs each time the report header is about to print.
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        ' After EOF pos is -1 again, so the fields are blanked instead of indexing the arrays.
        If pos > -1 Then
            ' This found is the detail TextBox, not the Boolean local in ReportStart; the Integer
            ' is assigned through VB's implicit conversion to text.
            found.Text = Group_Map_Number(pos)
            A_Amount.Text = Group_Adult_Count(pos)
            ' The denominator is Total_Found, every master row, not the total for this map.
            A_percentage.Text = Percentage_Calc(Group_Adult_Count(pos), Total_Found)
            C_Amount.Text = Group_Child_Count(pos)
            ' A map's adult and child percentages are shares of all master rows, not of that map's
            ' people.
            C_Percentage.Text = Percentage_Calc(Group_Child_Count(pos), Total_Found)
        Else
            C_Amount.Text = ""
            C_Percentage.Text = ""
            A_Amount.Text = ""
            found.Text = ""
            A_percentage.Text = ""
        End If
    End Sub
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format
        ' The header formats after ReportStart has finished, so these totals are already complete.
        R_Total.Text = Total_Found
        ' Same denominator as the detail rows, so attached and not attached percentages share one
        ' base.
        r_With.Text = attached & " (" & Percentage_Calc(attached, Total_Found) & "%)"
        R_Without.Text = not_attached & " (" & Percentage_Calc(not_attached, Total_Found) & "%)"
    End Sub
End Class
