' Builds a report that lists assets with a serial or tag column and a currency value, followed by
' a total. ReportStart resets the filters, opens the lookup views and the main asset query, and
' zeroes the running total. FetchData then steps through the loaded rows using the shared index
' pos, skipping any row that fails a filter. Detail1_Format reads the row at pos, fills the fields
' and adds its value to Total_Value, which GroupFooter1_Format prints.
Imports GrapeCity.ActiveReports.Document.Section

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Assets_value_Report
Inherits GrapeCity.ActiveReports.SectionReport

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
	Private WithEvents Asset_Found As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents l_Serial As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents f_Serial As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private WithEvents CrossSectionLine1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
	Private WithEvents CrossSectionLine3 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
	Private WithEvents CrossSectionLine14 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
	Private WithEvents f_Value As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents CrossSectionLine2 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
	Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Private WithEvents F_total As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label

	''' <summary>
	''' Index of the current row in DB_Family_View_Single, where -1 means no row is current.
	''' FetchData increments it before reading, so the first row read is 0.
	''' </summary>
	Dim pos As Integer = -1
	''' <summary>
	''' The filter flags use -1 for active and 0 for inactive.
	''' </summary>
	Dim Asset_filter As Integer
	Dim Used_By_filter As Integer
	Dim Serial_filter As Integer
	Dim Tag_filter As Integer
	Dim Asset_notes As String
	''' <summary>
	''' Sum of asset_value over every detail row formatted since ReportStart zeroed it.
	''' </summary>
	Dim Total_Value As Decimal

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Assets_value_Report))
		Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Asset_Found = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.f_Serial = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.f_Value = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.l_Serial = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
		Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
		Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
		Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
		Me.CrossSectionLine3 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
		Me.CrossSectionLine14 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
		Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.CrossSectionLine2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
		Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
		Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
		Me.F_total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Asset_Found, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.f_Serial, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.f_Value, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.l_Serial, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.F_total, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail1
		'
		Me.Detail1.CanShrink = True
		Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Asset_Found, Me.f_Serial, Me.f_Value, Me.Line1})
		Me.Detail1.Height = 0.2361388!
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
		'Asset_Found
		'
		Me.Asset_Found.CanShrink = True
		Me.Asset_Found.Height = 0.1979167!
		Me.Asset_Found.Left = 0.07874016!
		Me.Asset_Found.Name = "Asset_Found"
		Me.Asset_Found.Style = "font-size: 9.75pt"
		Me.Asset_Found.Text = "Asset"
		Me.Asset_Found.Top = 0!
		Me.Asset_Found.Width = 3.070866!
		'
		'f_Serial
		'
		Me.f_Serial.CanShrink = True
		Me.f_Serial.Height = 0.1968504!
		Me.f_Serial.Left = 3.228347!
		Me.f_Serial.Name = "f_Serial"
		Me.f_Serial.Style = "font-size: 9.75pt"
		Me.f_Serial.Text = Nothing
		Me.f_Serial.Top = 9.313226E-10!
		Me.f_Serial.Width = 1.535433!
		'
		'f_Value
		'
		Me.f_Value.CanShrink = True
		Me.f_Value.Height = 0.1968504!
		Me.f_Value.Left = 4.80315!
		Me.f_Value.Name = "f_Value"
		Me.f_Value.Style = "font-size: 9.75pt; text-align: right"
		Me.f_Value.Text = Nothing
		Me.f_Value.Top = 9.313226E-10!
		Me.f_Value.Width = 0.8661413!
		'
		'Line1
		'
		Me.Line1.Height = 0.001181096!
		Me.Line1.Left = 0.03937008!
		Me.Line1.LineWeight = 1.0!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 0.1968504!
		Me.Line1.Width = 5.629922!
		Me.Line1.X1 = 0.03937008!
		Me.Line1.X2 = 5.669292!
		Me.Line1.Y1 = 0.1980315!
		Me.Line1.Y2 = 0.1968504!
		'
		'l_Serial
		'
		Me.l_Serial.Height = 0.1968504!
		Me.l_Serial.HyperLink = Nothing
		Me.l_Serial.Left = 3.228347!
		Me.l_Serial.Name = "l_Serial"
		Me.l_Serial.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
		Me.l_Serial.Text = "Serial #"
		Me.l_Serial.Top = 0.01023622!
		Me.l_Serial.Width = 1.220472!
		'
		'ReportHeader1
		'
		Me.ReportHeader1.CanShrink = True
		Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo})
		Me.ReportHeader1.Height = 0.5520837!
		Me.ReportHeader1.Name = "ReportHeader1"
		'
		'Title
		'
		Me.Title.CanShrink = True
		Me.Title.Height = 0.1968504!
		Me.Title.Left = 0.03937008!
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
		Me.Report_Name.Left = 0.03937008!
		Me.Report_Name.Name = "Report_Name"
		Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
		Me.Report_Name.Text = "Assets Value"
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
		Me.Header_line.Left = 0.03937008!
		Me.Header_line.LineWeight = 1.0!
		Me.Header_line.Name = "Header_line"
		Me.Header_line.Top = 3.72529E-09!
		Me.Header_line.Width = 7.716536!
		Me.Header_line.X1 = 0.03937008!
		Me.Header_line.X2 = 7.755906!
		Me.Header_line.Y1 = 3.72529E-09!
		Me.Header_line.Y2 = 3.72529E-09!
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
		Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.l_Serial, Me.Label1, Me.CrossSectionLine1, Me.CrossSectionLine3, Me.CrossSectionLine14, Me.Label2, Me.Line2, Me.CrossSectionLine2, Me.Header_line})
		Me.PageHeader1.Height = 0.2466372!
		Me.PageHeader1.Name = "PageHeader1"
		'
		'Label1
		'
		Me.Label1.Height = 0.1968504!
		Me.Label1.HyperLink = Nothing
		Me.Label1.Left = 0.07874016!
		Me.Label1.Name = "Label1"
		Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
		Me.Label1.Text = "Asset"
		Me.Label1.Top = 0.01023622!
		Me.Label1.Width = 0.8661417!
		'
		'CrossSectionLine1
		'
		Me.CrossSectionLine1.Bottom = 9.313226E-10!
		Me.CrossSectionLine1.Left = 3.188977!
		Me.CrossSectionLine1.LineWeight = 1.0!
		Me.CrossSectionLine1.Name = "CrossSectionLine1"
		Me.CrossSectionLine1.Top = 4.656613E-09!
		'
		'CrossSectionLine3
		'
		Me.CrossSectionLine3.Bottom = 9.313226E-10!
		Me.CrossSectionLine3.Left = 4.803151!
		Me.CrossSectionLine3.LineWeight = 1.0!
		Me.CrossSectionLine3.Name = "CrossSectionLine3"
		Me.CrossSectionLine3.Top = 4.656613E-09!
		'
		'CrossSectionLine14
		'
		Me.CrossSectionLine14.Bottom = 6.433576E-06!
		Me.CrossSectionLine14.Left = 0.03937008!
		Me.CrossSectionLine14.LineWeight = 1.0!
		Me.CrossSectionLine14.Name = "CrossSectionLine14"
		Me.CrossSectionLine14.Top = 3.72529E-09!
		'
		'Label2
		'
		Me.Label2.Height = 0.1968504!
		Me.Label2.HyperLink = Nothing
		Me.Label2.Left = 4.88189!
		Me.Label2.Name = "Label2"
		Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
		Me.Label2.Text = "Value"
		Me.Label2.Top = 0.01023622!
		Me.Label2.Width = 0.9055122!
		'
		'Line2
		'
		Me.Line2.Height = 0!
		Me.Line2.Left = 0.03937008!
		Me.Line2.LineWeight = 1.0!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 0.2070866!
		Me.Line2.Width = 5.629922!
		Me.Line2.X1 = 0.03937008!
		Me.Line2.X2 = 5.669292!
		Me.Line2.Y1 = 0.2070866!
		Me.Line2.Y2 = 0.2070866!
		'
		'CrossSectionLine2
		'
		Me.CrossSectionLine2.Bottom = 9.313226E-10!
		Me.CrossSectionLine2.Left = 5.669292!
		Me.CrossSectionLine2.LineWeight = 1.0!
		Me.CrossSectionLine2.Name = "CrossSectionLine2"
		Me.CrossSectionLine2.Top = 4.656613E-09!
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
		Me.thin_line.Left = 0.03937008!
		Me.thin_line.LineWeight = 1.0!
		Me.thin_line.Name = "thin_line"
		Me.thin_line.Top = 0!
		Me.thin_line.Width = 7.716536!
		Me.thin_line.X1 = 0.03937008!
		Me.thin_line.X2 = 7.755906!
		Me.thin_line.Y1 = 0!
		Me.thin_line.Y2 = 0!
		'
		'thick_line
		'
		Me.thick_line.Height = 0!
		Me.thick_line.Left = 0.03937008!
		Me.thick_line.LineWeight = 3.0!
		Me.thick_line.Name = "thick_line"
		Me.thick_line.Top = 0.03937008!
		Me.thick_line.Width = 7.716536!
		Me.thick_line.X1 = 0.03937008!
		Me.thick_line.X2 = 7.755906!
		Me.thick_line.Y1 = 0.03937008!
		Me.thick_line.Y2 = 0.03937008!
		'
		'Footer_vision
		'
		Me.Footer_vision.CanShrink = True
		Me.Footer_vision.Height = 0.1968504!
		Me.Footer_vision.Left = 0.03937008!
		Me.Footer_vision.Name = "Footer_vision"
		Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
		Me.Footer_vision.Text = "Vision"
		Me.Footer_vision.Top = 0.07125985!
		Me.Footer_vision.Width = 7.047245!
		'
		'GroupHeader1
		'
		Me.GroupHeader1.CanShrink = True
		Me.GroupHeader1.ColumnGroupKeepTogether = True
		Me.GroupHeader1.Height = 0!
		Me.GroupHeader1.Name = "GroupHeader1"
		'
		'GroupFooter1
		'
		Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.F_total, Me.Label3})
		Me.GroupFooter1.Height = 0.3333333!
		Me.GroupFooter1.Name = "GroupFooter1"
		'
		'F_total
		'
		Me.F_total.CanShrink = True
		Me.F_total.Height = 0.1968504!
		Me.F_total.Left = 4.80315!
		Me.F_total.Name = "F_total"
		Me.F_total.Style = "font-size: 9.75pt; text-align: right"
		Me.F_total.Text = Nothing
		Me.F_total.Top = 0.05314961!
		Me.F_total.Width = 0.8661408!
		'
		'Label3
		'
		Me.Label3.Height = 0.1968504!
		Me.Label3.HyperLink = Nothing
		Me.Label3.Left = 3.858268!
		Me.Label3.Name = "Label3"
		Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
		Me.Label3.Text = "Total Value:"
		Me.Label3.Top = 0.05314961!
		Me.Label3.Width = 0.9055125!
		'
		'Assets_value_Report
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.753609!
		Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.ScriptLanguage = "VB.NET"
		Me.Sections.Add(Me.ReportHeader1)
		Me.Sections.Add(Me.PageHeader1)
		Me.Sections.Add(Me.GroupHeader1)
		Me.Sections.Add(Me.Detail1)
		Me.Sections.Add(Me.GroupFooter1)
		Me.Sections.Add(Me.PageFooter1)
		Me.Sections.Add(Me.ReportFooter1)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" &
            "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
		CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Asset_Found, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.f_Serial, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.f_Value, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.l_Serial, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.F_total, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub

	Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
		Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
		Report_Setup.Setup_Report_Data_Tables()
		' When pass2 is 0 the column shows serial numbers; any other value shows asset tags.
		' Detail1_Format tests the same flag, so the header and the data always agree.
		If pass2 = 0 Then
			l_Serial.Text = "Serial #"
		Else
			l_Serial.Text = "Asset Tag"
		End If
		Asset_filter = 0
		Used_By_filter = 0
		Serial_filter = 0
		Tag_filter = 0


		' A filter is active only when its search text is non-empty. FetchData upper-cases the
		' column but not the search text, so the text must already be upper case to match.
		If Len(PassB) > 0 Then Asset_filter = -1
		If Len(PassC) > 0 Then Used_By_filter = -1
		If Len(PassD) > 0 Then Serial_filter = -1
		If Len(PassE) > 0 Then Tag_filter = -1

		DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
		DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
		DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")


		' PassA is inserted verbatim as the WHERE condition. When it is empty, every row of the
		' query is loaded in asset order.
		If Len(PassA) = 0 Then

			DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
		Else
			DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
		End If
		'************* end of report setup
		Total_Value = 0

	End Sub

	Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
' Each rejected row jumps back here, so one call may skip many rows but hands at most one row to
' the detail section.
again:
		pos = pos + 1
		' Valid indexes run from 0 to MaxRowSV inclusive. With MaxRowSV = 2, pos takes 0, 1 and 2;
		' at 3 the data ends and pos returns to -1, ready for a later run.
		If pos > MaxRowSV Then
			eArgs.EOF = True
			pos = -1
			Exit Sub
		Else
			eArgs.EOF = False
		End If
		'******** add all filters to filter program
		If Asset_filter = -1 Then
			If InStr(UCase(DB_Family_View_Single.ViewSV("Asset", pos)), PassB) = 0 Then GoTo again
		End If
		If Used_By_filter = -1 Then
			If InStr(UCase(DB_Family_View_Single.ViewSV("Used_by", pos)), PassC) = 0 Then GoTo again
		End If
		If Serial_filter = -1 Then
			If InStr(UCase(DB_Family_View_Single.ViewSV("Serial", pos)), PassD) = 0 Then GoTo again
		End If
		If Tag_filter = -1 Then
			If InStr(UCase(DB_Family_View_Single.ViewSV("Asset_Tag", pos)), PassE) = 0 Then GoTo again
		End If

		' With pass3 = -1, rows whose asset_value converts to 0 are dropped.
		If pass3 = -1 Then
			If CSng(DB_Family_View_Single.ViewSV("asset_value", pos)) = 0 Then GoTo again
		End If
		'******** the below section is added to comply with the pre made tag system
		If Asset_Pre_Tag_Active = -1 Then
			' A row survives only if some grid row has True in column 0 and this asset_id in
			' column 1. The search stops at the first match.
			Dim found As Integer = 0
			Dim t3 As Integer = DB_Family_View_Single.ViewSV("asset_id", pos)

			For jj = 0 To Datagridview_Global.Rows.Count - 1
				If Datagridview_Global.Item(0, jj).Value = True AndAlso Datagridview_Global.Item(1, jj).Value = t3 Then
					found = -1
					Exit For
				End If
			Next

			If found = 0 Then GoTo again
		End If

	End Sub


	Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
		' The page number text is filled in by Report_Setup.
		Report_Setup.Report_Page_Number(Page_Number, Me)
	End Sub

	Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
		Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
	End Sub
	Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
		' After the data ends pos is -1, so no row is read here.
		If pos = -1 Then Exit Sub
		Asset_Found.Text = ""
		f_Serial.Text = ""
		f_Value.Text = ""
		Dim temp_text As String
		' The display name is built from the quantity and asset columns.
		temp_text = Asset_Common.Asset_Total_Sort(DB_Family_View_Single.ViewSV("Quanity", pos), DB_Family_View_Single.ViewSV("asset", pos))
		Dim Temp2 As String
		Dim Temp3 As String
		Dim Temp4 As Decimal
		Dim Temp5 As String


		Temp2 = DB_Family_View_Single.ViewSV("Asset_tag", pos)
		Temp3 = DB_Family_View_Single.ViewSV("serial", pos)
		Temp4 = DB_Family_View_Single.ViewSV("asset_value", pos)
		' The value is shown with the default number of decimals and digit grouping, and negatives
		' appear in parentheses; in a US culture, -1234.5 becomes ($1,234.50).
		Temp5 = FormatCurrency(Temp4, , TriState.UseDefault, TriState.True, TriState.True)


		If pass2 = 0 Then
			f_Serial.Text = Temp3
		Else
			f_Serial.Text = Temp2
		End If
		Asset_Found.Text = temp_text
		f_Value.Text = Temp5

		' The unformatted decimal is added, so display rounding never affects the total.
		Total_Value = Total_Value + Temp4

	End Sub

	Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
		' The total is formatted the same way as each row value.
		F_total.Text = FormatCurrency(Total_Value, , TriState.UseDefault, TriState.True, TriState.True)

	End Sub

	Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

	End Sub
End Class
