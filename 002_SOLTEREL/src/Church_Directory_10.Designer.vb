<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Church_Directory_10
	Inherits GrapeCity.ActiveReports.SectionReport
	''' <summary>
	'''Required by the ActiveReports Designer
	''' </summary>
	Private designerPlaceholderDeclaration As System.Object

	''' <summary>
	''' Clean up any resources being used.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

   Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

	''' <summary>
	'''Required by the ActiveReports Designer
	''' </summary>
	''' <remarks>
	'''Modifications can be made using the ActiveReports Designer.
	'''Do not modify it using the code editor.
	''' </remarks>
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Church_Directory_10))
      Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
      Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.F_Phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.children_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
      Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
      Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
      Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
      Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
      Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.children_Name, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
      '
      'Detail1
      '
      Me.Detail1.CanShrink = True
      Me.Detail1.ColumnCount = 2
      Me.Detail1.ColumnSpacing = 0.3937008!
      Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Adult_name, Me.Alpha_Label, Me.Address, Me.F_Phone, Me.children_Name})
      Me.Detail1.Height = 1.927083!
      Me.Detail1.Name = "Detail1"
      '
      'surname
      '
      Me.surname.Height = 0.2059055!
      Me.surname.Left = 0!
      Me.surname.Name = "surname"
      Me.surname.Style = "font-size: 9.75pt; font-weight: bold"
      Me.surname.Text = "Surname"
      Me.surname.Top = 0.06535433!
      Me.surname.Width = 2.139764!
      '
      'Adult_name
      '
      Me.Adult_name.CanShrink = True
      Me.Adult_name.Height = 0.1759843!
      Me.Adult_name.Left = 0.268504!
      Me.Adult_name.Name = "Adult_name"
      Me.Adult_name.Style = "font-size: 9.75pt; vertical-align: top"
      Me.Adult_name.Text = "Adult Name"
      Me.Adult_name.Top = 0.2712598!
      Me.Adult_name.Width = 1.538189!
      '
      'Alpha_Label
      '
      Me.Alpha_Label.CanShrink = True
      Me.Alpha_Label.Height = 1.862645E-09!
      Me.Alpha_Label.Left = 0!
      Me.Alpha_Label.Name = "Alpha_Label"
      Me.Alpha_Label.Style = "font-size: 12pt"
      Me.Alpha_Label.Text = Nothing
      Me.Alpha_Label.Top = 0.06535432!
      Me.Alpha_Label.Width = 5.273229!
      '
      'Address
      '
      Me.Address.Height = 0.3464567!
      Me.Address.Left = 1.907087!
      Me.Address.Name = "Address"
      Me.Address.Style = "vertical-align: top"
      Me.Address.Text = "Address"
      Me.Address.Top = 0.2712599!
      Me.Address.Width = 1.962205!
      '
      'F_Phone
      '
      Me.F_Phone.Height = 0.1759842!
      Me.F_Phone.Left = 3.946457!
      Me.F_Phone.Name = "F_Phone"
      Me.F_Phone.Style = "font-size: 9.75pt; text-align: right"
      Me.F_Phone.Text = "Phone"
      Me.F_Phone.Top = 0.2712599!
      Me.F_Phone.Width = 1.411024!
      '
      'children_Name
      '
      Me.children_Name.CanShrink = True
      Me.children_Name.Height = 0.1759842!
      Me.children_Name.Left = 0.268504!
      Me.children_Name.Name = "children_Name"
      Me.children_Name.Style = "vertical-align: top; ddo-font-vertical: none"
      Me.children_Name.Text = "Children Name"
      Me.children_Name.Top = 0.4610237!
      Me.children_Name.Width = 1.538189!
      '
      'ReportHeader1
      '
      Me.ReportHeader1.CanShrink = True
      Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Header_line, Me.Logo})
      Me.ReportHeader1.Height = 1.59375!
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
      Me.Title.Width = 9.494489!
      '
      'Report_Name
      '
      Me.Report_Name.CanShrink = True
      Me.Report_Name.Height = 0.2594488!
      Me.Report_Name.Left = 0!
      Me.Report_Name.Name = "Report_Name"
      Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
      Me.Report_Name.Text = "Directory 10"
      Me.Report_Name.Top = 0!
      Me.Report_Name.Width = 9.494489!
      '
      'Header_line
      '
      Me.Header_line.Height = 0!
      Me.Header_line.Left = 0!
      Me.Header_line.LineWeight = 1.0!
      Me.Header_line.Name = "Header_line"
      Me.Header_line.Top = 0.5511811!
      Me.Header_line.Width = 11.22047!
      Me.Header_line.X1 = 0!
      Me.Header_line.X2 = 11.22047!
      Me.Header_line.Y1 = 0.5511811!
      Me.Header_line.Y2 = 0.5511811!
      '
      'Logo
      '
      Me.Logo.Height = 0.4972441!
      Me.Logo.HyperLink = Nothing
      Me.Logo.ImageData = Nothing
      Me.Logo.Left = 9.639765!
      Me.Logo.Name = "Logo"
      Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
      Me.Logo.Top = 0!
      Me.Logo.Width = 1.580709!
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
      Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Line2, Me.Label1, Me.Label2, Me.Label3, Me.Line3, Me.Line4, Me.Label4, Me.Label5, Me.Label6})
      Me.PageHeader1.Height = 0.3958333!
      Me.PageHeader1.Name = "PageHeader1"
      '
      'Line1
      '
      Me.Line1.Height = 0!
      Me.Line1.Left = 0.02165354!
      Me.Line1.LineWeight = 3.0!
      Me.Line1.Name = "Line1"
      Me.Line1.Top = 0.2791339!
      Me.Line1.Width = 5.36811!
      Me.Line1.X1 = 0.02165354!
      Me.Line1.X2 = 5.389764!
      Me.Line1.Y1 = 0.2791339!
      Me.Line1.Y2 = 0.2791339!
      '
      'Line2
      '
      Me.Line2.Height = 0.1968504!
      Me.Line2.Left = 0.02165354!
      Me.Line2.LineWeight = 3.0!
      Me.Line2.Name = "Line2"
      Me.Line2.Top = 0.08228348!
      Me.Line2.Width = 0!
      Me.Line2.X1 = 0.02165354!
      Me.Line2.X2 = 0.02165354!
      Me.Line2.Y1 = 0.08228348!
      Me.Line2.Y2 = 0.2791339!
      '
      'Label1
      '
      Me.Label1.Height = 0.1551181!
      Me.Label1.HyperLink = Nothing
      Me.Label1.Left = 0.0956693!
      Me.Label1.Name = "Label1"
      Me.Label1.Style = "font-size: 9.75pt; font-style: italic"
      Me.Label1.Text = "Name"
      Me.Label1.Top = 0.08228348!
      Me.Label1.Width = 0.7916667!
      '
      'Label2
      '
      Me.Label2.Height = 0.1551181!
      Me.Label2.HyperLink = Nothing
      Me.Label2.Left = 1.907087!
      Me.Label2.Name = "Label2"
      Me.Label2.Style = "font-size: 9.75pt; font-style: italic"
      Me.Label2.Text = "Address"
      Me.Label2.Top = 0.08228347!
      Me.Label2.Width = 0.7916667!
      '
      'Label3
      '
      Me.Label3.Height = 0.1551181!
      Me.Label3.HyperLink = Nothing
      Me.Label3.Left = 4.598032!
      Me.Label3.Name = "Label3"
      Me.Label3.Style = "font-size: 9.75pt; font-style: italic; text-align: right"
      Me.Label3.Text = "Phone"
      Me.Label3.Top = 0.08228347!
      Me.Label3.Width = 0.7916667!
      '
      'Line3
      '
      Me.Line3.Height = 0!
      Me.Line3.Left = 5.783463!
      Me.Line3.LineWeight = 3.0!
      Me.Line3.Name = "Line3"
      Me.Line3.Top = 0.2791339!
      Me.Line3.Width = 5.368117!
      Me.Line3.X1 = 5.783463!
      Me.Line3.X2 = 11.15158!
      Me.Line3.Y1 = 0.2791339!
      Me.Line3.Y2 = 0.2791339!
      '
      'Line4
      '
      Me.Line4.Height = 0.1968504!
      Me.Line4.Left = 5.783463!
      Me.Line4.LineWeight = 3.0!
      Me.Line4.Name = "Line4"
      Me.Line4.Top = 0.08228347!
      Me.Line4.Width = 0!
      Me.Line4.X1 = 5.783463!
      Me.Line4.X2 = 5.783463!
      Me.Line4.Y1 = 0.08228347!
      Me.Line4.Y2 = 0.2791339!
      '
      'Label4
      '
      Me.Label4.Height = 0.1551181!
      Me.Label4.HyperLink = Nothing
      Me.Label4.Left = 5.857479!
      Me.Label4.Name = "Label4"
      Me.Label4.Style = "font-size: 9.75pt; font-style: italic"
      Me.Label4.Text = "Name"
      Me.Label4.Top = 0.08228347!
      Me.Label4.Width = 0.7916667!
      '
      'Label5
      '
      Me.Label5.Height = 0.1551181!
      Me.Label5.HyperLink = Nothing
      Me.Label5.Left = 7.668898!
      Me.Label5.Name = "Label5"
      Me.Label5.Style = "font-size: 9.75pt; font-style: italic"
      Me.Label5.Text = "Address"
      Me.Label5.Top = 0.08228347!
      Me.Label5.Width = 0.7916667!
      '
      'Label6
      '
      Me.Label6.Height = 0.1551181!
      Me.Label6.HyperLink = Nothing
      Me.Label6.Left = 10.35984!
      Me.Label6.Name = "Label6"
      Me.Label6.Style = "font-size: 9.75pt; font-style: italic; text-align: right"
      Me.Label6.Text = "Phone"
      Me.Label6.Top = 0.08228347!
      Me.Label6.Width = 0.7916667!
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
      Me.Page_Number.Left = 10.63937!
      Me.Page_Number.Name = "Page_Number"
      Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
      Me.Page_Number.Text = "Page:"
      Me.Page_Number.Top = 0.07007875!
      Me.Page_Number.Width = 0.5811024!
      '
      'thin_line
      '
      Me.thin_line.Height = 0!
      Me.thin_line.Left = 0!
      Me.thin_line.LineWeight = 1.0!
      Me.thin_line.Name = "thin_line"
      Me.thin_line.Top = 0!
      Me.thin_line.Width = 11.22047!
      Me.thin_line.X1 = 0!
      Me.thin_line.X2 = 11.22047!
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
      Me.thick_line.Width = 11.22047!
      Me.thick_line.X1 = 0!
      Me.thick_line.X2 = 11.22047!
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
      Me.Footer_vision.Width = 10.55669!
      '
      'Church_Directory_10
      '
      Me.MasterReport = False
      Me.PageSettings.PaperHeight = 11.0!
      Me.PageSettings.PaperWidth = 8.5!
      Me.PrintWidth = 11.22047!
      Me.Script = vbCrLf & vbCrLf & vbCrLf & vbCrLf
      Me.ScriptLanguage = "VB.NET"
      Me.Sections.Add(Me.ReportHeader1)
      Me.Sections.Add(Me.PageHeader1)
      Me.Sections.Add(Me.Detail1)
      Me.Sections.Add(Me.PageFooter1)
      Me.Sections.Add(Me.ReportFooter1)
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; " &
            "font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
      CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.children_Name, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

   Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
   Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents F_Phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents children_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
   Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
   Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
   Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
   Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
