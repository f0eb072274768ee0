<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Finance_People_Analysis_report
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Finance_People_Analysis_report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Children_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.a_Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.a_Average = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.a_pin = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.a_records = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.t_Start = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.t_End = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_project = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_Average, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_pin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_records, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_End, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_project, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.surname, Me.Adult_name, Me.Children_name, Me.a_Total, Me.a_Average, Me.a_pin, Me.a_records})
        Me.Detail1.Height = 4.135416!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.003937008!
        Me.Alpha_Label.Left = 0!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = Nothing
        Me.Alpha_Label.Top = 0!
        Me.Alpha_Label.Width = 7.283465!
        '
        'surname
        '
        Me.surname.Height = 0.1968504!
        Me.surname.Left = 0.7086615!
        Me.surname.Name = "surname"
        Me.surname.Style = "font-size: 9.75pt; font-weight: normal"
        Me.surname.Text = "Surname"
        Me.surname.Top = 0.003937008!
        Me.surname.Width = 1.574803!
        '
        'Adult_name
        '
        Me.Adult_name.CanShrink = True
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 2.322835!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0.003937008!
        Me.Adult_name.Width = 1.614174!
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
        'a_Total
        '
        Me.a_Total.CanShrink = True
        Me.a_Total.Height = 0.1968504!
        Me.a_Total.Left = 3.937008!
        Me.a_Total.Name = "a_Total"
        Me.a_Total.Text = "total"
        Me.a_Total.Top = 0.003937008!
        Me.a_Total.Width = 1.062992!
        '
        'a_Average
        '
        Me.a_Average.CanShrink = True
        Me.a_Average.Height = 0.1968504!
        Me.a_Average.Left = 5.118111!
        Me.a_Average.Name = "a_Average"
        Me.a_Average.Text = "Average"
        Me.a_Average.Top = 0.003937008!
        Me.a_Average.Width = 1.048819!
        '
        'a_pin
        '
        Me.a_pin.CanShrink = True
        Me.a_pin.Height = 0.1968504!
        Me.a_pin.Left = 0.07874016!
        Me.a_pin.Name = "a_pin"
        Me.a_pin.Text = "pin"
        Me.a_pin.Top = 0.003937008!
        Me.a_pin.Width = 0.5905512!
        '
        'a_records
        '
        Me.a_records.CanShrink = True
        Me.a_records.Height = 0.1968504!
        Me.a_records.Left = 6.299213!
        Me.a_records.Name = "a_records"
        Me.a_records.Text = "Records"
        Me.a_records.Top = 0.003937008!
        Me.a_records.Width = 0.8771653!
        '
        'Label6
        '
        Me.Label6.Height = 0.1770833!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 1.636614!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Start Date"
        Me.Label6.Top = 0.8937008!
        Me.Label6.Width = 1.806299!
        '
        'Label7
        '
        Me.Label7.Height = 0.1770833!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 1.636615!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: right"
        Me.Label7.Text = "End Date"
        Me.Label7.Top = 1.130709!
        Me.Label7.Width = 1.806021!
        '
        't_Start
        '
        Me.t_Start.Height = 0.1770833!
        Me.t_Start.HyperLink = Nothing
        Me.t_Start.Left = 3.571654!
        Me.t_Start.Name = "t_Start"
        Me.t_Start.Style = "text-align: left"
        Me.t_Start.Text = ""
        Me.t_Start.Top = 0.8937007!
        Me.t_Start.Width = 1.806021!
        '
        't_End
        '
        Me.t_End.Height = 0.1770833!
        Me.t_End.HyperLink = Nothing
        Me.t_End.Left = 3.571654!
        Me.t_End.Name = "t_End"
        Me.t_End.Style = "text-align: left"
        Me.t_End.Text = ""
        Me.t_End.Top = 1.130709!
        Me.t_End.Width = 1.806021!
        '
        'Label5
        '
        Me.Label5.Height = 0.1770833!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 1.636614!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: right"
        Me.Label5.Text = "Finance Project"
        Me.Label5.Top = 0.6665355!
        Me.Label5.Width = 1.806021!
        '
        'a_project
        '
        Me.a_project.Height = 0.1770833!
        Me.a_project.HyperLink = Nothing
        Me.a_project.Left = 3.571654!
        Me.a_project.Name = "a_project"
        Me.a_project.Style = "text-align: left"
        Me.a_project.Text = ""
        Me.a_project.Top = 0.6665355!
        Me.a_project.Width = 3.031497!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.a_project, Me.t_Start, Me.t_End, Me.Label5, Me.Label7, Me.Label6, Me.Line1})
        Me.ReportHeader1.Height = 2.03125!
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
        Me.Title.Width = 5.619292!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "People Analysis"
        Me.Report_Name.Top = 0!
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
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0!
        Me.Header_line.LineWeight = 1!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.5511811!
        Me.Header_line.Width = 7.283465!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 7.283465!
        Me.Header_line.Y1 = 0.5511811!
        Me.Header_line.Y2 = 0.5511811!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.377953!
        Me.Line1.Width = 7.283465!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.283465!
        Me.Line1.Y1 = 1.377953!
        Me.Line1.Y2 = 1.377953!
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Line2, Me.Label4, Me.Label8})
        Me.PageHeader1.Height = 0.3854167!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.07874016!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "P.I.N."
        Me.Label1.Top = 0.03937008!
        Me.Label1.Width = 0.4330709!
        '
        'Label2
        '
        Me.Label2.Height = 0.1968504!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.937008!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "Total"
        Me.Label2.Top = 0.03937008!
        Me.Label2.Width = 0.4330709!
        '
        'Label3
        '
        Me.Label3.Height = 0.1968504!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 5.118111!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = ""
        Me.Label3.Text = "Average"
        Me.Label3.Top = 0.03937008!
        Me.Label3.Width = 0.7976382!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.2362205!
        Me.Line2.Width = 7.283465!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.283465!
        Me.Line2.Y1 = 0.2362205!
        Me.Line2.Y2 = 0.2362205!
        '
        'Label4
        '
        Me.Label4.Height = 0.1968504!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.7086615!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = "Name"
        Me.Label4.Top = 0.03937008!
        Me.Label4.Width = 0.7149607!
        '
        'Label8
        '
        Me.Label8.Height = 0.1968504!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 6.299213!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Record Count"
        Me.Label8.Top = 0.03937008!
        Me.Label8.Width = 0.9448817!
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
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 7.283465!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.283465!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 7.283465!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.283465!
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
        Me.Footer_vision.Width = 6.702363!
        '
        'Finance_People_Analysis_report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.292816!
        Me.Script = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_Average, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_pin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_records, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_End, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_project, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Children_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents t_Start As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents t_End As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_project As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents a_Average As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents a_pin As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_records As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
