' Produces a monthly prayer calendar as an ActiveReports section report. The header shows the
' month, a greeting and a scripture line, and then one detail band per day holds a sub report.
' ReportStart fills the header from shared Exchange_* values. It also builds two shared per-day
' arrays: family counts and their running totals. It then attaches a new sub report and resets the
' day and family counters. FetchData advances the day counter once per record and stops after the
' last day. ReportEnd disposes the sub report, so each run needs ReportStart to have run first.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Prayer_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Lives for one run only. ReportStart assigns it and ReportEnd disposes it and sets it to
    ''' Nothing, so ReportEnd would fail on Nothing if it ran without a matching ReportStart.
    ''' </summary>
    Dim Prayer_Sub_Report As Prayer_Sub = Nothing

    ''' <summary>
    ''' Only forwards to the base class, because the sub report is released in ReportEnd, not here.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the ActiveReports Designer
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Prayer_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Alpha_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Prayer_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Family_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Scripture = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Prayer_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Family_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Scripture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnDirection = GrapeCity.ActiveReports.SectionReportModel.ColumnDirection.AcrossDown
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.SubReport1, Me.Alpha_label})
        Me.Detail1.Height = 2.864584!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'SubReport1
        '
        Me.SubReport1.CloseBorder = False
        Me.SubReport1.Height = 0.2492126!
        Me.SubReport1.Left = 0.03937008!
        Me.SubReport1.Name = "SubReport1"
        Me.SubReport1.Report = Nothing
        Me.SubReport1.ReportName = "SubReport1"
        Me.SubReport1.Top = 0!
        Me.SubReport1.Width = 7.559056!
        '
        'Alpha_label
        '
        Me.Alpha_label.Height = 0.2!
        Me.Alpha_label.Left = 2.760237!
        Me.Alpha_label.Name = "Alpha_label"
        Me.Alpha_label.Text = "alpha label"
        Me.Alpha_label.Top = 1.000787!
        Me.Alpha_label.Visible = False
        Me.Alpha_label.Width = 1!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Picture1, Me.Prayer_Date, Me.Line1, Me.TextBox1, Me.Line2, Me.TextBox2, Me.Line3, Me.Family_Name, Me.Scripture, Me.Line4})
        Me.ReportHeader1.Height = 2.602607!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0.1574803!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 4.251969!
        Me.Title.Visible = False
        Me.Title.Width = 5.619292!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.1574803!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Names Report"
        Me.Report_Name.Top = 3.951575!
        Me.Report_Name.Visible = False
        Me.Report_Name.Width = 5.619292!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 5.839764!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 3.951575!
        Me.Logo.Visible = False
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0.1574803!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 4.502756!
        Me.Header_line.Visible = False
        Me.Header_line.Width = 7.283465!
        Me.Header_line.X1 = 0.1574803!
        Me.Header_line.X2 = 7.440945!
        Me.Header_line.Y1 = 4.502756!
        Me.Header_line.Y2 = 4.502756!
        '
        'Picture1
        '
        Me.Picture1.Height = 2.087795!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Left = 0.1377953!
        Me.Picture1.Name = "Picture1"
        Me.Picture1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Picture1.Top = -0.511811!
        Me.Picture1.Width = 3.440945!
        '
        'Prayer_Date
        '
        Me.Prayer_Date.Height = 0.4330709!
        Me.Prayer_Date.Left = 3.818898!
        Me.Prayer_Date.Name = "Prayer_Date"
        Me.Prayer_Date.Style = "font-size: 27.75pt; text-align: center"
        Me.Prayer_Date.Text = "Jannuary 2032"
        Me.Prayer_Date.Top = 0.03937008!
        Me.Prayer_Date.Width = 3.779528!
        '
        'Line1
        '
        Me.Line1.Height = 1.010417!
        Me.Line1.Left = 3.760417!
        Me.Line1.LineWeight = 3.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.03125!
        Me.Line1.Width = 0!
        Me.Line1.X1 = 3.760417!
        Me.Line1.X2 = 3.760417!
        Me.Line1.Y1 = 0.03125!
        Me.Line1.Y2 = 1.041667!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.4330709!
        Me.TextBox1.Left = 3.818898!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 27.75pt; text-align: center"
        Me.TextBox1.Text = "Prayer Calendar"
        Me.TextBox1.Top = 0.5283465!
        Me.TextBox1.Width = 3.779528!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.1181102!
        Me.Line2.LineWeight = 3.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.102362!
        Me.Line2.Width = 7.440946!
        Me.Line2.X1 = 0.1181102!
        Me.Line2.X2 = 7.559056!
        Me.Line2.Y1 = 1.102362!
        Me.Line2.Y2 = 1.102362!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.4429133!
        Me.TextBox2.Left = 0.2362205!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 12pt; text-align: center"
        Me.TextBox2.Text = "This is your unique personalised Prayer Calendar to pray for people on specific d" &
    "ays. The prayer items in navy blue are common where the entire church prays for " &
    "those items on that day"
        Me.TextBox2.Top = 1.604331!
        Me.TextBox2.Width = 7.244095!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.1181102!
        Me.Line3.LineWeight = 3.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 2.519685!
        Me.Line3.Width = 7.440946!
        Me.Line3.X1 = 0.1181102!
        Me.Line3.X2 = 7.559056!
        Me.Line3.Y1 = 2.519685!
        Me.Line3.Y2 = 2.519685!
        '
        'Family_Name
        '
        Me.Family_Name.Height = 0.3374016!
        Me.Family_Name.Left = 0.2362205!
        Me.Family_Name.Name = "Family_Name"
        Me.Family_Name.Style = "font-size: 15.75pt"
        Me.Family_Name.Text = "name"
        Me.Family_Name.Top = 1.198032!
        Me.Family_Name.Width = 7.244097!
        '
        'Scripture
        '
        Me.Scripture.Height = 0.2362204!
        Me.Scripture.Left = 0.2362205!
        Me.Scripture.Name = "Scripture"
        Me.Scripture.Style = "color: MidnightBlue; font-size: 12pt; font-style: italic; text-align: center"
        Me.Scripture.Text = "Scripture"
        Me.Scripture.Top = 2.165354!
        Me.Scripture.Width = 7.244097!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 2.677166!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 2.086614!
        Me.Line4.Width = 2.401575!
        Me.Line4.X1 = 2.677166!
        Me.Line4.X2 = 5.078741!
        Me.Line4.Y1 = 2.086614!
        Me.Line4.Y2 = 2.086614!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox4, Me.TextBox5, Me.TextBox6})
        Me.ReportFooter1.Height = 1.347605!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'TextBox4
        '
        Me.TextBox4.Height = 0.4330709!
        Me.TextBox4.Left = 1.220473!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "color: Navy; font-size: 12pt; text-align: left"
        Me.TextBox4.Text = "For immediate prayer requests please Contact Jane Doe via" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "prayer@hillsidefel" &
    "lowship.example or text on 0400000000"
        Me.TextBox4.Top = 0.2755906!
        Me.TextBox4.Width = 5.402363!
        '
        'TextBox5
        '
        Me.TextBox5.Height = 0.2395833!
        Me.TextBox5.Left = 1.220473!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "font-size: 15.75pt"
        Me.TextBox5.Text = "Are you connected to receive SMS Prayer requests?"
        Me.TextBox5.Top = 0!
        Me.TextBox5.Width = 5.402313!
        '
        'TextBox6
        '
        Me.TextBox6.Height = 0.5905511!
        Me.TextBox6.Left = 1.220473!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "color: Black; font-size: 12pt; text-align: left"
        Me.TextBox6.Text = "Jane sends out prayer requests via SMS throughout the month as requests come in. " &
    "If you wish to be on the Hillside Fellowship SMS Prayer list please contact Jane u" &
    "sing the above contact details. "
        Me.TextBox6.Top = 0.7086615!
        Me.TextBox6.Width = 5.157481!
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
        Me.PageFooter1.Height = 0.4270833!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 6.929134!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937008!
        Me.Page_Number.Width = 0.6992126!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 7.677166!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.677166!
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
        Me.thick_line.Width = 7.677166!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.677166!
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
        'Prayer_Report
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 2.54!
        Me.PageSettings.Margins.Left = 2.54!
        Me.PageSettings.Margins.Right = 2.54!
        Me.PageSettings.Margins.Top = 2.43!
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" &
            "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "He" &
            "ading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Prayer_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Family_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scripture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private WithEvents Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Prayer_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Family_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Scripture As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents Alpha_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' The sub report is built in ReportStart for each run. Clearing the field here means the next
    ''' run builds a new one.
    ''' </summary>
    Private Sub Prayer_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

        Prayer_Sub_Report.Document.Dispose()
        Prayer_Sub_Report.Dispose()
        Prayer_Sub_Report = Nothing
    End Sub

    ''' <summary>
    ''' Runs before any FetchData call, so the arrays and counters it sets are ready before the
    ''' first detail band and its sub report are formatted.
    ''' </summary>
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' ---------------------
        ' SETUP GENERAL REPORT
        ' ---------------------
        Report_Setup.Setup_Report(Me, 0, 1, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)

        ' -------------------------------------------------------
        ' OPEN DATA TABLE AND EXTRACT RECORDS INTO DATA OBJECT
        ' -------------------------------------------------------
        Report_Setup.Setup_Report_Data_Tables()
        ' The header text boxes are overwritten from the shared exchange values on every run,
        ' replacing the text set in InitializeComponent.
        Prayer_Date.Text = Exchange_Prayer_Month + " " + Exchange_Prayer_Year
        Family_Name.Text = "Dear " + Exchange_Prayer_People
        Scripture.Text = Exchange_Prayer_Scripture
        'write quantity names for each day in array
        Dim Name_Count_Total As Integer
        ' Families per day, rounded up: a total of 40 over 30 days gives Ceiling(39 / 30) =
        ' Ceiling(1.3) = 2.
        Name_Count_Total = Math.Ceiling((Exchange_Prayer_Family_Total - 1) / Exchange_Prayer_Month_Number_of_days)
        ' ReDim clears both arrays, so counts start at zero on every run even though they outlive
        ' this report. With one element per day, they must be sized before the sub report reads
        ' them.
        ReDim Exchange_Month_Day_Quanity(Exchange_Prayer_Month_Number_of_days - 1)
        ReDim Exchange_Compensate(Exchange_Prayer_Month_Number_of_days - 1)
        Dim J As Integer = 0
        ' Deals Exchange_Prayer_Family_Total - 1 families one per day in repeated passes over the
        ' month. For example, a total of 40 over 30 days gives 39 families: days 0 to 8 get 2, the
        ' other 21 get 1. A total of 1 or less leaves every day at zero.
        Do While J <= Exchange_Prayer_Family_Total - 1
            ' Each pass walks every day once. J counts families dealt so far and is checked before
            ' the day is incremented, so the last family is never overshot.
            For I = 0 To UBound(Exchange_Month_Day_Quanity)
                J += 1
                If J > Exchange_Prayer_Family_Total - 1 Then Exit For
                Exchange_Month_Day_Quanity(I) += 1
            Next I
            ' Exit For leaves only the current pass, so this second test is what ends the outer
            ' loop once every family is placed.
            If J > Exchange_Prayer_Family_Total - 1 Then Exit Do
        Loop
        ' The dealing fills the earliest days first, so shuffling moves the extra families onto
        ' random days.
        Exchange_Sub.Shuffle(Exchange_Month_Day_Quanity)

        'compensate each sequence with variable from counting
        Dim Compensate_counter As Integer
        ' Running total of families up to and including each day. For example, counts 2, 1, 2 give
        ' 2, 3, 5.
        For i = 0 To UBound(Exchange_Month_Day_Quanity)
            ' Compensate_counter starts at 0 on each run because it is a fresh local variable, so
            ' the totals never carry over from an earlier report.
            Compensate_counter += Exchange_Month_Day_Quanity(i)
            Exchange_Compensate(i) = Compensate_counter
        Next


        ' ---------------------
        '  RUN SUB REPORT AND ARRAY THAT TO MAIN
        ' ---------------------
        Prayer_Sub_Report = New Prayer_Sub
        ' A new sub report instance is attached on every run, and the detail band renders it once
        ' for each record that FetchData lets through.
        SubReport1.Report = Prayer_Sub_Report
        ' Both counters start at -1 because FetchData increments before use, so the first day is
        ' 0.
        Exchange_Day_Count = -1
        Exchange_Prayer_Family_Count = -1

    End Sub
    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Incremented before the end test, so while a record prints this counter holds its 0-based
        ' day. With 30 days, values 0 to 29 produce records and 30 sets EOF.
        Exchange_Day_Count += 1

        ' Stops after one record per day, so the detail section and its sub report print exactly
        ' Exchange_Prayer_Month_Number_of_days times.
        If Exchange_Day_Count > Exchange_Prayer_Month_Number_of_days - 1 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If

    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Page numbering is handed to Report_Page_Number each time a page footer is formatted, so
        ' the label shows the current page of this report.
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        ' Title, logo and header line are set through Setup_Report_Header just before the report
        ' header prints, after Setup_Report has configured them in ReportStart.
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
