<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Library_Catalogue_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Library_Catalogue_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Title_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ISBN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.author = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.catagory = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.status_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.added_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.loan_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.resource = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.primary_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.comment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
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
        CType(Me.Title_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ISBN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.author, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.catagory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.status_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.added_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.loan_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.resource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.primary_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comment, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Title_a, Me.Id, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label1, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.ISBN, Me.author, Me.catagory, Me.status_a, Me.added_a, Me.loan_a, Me.resource, Me.primary_a, Me.comment, Me.Line1})
        Me.Detail1.Height = 2.114583!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.2755906!
        Me.Alpha_Label.Left = 0.1574803!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "alpha label"
        Me.Alpha_Label.Top = 1.771654!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 1.023622!
        '
        'Title_a
        '
        Me.Title_a.CanShrink = True
        Me.Title_a.Height = 0.1979167!
        Me.Title_a.Left = 0.03937009!
        Me.Title_a.Name = "Title_a"
        Me.Title_a.Style = "font-size: 12pt"
        Me.Title_a.Text = "Title"
        Me.Title_a.Top = 0.07874016!
        Me.Title_a.Width = 7.677166!
        '
        'Id
        '
        Me.Id.CanShrink = True
        Me.Id.Height = 0.1968504!
        Me.Id.Left = 1.535433!
        Me.Id.Name = "Id"
        Me.Id.Style = "font-size: 9.75pt"
        Me.Id.Text = Nothing
        Me.Id.Top = 0.3149607!
        Me.Id.Width = 0.9055119!
        '
        'Label2
        '
        Me.Label2.Height = 0.1968504!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.5905512!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label2.Text = "Author:"
        Me.Label2.Top = 0.5511811!
        Me.Label2.Width = 0.8661418!
        '
        'Label3
        '
        Me.Label3.Height = 0.1968504!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.5905512!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label3.Text = "Category"
        Me.Label3.Top = 0.7874016!
        Me.Label3.Width = 0.8661417!
        '
        'Label4
        '
        Me.Label4.Height = 0.1968504!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.5905512!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label4.Text = "Status:"
        Me.Label4.Top = 1.023622!
        Me.Label4.Width = 0.8661417!
        '
        'Label5
        '
        Me.Label5.Height = 0.1968504!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.5905512!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label5.Text = "Comment:"
        Me.Label5.Top = 1.259843!
        Me.Label5.Width = 0.8661417!
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.5905512!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "ID:"
        Me.Label1.Top = 0.3149607!
        Me.Label1.Width = 0.8661417!
        '
        'Label6
        '
        Me.Label6.Height = 0.1968504!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 2.520866!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label6.Text = "ISBN:"
        Me.Label6.Top = 0.3149607!
        Me.Label6.Width = 0.8661417!
        '
        'Label7
        '
        Me.Label7.Height = 0.1968504!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 2.520866!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label7.Text = "Added Date:"
        Me.Label7.Top = 1.023622!
        Me.Label7.Width = 0.8661417!
        '
        'Label8
        '
        Me.Label8.Height = 0.1968504!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 4.448819!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label8.Text = "Loan Period (days):"
        Me.Label8.Top = 1.023622!
        Me.Label8.Width = 1.456693!
        '
        'Label9
        '
        Me.Label9.Height = 0.1968504!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 6.599607!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label9.Text = "Copy:"
        Me.Label9.Top = 1.023622!
        Me.Label9.Width = 0.447638!
        '
        'Label10
        '
        Me.Label10.Height = 0.1968504!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.0!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label10.Text = "Asset Type:"
        Me.Label10.Top = 0.5511811!
        Me.Label10.Width = 0.9448819!
        '
        'ISBN
        '
        Me.ISBN.CanShrink = True
        Me.ISBN.Height = 0.1968504!
        Me.ISBN.Left = 3.448032!
        Me.ISBN.Name = "ISBN"
        Me.ISBN.Style = "font-size: 9.75pt"
        Me.ISBN.Text = Nothing
        Me.ISBN.Top = 0.3149607!
        Me.ISBN.Width = 2.457481!
        '
        'author
        '
        Me.author.CanShrink = True
        Me.author.Height = 0.1968504!
        Me.author.Left = 1.535433!
        Me.author.Name = "author"
        Me.author.Style = "font-size: 9.75pt"
        Me.author.Text = Nothing
        Me.author.Top = 0.5511811!
        Me.author.Width = 3.346457!
        '
        'catagory
        '
        Me.catagory.CanShrink = True
        Me.catagory.Height = 0.1968504!
        Me.catagory.Left = 1.535433!
        Me.catagory.Name = "catagory"
        Me.catagory.Style = "font-size: 9.75pt"
        Me.catagory.Text = Nothing
        Me.catagory.Top = 0.7874016!
        Me.catagory.Width = 6.181103!
        '
        'status_a
        '
        Me.status_a.CanShrink = True
        Me.status_a.Height = 0.1968504!
        Me.status_a.Left = 1.535433!
        Me.status_a.Name = "status_a"
        Me.status_a.Style = "font-size: 9.75pt"
        Me.status_a.Text = Nothing
        Me.status_a.Top = 1.023622!
        Me.status_a.Width = 0.9055118!
        '
        'added_a
        '
        Me.added_a.CanShrink = True
        Me.added_a.Height = 0.1968504!
        Me.added_a.Left = 3.448032!
        Me.added_a.Name = "added_a"
        Me.added_a.Style = "font-size: 9.75pt"
        Me.added_a.Text = Nothing
        Me.added_a.Top = 1.023622!
        Me.added_a.Width = 1.079528!
        '
        'loan_a
        '
        Me.loan_a.CanShrink = True
        Me.loan_a.Height = 0.1968504!
        Me.loan_a.Left = 5.984252!
        Me.loan_a.Name = "loan_a"
        Me.loan_a.Style = "font-size: 9.75pt"
        Me.loan_a.Text = Nothing
        Me.loan_a.Top = 1.023622!
        Me.loan_a.Width = 0.5511807!
        '
        'resource
        '
        Me.resource.CanShrink = True
        Me.resource.Height = 0.1968504!
        Me.resource.Left = 5.984252!
        Me.resource.Name = "resource"
        Me.resource.Style = "font-size: 9.75pt"
        Me.resource.Text = Nothing
        Me.resource.Top = 0.5511811!
        Me.resource.Width = 1.732284!
        '
        'primary_a
        '
        Me.primary_a.CanShrink = True
        Me.primary_a.Height = 0.1968504!
        Me.primary_a.Left = 7.125985!
        Me.primary_a.Name = "primary_a"
        Me.primary_a.Style = "font-size: 9.75pt"
        Me.primary_a.Text = Nothing
        Me.primary_a.Top = 1.023622!
        Me.primary_a.Width = 0.5905511!
        '
        'comment
        '
        Me.comment.CanShrink = True
        Me.comment.Height = 0.1968504!
        Me.comment.Left = 1.535433!
        Me.comment.Name = "comment"
        Me.comment.Style = "font-size: 9.75pt"
        Me.comment.Text = Nothing
        Me.comment.Top = 1.259843!
        Me.comment.Width = 6.206694!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.496063!
        Me.Line1.Width = 7.795278!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.795278!
        Me.Line1.Y1 = 1.496063!
        Me.Line1.Y2 = 1.496063!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 1.1875!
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
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Library Catalogue"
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
        Me.PageHeader1.Height = 0!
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
        'Library_Catalogue_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Script = vbCrLf & vbCrLf & vbCrLf & vbCrLf
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ISBN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.author, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.catagory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.status_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.added_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.loan_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.resource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.primary_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comment, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private WithEvents Title_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Id As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents ISBN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents author As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents catagory As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents status_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents added_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents loan_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents resource As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents primary_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents comment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
