Imports GrapeCity.ActiveReports

Partial Public Class ChildSafe_Analysis_Report
	Inherits SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChildSafe_Analysis_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.found = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.amount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.percentage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.t_found = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.found, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_found, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnCount = 2
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.found, Me.amount, Me.percentage, Me.Alpha_Label})
        Me.Detail1.Height = 0.7916661!
        Me.Detail1.Name = "Detail1"
        '
        'found
        '
        Me.found.CanShrink = True
        Me.found.Height = 0.1968504!
        Me.found.Left = 0!
        Me.found.Name = "found"
        Me.found.Text = Nothing
        Me.found.Top = 0!
        Me.found.Width = 2.677166!
        '
        'amount
        '
        Me.amount.CanShrink = True
        Me.amount.Height = 0.1968504!
        Me.amount.Left = 2.755906!
        Me.amount.Name = "amount"
        Me.amount.Style = "text-align: right"
        Me.amount.Text = Nothing
        Me.amount.Top = 0!
        Me.amount.Width = 0.5905511!
        '
        'percentage
        '
        Me.percentage.CanShrink = True
        Me.percentage.Height = 0.1968504!
        Me.percentage.Left = 3.385827!
        Me.percentage.Name = "percentage"
        Me.percentage.Style = "text-align: right"
        Me.percentage.Text = Nothing
        Me.percentage.Top = 0!
        Me.percentage.Width = 0.472441!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.1968504!
        Me.Alpha_Label.Left = 0!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Text = Nothing
        Me.Alpha_Label.Top = 0.472441!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 2.677166!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Label5, Me.t_found})
        Me.ReportHeader1.Height = 0.8437497!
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
        Me.Title.Width = 6.102363!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Child Safe Analysis Report"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 6.102363!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.181103!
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
        'Label5
        '
        Me.Label5.Height = 0.1770833!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "Total People Found"
        Me.Label5.Top = 0.614567!
        Me.Label5.Width = 1.259843!
        '
        't_found
        '
        Me.t_found.Height = 0.1770833!
        Me.t_found.HyperLink = Nothing
        Me.t_found.Left = 1.364567!
        Me.t_found.Name = "t_found"
        Me.t_found.Style = ""
        Me.t_found.Text = ""
        Me.t_found.Top = 0.614567!
        Me.t_found.Width = 0.9188976!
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Line1})
        Me.PageHeader1.Height = 0.2604167!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1770833!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 2.874016!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "Amount"
        Me.Label1.Top = 0!
        Me.Label1.Width = 0.5416667!
        '
        'Label2
        '
        Me.Label2.Height = 0.1770833!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.622047!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "%"
        Me.Label2.Top = 0!
        Me.Label2.Width = 0.2362205!
        '
        'Label3
        '
        Me.Label3.Height = 0.1770833!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 6.811025!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = ""
        Me.Label3.Text = "Amount"
        Me.Label3.Top = 0!
        Me.Label3.Width = 0.5416667!
        '
        'Label4
        '
        Me.Label4.Height = 0.1770833!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 7.559055!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = "%"
        Me.Label4.Top = 0!
        Me.Label4.Width = 0.2362206!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1968504!
        Me.Line1.Width = 7.795278!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.795278!
        Me.Line1.Y1 = 0.1968504!
        Me.Line1.Y2 = 0.1968504!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.59375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.150394!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937008!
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
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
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
        'ChildSafe_Analysis_Report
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; f" & _
                    "ont-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.found, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_found, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail1 As SectionReportModel.Detail
    Private WithEvents ReportHeader1 As SectionReportModel.ReportHeader
    Private WithEvents Title As SectionReportModel.TextBox
    Private WithEvents Report_Name As SectionReportModel.TextBox
    Private WithEvents Header_line As SectionReportModel.Line
    Private WithEvents Logo As SectionReportModel.Picture
    Private WithEvents ReportFooter1 As SectionReportModel.ReportFooter
    Private WithEvents PageHeader1 As SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As SectionReportModel.PageFooter
    Private WithEvents Page_Number As SectionReportModel.Label
    Private WithEvents thin_line As SectionReportModel.Line
    Private WithEvents thick_line As SectionReportModel.Line
    Private WithEvents Footer_vision As SectionReportModel.TextBox
	Private WithEvents found As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents amount As SectionReportModel.TextBox
    Private WithEvents percentage As SectionReportModel.TextBox
    Private WithEvents Label1 As SectionReportModel.Label
    Private WithEvents Label2 As SectionReportModel.Label
    Private WithEvents Label3 As SectionReportModel.Label
    Private WithEvents Label4 As SectionReportModel.Label
    Private WithEvents Line1 As SectionReportModel.Line
    Private WithEvents Label5 As SectionReportModel.Label
    Private WithEvents t_found As SectionReportModel.Label
    Private WithEvents Alpha_Label As SectionReportModel.TextBox
End Class
