<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Class_Total_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Class_Total_Report))
		Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Class_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.T_Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
		Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
		Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
		Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
		Me.CrossSectionLine2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
		Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Class_Name, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.T_Total, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail1
		'
		Me.Detail1.CanShrink = True
		Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Class_Name, Me.T_Total, Me.Line1})
		Me.Detail1.Height = 2.559056!
		Me.Detail1.Name = "Detail1"
		'
		'Alpha_Label
		'
		Me.Alpha_Label.CanShrink = True
		Me.Alpha_Label.Height = 0.2755906!
		Me.Alpha_Label.Left = 0.2362205!
		Me.Alpha_Label.Name = "Alpha_Label"
		Me.Alpha_Label.Style = "font-size: 12pt"
		Me.Alpha_Label.Text = "alpha label"
		Me.Alpha_Label.Top = 2.283465!
		Me.Alpha_Label.Visible = False
		Me.Alpha_Label.Width = 1.023622!
		'
		'Class_Name
		'
		Me.Class_Name.CanShrink = True
		Me.Class_Name.Height = 0.1979167!
		Me.Class_Name.Left = 0!
		Me.Class_Name.Name = "Class_Name"
		Me.Class_Name.Style = "font-size: 9.75pt; font-weight: normal"
		Me.Class_Name.Text = "Class_Name"
		Me.Class_Name.Top = 0!
		Me.Class_Name.Width = 3.779528!
		'
		'T_Total
		'
		Me.T_Total.CanShrink = True
		Me.T_Total.Height = 0.1979167!
		Me.T_Total.Left = 3.818898!
		Me.T_Total.Name = "T_Total"
		Me.T_Total.Style = "font-size: 9.75pt; font-weight: normal; text-align: center"
		Me.T_Total.Text = "Total"
		Me.T_Total.Top = 0.0003937008!
		Me.T_Total.Width = 0.8661414!
		'
		'Line1
		'
		Me.Line1.Height = 0!
		Me.Line1.Left = 0!
		Me.Line1.LineWeight = 1.0!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 0.1984252!
		Me.Line1.Width = 7.795275!
		Me.Line1.X1 = 0!
		Me.Line1.X2 = 7.795275!
		Me.Line1.Y1 = 0.1984252!
		Me.Line1.Y2 = 0.1984252!
		'
		'ReportHeader1
		'
		Me.ReportHeader1.CanShrink = True
		Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
		Me.ReportHeader1.Height = 0.59375!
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
		Me.Title.Width = 6.062993!
		'
		'Report_Name
		'
		Me.Report_Name.CanShrink = True
		Me.Report_Name.Height = 0.2594488!
		Me.Report_Name.Left = 0!
		Me.Report_Name.Name = "Report_Name"
		Me.Report_Name.Style = "font-size: 12pt; font-style: normal"
		Me.Report_Name.Text = "Class Total Report"
		Me.Report_Name.Top = 0!
		Me.Report_Name.Width = 6.062993!
		'
		'Logo
		'
		Me.Logo.Height = 0.4972441!
		Me.Logo.HyperLink = Nothing
		Me.Logo.ImageData = Nothing
		Me.Logo.Left = 6.161418!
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
		'ReportFooter1
		'
		Me.ReportFooter1.CanShrink = True
		Me.ReportFooter1.Height = 0!
		Me.ReportFooter1.Name = "ReportFooter1"
		'
		'PageHeader1
		'
		Me.PageHeader1.CanShrink = True
		Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.CrossSectionLine1, Me.CrossSectionLine2, Me.Label1, Me.Label2, Me.Line2})
		Me.PageHeader1.Height = 0.1980315!
		Me.PageHeader1.Name = "PageHeader1"
		'
		'CrossSectionLine1
		'
		Me.CrossSectionLine1.Bottom = 0!
		Me.CrossSectionLine1.Left = 3.818898!
		Me.CrossSectionLine1.LineWeight = 1.0!
		Me.CrossSectionLine1.Name = "CrossSectionLine1"
		Me.CrossSectionLine1.Top = 0!
		'
		'CrossSectionLine2
		'
		Me.CrossSectionLine2.Bottom = 0!
		Me.CrossSectionLine2.Left = 4.68504!
		Me.CrossSectionLine2.LineWeight = 1.0!
		Me.CrossSectionLine2.Name = "CrossSectionLine2"
		Me.CrossSectionLine2.Top = 0!
		'
		'Label1
		'
		Me.Label1.Height = 0.1968504!
		Me.Label1.HyperLink = Nothing
		Me.Label1.Left = 0!
		Me.Label1.Name = "Label1"
		Me.Label1.Style = "font-size: 9.75pt; font-weight: bold"
		Me.Label1.Text = "Class"
		Me.Label1.Top = 0!
		Me.Label1.Width = 0.8437008!
		'
		'Label2
		'
		Me.Label2.Height = 0.1968504!
		Me.Label2.HyperLink = Nothing
		Me.Label2.Left = 3.818898!
		Me.Label2.Name = "Label2"
		Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
		Me.Label2.Text = "Total"
		Me.Label2.Top = 0.001181102!
		Me.Label2.Width = 0.8661417!
		'
		'Line2
		'
		Me.Line2.Height = 0!
		Me.Line2.Left = 0!
		Me.Line2.LineWeight = 3.0!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 0.1968504!
		Me.Line2.Width = 7.795279!
		Me.Line2.X1 = 0!
		Me.Line2.X2 = 7.795279!
		Me.Line2.Y1 = 0.1968504!
		Me.Line2.Y2 = 0.1968504!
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
		Me.Page_Number.Left = 7.161024!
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
		Me.Footer_vision.Width = 7.047245!
		'
		'Class_Total_Report
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.795275!
		Me.Script = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.ScriptLanguage = "VB.NET"
		Me.Sections.Add(Me.ReportHeader1)
		Me.Sections.Add(Me.PageHeader1)
		Me.Sections.Add(Me.Detail1)
		Me.Sections.Add(Me.PageFooter1)
		Me.Sections.Add(Me.ReportFooter1)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & "lic", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
		CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Class_Name, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.T_Total, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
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
	Private WithEvents Class_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents T_Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents CrossSectionLine1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
	Private WithEvents CrossSectionLine2 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
	Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
