Imports GrapeCity.ActiveReports.SectionReportModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Library_BarCode_3_Report
  Inherits GrapeCity.ActiveReports.SectionReport
  Private WithEvents Detail1 As Detail

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    MyBase.Dispose(disposing)
  End Sub

  Private WithEvents ReportHeader1 As ReportHeader
  Private WithEvents Title As TextBox
  Private WithEvents Report_Name As TextBox
  Private WithEvents Header_line As Line
  Private WithEvents Logo As Picture
  Private WithEvents ReportFooter1 As ReportFooter
  Private WithEvents PageHeader1 As PageHeader
  Private WithEvents PageFooter1 As PageFooter
  Private WithEvents Page_Number As Label
  Private WithEvents thin_line As Line
  Private WithEvents thick_line As Line
  Private WithEvents Footer_vision As TextBox
  Private WithEvents Alpha_Label As TextBox
  Private WithEvents Title_a As TextBox
  Private WithEvents Id As TextBox
  Private WithEvents Label1 As Label
  Private WithEvents Label10 As Label
  Private WithEvents resource As TextBox
  Private WithEvents Barcode1 As Barcode
  Private WithEvents Catagory As TextBox
  Private WithEvents Label2 As Label

  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Library_BarCode_3_Report))
    Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Title_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.resource = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Barcode1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
    Me.Catagory = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.resource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Catagory, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.Detail1.ColumnCount = 3
    Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Title_a, Me.Id, Me.Label1, Me.Label10, Me.resource, Me.Barcode1, Me.Catagory, Me.Label2})
    Me.Detail1.Height = 2.125985!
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
    Me.Alpha_Label.Top = 1.850394!
    Me.Alpha_Label.Visible = False
    Me.Alpha_Label.Width = 1.023622!
    '
    'Title_a
    '
    Me.Title_a.CanShrink = True
    Me.Title_a.Height = 0.1574803!
    Me.Title_a.Left = 0.0!
    Me.Title_a.Name = "Title_a"
    Me.Title_a.Style = "font-family: Microsoft Sans Serif; font-size: 8.25pt; ddo-char-set: 0"
    Me.Title_a.Text = "Title"
    Me.Title_a.Top = 0.984252!
    Me.Title_a.Width = 2.519685!
    '
    'Id
    '
    Me.Id.CanShrink = True
    Me.Id.Height = 0.1574803!
    Me.Id.Left = 0.2362205!
    Me.Id.Name = "Id"
    Me.Id.Style = "font-family: Microsoft Sans Serif; font-size: 8.25pt; ddo-char-set: 0"
    Me.Id.Text = Nothing
    Me.Id.Top = 0.5905512!
    Me.Id.Width = 0.5905513!
    '
    'Label1
    '
    Me.Label1.Height = 0.1574803!
    Me.Label1.HyperLink = Nothing
    Me.Label1.Left = 5.960464E-08!
    Me.Label1.Name = "Label1"
    Me.Label1.Style = "font-family: Microsoft Sans Serif; font-size: 8.25pt; font-weight: normal; text-" &
    "align: left; ddo-char-set: 0"
    Me.Label1.Text = "ID:"
    Me.Label1.Top = 0.5905512!
    Me.Label1.Width = 0.2192912!
    '
    'Label10
    '
    Me.Label10.Height = 0.1574803!
    Me.Label10.HyperLink = Nothing
    Me.Label10.Left = 0.8661418!
    Me.Label10.Name = "Label10"
    Me.Label10.Style = "font-family: Microsoft Sans Serif; font-size: 8.25pt; font-weight: normal; text-" &
    "align: right; ddo-char-set: 0"
    Me.Label10.Text = "Asset Type:"
    Me.Label10.Top = 0.5905512!
    Me.Label10.Width = 0.6976379!
    '
    'resource
    '
    Me.resource.CanShrink = True
    Me.resource.Height = 0.1574803!
    Me.resource.Left = 1.614173!
    Me.resource.Name = "resource"
    Me.resource.Style = "font-family: Microsoft Sans Serif; font-size: 8.25pt; ddo-char-set: 0"
    Me.resource.Text = Nothing
    Me.resource.Top = 0.5905512!
    Me.resource.Width = 0.905512!
    '
    'Barcode1
    '
    Me.Barcode1.Font = New System.Drawing.Font("Courier New", 8.0!)
    Me.Barcode1.Height = 0.472441!
    Me.Barcode1.Left = 0.03937008!
    Me.Barcode1.Name = "Barcode1"
    Me.Barcode1.NarrowBarWidth = 1.0!
    Me.Barcode1.QuietZoneBottom = 0.0!
    Me.Barcode1.QuietZoneLeft = 0.0!
    Me.Barcode1.QuietZoneRight = 0.0!
    Me.Barcode1.QuietZoneTop = 0.0!
    Me.Barcode1.Text = "Barcode1"
    Me.Barcode1.Top = 0.07874012!
    Me.Barcode1.Width = 2.480315!
    '
    'Catagory
    '
    Me.Catagory.CanShrink = True
    Me.Catagory.Height = 0.1574803!
    Me.Catagory.Left = 0.5905512!
    Me.Catagory.Name = "Catagory"
    Me.Catagory.Style = "font-family: Microsoft Sans Serif; font-size: 8.25pt; ddo-char-set: 0"
    Me.Catagory.Text = "Category"
    Me.Catagory.Top = 0.7874016!
    Me.Catagory.Width = 1.929134!
    '
    'Label2
    '
    Me.Label2.Height = 0.1574803!
    Me.Label2.HyperLink = Nothing
    Me.Label2.Left = 0.0!
    Me.Label2.Name = "Label2"
    Me.Label2.Style = "font-family: Microsoft Sans Serif; font-size: 8.25pt; font-weight: normal; text-" &
    "align: left; ddo-char-set: 0"
    Me.Label2.Text = "Category:"
    Me.Label2.Top = 0.7874016!
    Me.Label2.Width = 0.5511811!
    '
    'ReportHeader1
    '
    Me.ReportHeader1.CanShrink = True
    Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
    Me.ReportHeader1.Height = 1.375!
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
    Me.Title.Width = 6.062993!
    '
    'Report_Name
    '
    Me.Report_Name.CanShrink = True
    Me.Report_Name.Height = 0.2594488!
    Me.Report_Name.Left = 0.0!
    Me.Report_Name.Name = "Report_Name"
    Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
    Me.Report_Name.Text = "Barcode Report 3"
    Me.Report_Name.Top = 0.0!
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
    Me.Header_line.Width = 7.795275!
    Me.Header_line.X1 = 0.0!
    Me.Header_line.X2 = 7.795275!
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
    Me.Page_Number.Left = 7.161024!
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
    'Library_BarCode_3_Report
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
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: nor" &
    "mal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
    "lic", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
    CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Title_a, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Id, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.resource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Catagory, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

End Class
