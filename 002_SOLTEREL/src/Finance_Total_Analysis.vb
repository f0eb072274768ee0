' Lays out and fills a one-page ActiveReports section report of total, average, lowest non-zero
' and highest receipt amounts for one finance project over a date range. InitializeComponent
' builds the header, detail and footer layout. ReportStart computes the figures once and writes
' them into the detail labels. FetchData then yields a single record, so the detail section
' formats once. Header and footer content comes from shared helpers called in their event
' handlers.
Imports GrapeCity.ActiveReports.SectionReportModel
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Finance_Total_Analysis
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' Record cursor for FetchData. Starting at -1 makes the first fetch move it to 0 and report
	''' data; the second fetch moves it to 1 and ends the report. Detail1_Format passes it to
	''' Retrieve_Report_Names2.
	''' </summary>
	Private pos As Integer = -1

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	
	'ActiveReports overrides Dispose to clean up the components.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
	
	'Required by the ActiveReports Designer
	Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
	''' <summary>
	''' This and Children_name start hidden; only Retrieve_Report_Names2 in Detail1_Format works
	''' with them.
	''' </summary>
	Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Children_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
	
	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Finance_Total_Analysis))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Children_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.t_Start = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.t_Average = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.t_Lowest = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.t_highest = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.t_Total = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.t_End = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_project = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_Average, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_Lowest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_highest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_End, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_project, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.surname, Me.Adult_name, Me.Children_name, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label6, Me.Label7, Me.Line1, Me.t_Start, Me.t_Average, Me.t_Lowest, Me.t_highest, Me.t_Total, Me.t_End, Me.Label5, Me.a_project})
        Me.Detail1.Height = 4.135416!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.003937008!
        Me.Alpha_Label.Left = 0.0!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = Nothing
        Me.Alpha_Label.Top = 0.0!
        Me.Alpha_Label.Width = 7.283465!
        '
        'surname
        '
        Me.surname.Height = 0.1968504!
        Me.surname.Left = 0.07874016!
        Me.surname.Name = "surname"
        Me.surname.Style = "font-size: 12pt; font-weight: bold"
        Me.surname.Text = "Surname"
        Me.surname.Top = 2.834646!
        Me.surname.Visible = False
        Me.surname.Width = 7.125985!
        '
        'Adult_name
        '
        Me.Adult_name.CanShrink = True
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 0.1181102!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 3.070866!
        Me.Adult_name.Visible = False
        Me.Adult_name.Width = 4.837402!
        '
        'Children_name
        '
        Me.Children_name.CanShrink = True
        Me.Children_name.Height = 0.1968504!
        Me.Children_name.Left = 0.07874016!
        Me.Children_name.Name = "Children_name"
        Me.Children_name.Text = "Children"
        Me.Children_name.Top = 3.309449!
        Me.Children_name.Visible = False
        Me.Children_name.Width = 4.837402!
        '
        'Label1
        '
        Me.Label1.Height = 0.1770833!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 1.765748!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Total Amount Received"
        Me.Label1.Top = 0.8661418!
        Me.Label1.Width = 1.806021!
        '
        'Label2
        '
        Me.Label2.Height = 0.1770833!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.765863!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right"
        Me.Label2.Text = "Average Amount"
        Me.Label2.Top = 1.081349!
        Me.Label2.Width = 1.806021!
        '
        'Label3
        '
        Me.Label3.Height = 0.1770833!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.135827!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: right"
        Me.Label3.Text = "Lowest Non Zero Amount Received"
        Me.Label3.Top = 1.299213!
        Me.Label3.Width = 2.436057!
        '
        'Label4
        '
        Me.Label4.Height = 0.1770833!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 1.765748!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: right"
        Me.Label4.Text = "Highest Amount Received"
        Me.Label4.Top = 1.535434!
        Me.Label4.Width = 1.806021!
        '
        'Label6
        '
        Me.Label6.Height = 0.1770833!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 1.765749!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Start Date"
        Me.Label6.Top = 0.3937007!
        Me.Label6.Width = 1.806021!
        '
        'Label7
        '
        Me.Label7.Height = 0.1770833!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 1.765749!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: right"
        Me.Label7.Text = "End Date"
        Me.Label7.Top = 0.6307086!
        Me.Label7.Width = 1.806021!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.811024!
        Me.Line1.Width = 7.283465!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.283465!
        Me.Line1.Y1 = 1.811024!
        Me.Line1.Y2 = 1.811024!
        '
        't_Start
        '
        Me.t_Start.Height = 0.1770833!
        Me.t_Start.HyperLink = Nothing
        Me.t_Start.Left = 3.700788!
        Me.t_Start.Name = "t_Start"
        Me.t_Start.Style = "text-align: left"
        Me.t_Start.Text = ""
        Me.t_Start.Top = 0.3937007!
        Me.t_Start.Width = 1.806021!
        '
        't_Average
        '
        Me.t_Average.Height = 0.1770833!
        Me.t_Average.HyperLink = Nothing
        Me.t_Average.Left = 3.700788!
        Me.t_Average.Name = "t_Average"
        Me.t_Average.Style = "text-align: left"
        Me.t_Average.Text = ""
        Me.t_Average.Top = 1.081497!
        Me.t_Average.Width = 1.806021!
        '
        't_Lowest
        '
        Me.t_Lowest.Height = 0.1770833!
        Me.t_Lowest.HyperLink = Nothing
        Me.t_Lowest.Left = 3.700788!
        Me.t_Lowest.Name = "t_Lowest"
        Me.t_Lowest.Style = "text-align: left"
        Me.t_Lowest.Text = ""
        Me.t_Lowest.Top = 1.299213!
        Me.t_Lowest.Width = 1.806021!
        '
        't_highest
        '
        Me.t_highest.Height = 0.1770833!
        Me.t_highest.HyperLink = Nothing
        Me.t_highest.Left = 3.700788!
        Me.t_highest.Name = "t_highest"
        Me.t_highest.Style = "text-align: left"
        Me.t_highest.Text = ""
        Me.t_highest.Top = 1.535434!
        Me.t_highest.Width = 1.806021!
        '
        't_Total
        '
        Me.t_Total.Height = 0.1770833!
        Me.t_Total.HyperLink = Nothing
        Me.t_Total.Left = 3.700788!
        Me.t_Total.Name = "t_Total"
        Me.t_Total.Style = "text-align: left"
        Me.t_Total.Text = ""
        Me.t_Total.Top = 0.8661418!
        Me.t_Total.Width = 1.806021!
        '
        't_End
        '
        Me.t_End.Height = 0.1770833!
        Me.t_End.HyperLink = Nothing
        Me.t_End.Left = 3.700788!
        Me.t_End.Name = "t_End"
        Me.t_End.Style = "text-align: left"
        Me.t_End.Text = ""
        Me.t_End.Top = 0.6307086!
        Me.t_End.Width = 1.806021!
        '
        'Label5
        '
        Me.Label5.Height = 0.1770833!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 1.765748!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: right"
        Me.Label5.Text = "Finance Project"
        Me.Label5.Top = 0.1665355!
        Me.Label5.Width = 1.806021!
        '
        'a_project
        '
        Me.a_project.Height = 0.1770833!
        Me.a_project.HyperLink = Nothing
        Me.a_project.Left = 3.700788!
        Me.a_project.Name = "a_project"
        Me.a_project.Style = "text-align: left"
        Me.a_project.Text = ""
        Me.a_project.Top = 0.1665355!
        Me.a_project.Width = 3.031497!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 1.447916!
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
        Me.Title.Width = 5.619292!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Total Finance Analysis"
        Me.Report_Name.Top = 0.0!
        Me.Report_Name.Width = 5.619292!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 5.682284!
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
        Me.Header_line.Width = 7.283465!
        Me.Header_line.X1 = 0.0!
        Me.Header_line.X2 = 7.283465!
        Me.Header_line.Y1 = 0.5511811!
        Me.Header_line.Y2 = 0.5511811!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0.0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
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
        Me.Page_Number.Left = 6.702363!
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
        Me.thin_line.Width = 7.283465!
        Me.thin_line.X1 = 0.0!
        Me.thin_line.X2 = 7.283465!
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
        Me.thick_line.Width = 7.283465!
        Me.thick_line.X1 = 0.0!
        Me.thick_line.X2 = 7.283465!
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
        Me.Footer_vision.Width = 6.702363!
        '
        'Finance_Total_Analysis
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.322835!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; " &
                    "font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "He" &
                    "ading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_Average, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_Lowest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_highest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_End, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_project, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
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
	Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents t_Total As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents t_Average As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents t_Lowest As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents t_highest As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents t_Start As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents t_End As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents a_project As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        ' SETUP THE REPORT AS DEFINED BY SOLTEREL
        Call Setup_Report(Me, 0, 1, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' SETUP DATA TABLES
        Call Setup_Report_Data_Tables()

        ' The labels take the dates before Fix_actual_Dates is called, so they show the dates as
        ' passed in, even if that call changes them.
        t_Start.Text = Receipt_From_Date
        t_End.Text = Receipt_To_Date

        Dim highest, lowest As Single
        Dim amt_count As Integer
        Dim subtotal, avg As Decimal
        ' Sentinels that any real amount replaces. They are reset to 0 below if nothing replaced
        ' them.
        highest = -9999
        lowest = 100000000
        amt_count = 0
        subtotal = 0

        Fix_actual_Dates(Receipt_From_Date, Receipt_To_Date)

        ' OPEN THE FINANCIAL INDIVIDUAL TABLE
        Call OpenSV("SELECT * FROM [Qry_finance_individual_analysis] WHERE" _
 & " [finance_project_id]=" & pass2 _
 & " AND ([finance_date]>= #" & Receipt_From_Date & "# AND [finance_date]<=  #" & Receipt_To_Date & "#);")

        ' OPEN THE finance_pin_order
        Call OpenSV2("Qry_finance_pin_order")

        Dim j, id As Integer
        Dim amt As Decimal

        ' When MaxRowSV is -1 the loop is skipped and both extremes are set to 0 directly.
        If MaxRowSV = -1 Then
            highest = 0
            lowest = 0
        Else

            For j = 0 To Master_Table.Rows.Count - 1
                ' Column 3 of each master row is taken as the person id. A person counts only if
                ' the pin-order table has a row for them.
                id = Master_Table.Rows(j).Item(3)
                If LRow2("person_id=" & id).length > 0 Then
                    For Each Row As Object In LRow("person_id =" & id)
                        ' Every matching receipt row adds to the total and the count, even a zero
                        ' amount.
                        amt = Mrow(Row, "Data")

                        ' Only positive amounts can become the lowest, so zeros never show as
                        ' "Lowest Non Zero". Any amount, zero included, can become the highest.
                        ' With amounts 0, 25 and 75: lowest 25, highest 75, total 100, count 3.
                        If amt > 0 Then
                            If amt < lowest Then
                                lowest = amt
                            End If

                        End If
                        If amt > highest Then
                            highest = amt

                        End If

                        subtotal = subtotal + amt
                        amt_count = amt_count + 1
                    Next


                End If  ' this is the check to see if we have something in this row
            Next

        End If

        ' Without these resets an empty range or all-zero amounts would print the sentinels.
        If lowest = 100000000 Then
            lowest = 0
        End If
        If highest = -9999 Then
            highest = 0
        End If
        ' avg is computed only when there are rows and a positive total; otherwise it keeps its
        ' default of 0. For total 100 over 3 rows, avg is 33.33… and FormatCurrency rounds it for
        ' display.
        If amt_count > 0 Then
            If subtotal > 0 Then
                avg = subtotal / amt_count
            End If
        End If


        a_project.Text = PassB

        ' The two True arguments make FormatCurrency show a leading zero and put negative values
        ' in parentheses.
        t_Total.Text = FormatCurrency(subtotal, , , True, True)
        t_Average.Text = FormatCurrency(avg, , , True, True)
        t_Lowest.Text = FormatCurrency(lowest, , , True, True)
        t_highest.Text = FormatCurrency(highest, , , True, True)


    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Returns one record and then EOF, so the detail section prints exactly once.
        pos = pos + 1

        If pos > 0 Then
            eArgs.EOF = True
            Exit Sub
        End If

        ' If there are more records then set eArgs.EOF to false
        eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format


        ' Runs for every page footer, so the page number updates on each page.
        Call Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint


        ' fill the header on the page
        Call Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim X1, x2 As Integer
        ' j is passed as 3 to Retrieve_Report_Names2, the same column index that ReportStart reads
        ' as the person id.
        Dim j As Integer = 3

        ' retrieve the name of the adult/children

        If Retrieve_Report_Names2(X1, x2, pos, j, surname, Detail1, Alpha_Label, Adult_name, Children_name) = -1 Then

            ' if we come here then the display_variable is Nothing so we do not print anything
            Call Make_All_Objects_Invisible(Me)

            ' A return of -1 hides every object in the report and leaves this section blank.
            Exit Sub
        End If

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format


    End Sub


    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader1.Format


    End Sub

End Class
