<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Asset_Analysis_Category
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer. 
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    '' <summary>
    '' Required method for Designer support - do not modify 
    '' the contents of this method with the code editor.
    '' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Asset_Analysis_Category))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.Group_Active = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Group_Value_total = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Items_With_Value = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.report_Compliance = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.R_Total = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Report_Total_Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Report_Items_Added = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Report_Compliance_Added = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        CType(Me.Group_Active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Value_total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Items_With_Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.report_Compliance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Total_Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Items_Added, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Compliance_Added, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.07874016!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Group_Active, Me.Total, Me.Alpha_Label, Me.Group_Value_total, Me.Items_With_Value, Me.report_Compliance})
        Me.Detail1.Height = 1.052083!
        Me.Detail1.Name = "Detail1"
        '
        'Group_Active
        '
        Me.Group_Active.Height = 0.1968504!
        Me.Group_Active.Left = 0!
        Me.Group_Active.Name = "Group_Active"
        Me.Group_Active.Text = "Group Active"
        Me.Group_Active.Top = 0.003937008!
        Me.Group_Active.Width = 2.519685!
        '
        'Total
        '
        Me.Total.CanShrink = True
        Me.Total.Height = 0.1968504!
        Me.Total.Left = 2.634646!
        Me.Total.Name = "Total"
        Me.Total.Style = "text-align: center"
        Me.Total.Text = "Total"
        Me.Total.Top = 0!
        Me.Total.Width = 0.5204723!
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
        'Group_Value_total
        '
        Me.Group_Value_total.CanShrink = True
        Me.Group_Value_total.Height = 0.1968504!
        Me.Group_Value_total.Left = 3.267717!
        Me.Group_Value_total.Name = "Group_Value_total"
        Me.Group_Value_total.Style = "text-align: left"
        Me.Group_Value_total.Text = "Value"
        Me.Group_Value_total.Top = 0!
        Me.Group_Value_total.Width = 0.9968507!
        '
        'Items_With_Value
        '
        Me.Items_With_Value.CanShrink = True
        Me.Items_With_Value.Height = 0.1968504!
        Me.Items_With_Value.Left = 4.291339!
        Me.Items_With_Value.Name = "Items_With_Value"
        Me.Items_With_Value.Style = "text-align: center"
        Me.Items_With_Value.Text = "items with value"
        Me.Items_With_Value.Top = 0.003937008!
        Me.Items_With_Value.Width = 1.614173!
        '
        'report_Compliance
        '
        Me.report_Compliance.CanShrink = True
        Me.report_Compliance.Height = 0.1968504!
        Me.report_Compliance.Left = 6.141733!
        Me.report_Compliance.Name = "report_Compliance"
        Me.report_Compliance.Style = "text-align: center"
        Me.report_Compliance.Text = "items with compliance"
        Me.report_Compliance.Top = 0!
        Me.report_Compliance.Width = 1.614174!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Label1, Me.Label2, Me.Label3, Me.R_Total, Me.Report_Total_Value, Me.Report_Items_Added, Me.Line2, Me.Label7, Me.Report_Compliance_Added})
        Me.ReportHeader1.Height = 1.395833!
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
        Me.Report_Name.Text = "Category Analysis"
        Me.Report_Name.Top = 0.03937008!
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
        Me.Header_line.LineWeight = 1!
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
        Me.Label1.Left = 0.03937008!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "Total Assets:"
        Me.Label1.Top = 0.5905512!
        Me.Label1.Width = 2.086614!
        '
        'Label2
        '
        Me.Label2.Height = 0.1771653!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.0452756!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label2.Text = "Total Value of all Assets:"
        Me.Label2.Top = 0.7677166!
        Me.Label2.Width = 2.080709!
        '
        'Label3
        '
        Me.Label3.Height = 0.1771653!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.04527569!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label3.Text = "Total Items with Value added:"
        Me.Label3.Top = 0.9574804!
        Me.Label3.Width = 2.080709!
        '
        'R_Total
        '
        Me.R_Total.Height = 0.1771653!
        Me.R_Total.HyperLink = Nothing
        Me.R_Total.Left = 2.244095!
        Me.R_Total.Name = "R_Total"
        Me.R_Total.Style = ""
        Me.R_Total.Text = "Total"
        Me.R_Total.Top = 0.5905512!
        Me.R_Total.Width = 1.074016!
        '
        'Report_Total_Value
        '
        Me.Report_Total_Value.Height = 0.1771653!
        Me.Report_Total_Value.HyperLink = Nothing
        Me.Report_Total_Value.Left = 2.244095!
        Me.Report_Total_Value.Name = "Report_Total_Value"
        Me.Report_Total_Value.Style = ""
        Me.Report_Total_Value.Text = "Total"
        Me.Report_Total_Value.Top = 0.7677166!
        Me.Report_Total_Value.Width = 1.074016!
        '
        'Report_Items_Added
        '
        Me.Report_Items_Added.Height = 0.1771653!
        Me.Report_Items_Added.HyperLink = Nothing
        Me.Report_Items_Added.Left = 2.244095!
        Me.Report_Items_Added.Name = "Report_Items_Added"
        Me.Report_Items_Added.Style = ""
        Me.Report_Items_Added.Text = "Total"
        Me.Report_Items_Added.Top = 0.9574804!
        Me.Report_Items_Added.Width = 1.074016!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.377953!
        Me.Line2.Width = 7.795278!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.795278!
        Me.Line2.Y1 = 1.377953!
        Me.Line2.Y2 = 1.377953!
        '
        'Label7
        '
        Me.Label7.Height = 0.1771653!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.04527569!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label7.Text = "Total Assets with Compliance:"
        Me.Label7.Top = 1.141732!
        Me.Label7.Width = 2.080709!
        '
        'Report_Compliance_Added
        '
        Me.Report_Compliance_Added.Height = 0.1771653!
        Me.Report_Compliance_Added.HyperLink = Nothing
        Me.Report_Compliance_Added.Left = 2.244095!
        Me.Report_Compliance_Added.Name = "Report_Compliance_Added"
        Me.Report_Compliance_Added.Style = ""
        Me.Report_Compliance_Added.Text = "Total"
        Me.Report_Compliance_Added.Top = 1.141732!
        Me.Report_Compliance_Added.Width = 1.074016!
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label4, Me.Label5, Me.Line3, Me.Label8, Me.Label9, Me.Label6})
        Me.PageHeader1.Height = 0.28125!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label4
        '
        Me.Label4.Height = 0.1771653!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.634646!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label4.Text = "Total"
        Me.Label4.Top = 0!
        Me.Label4.Width = 0.5204728!
        '
        'Label5
        '
        Me.Label5.Height = 0.1771653!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.267717!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label5.Text = "Value$"
        Me.Label5.Top = 0!
        Me.Label5.Width = 0.6803148!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.2047244!
        Me.Line3.Width = 7.795278!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 7.795278!
        Me.Line3.Y1 = 0.2047244!
        Me.Line3.Y2 = 0.2047244!
        '
        'Label8
        '
        Me.Label8.Height = 0.1771653!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.01023622!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label8.Text = "Category"
        Me.Label8.Top = 0!
        Me.Label8.Width = 1.541339!
        '
        'Label9
        '
        Me.Label9.Height = 0.1771653!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.291339!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label9.Text = "Items with Value added"
        Me.Label9.Top = 0!
        Me.Label9.Width = 1.614174!
        '
        'Label6
        '
        Me.Label6.Height = 0.1771653!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 6.141733!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label6.Text = "Assets With Compliance"
        Me.Label6.Top = 0!
        Me.Label6.Width = 1.614174!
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
        Me.Page_Number.Left = 7.214174!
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
        Me.thin_line.Top = 0.0!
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
        Me.Footer_vision.Width = 7.214174!
        '
        'Asset_Analysis_Category
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795278!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-si" & _
                    "ze: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Group_Active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Value_total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Items_With_Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.report_Compliance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Total_Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Items_Added, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Compliance_Added, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Group_Active As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Private WithEvents Group_Value_total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents R_Total As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Report_Total_Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Report_Items_Added As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Items_With_Value As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents report_Compliance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Report_Compliance_Added As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
