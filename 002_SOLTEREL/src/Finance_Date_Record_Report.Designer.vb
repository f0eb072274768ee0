<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Finance_Date_Record_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Date_Text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Notes_Text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Report_Name})
        Me.ReportHeader1.Height = 0.4!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Report_Name
        '
        Me.Report_Name.Height = 0.3!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 14pt; font-weight: bold"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 7.5!
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Date_Text, Me.Notes_Text})
        Me.Detail1.Height = 0.25!
        Me.Detail1.Name = "Detail1"
        '
        'Date_Text
        '
        Me.Date_Text.Height = 0.2!
        Me.Date_Text.Left = 0!
        Me.Date_Text.Name = "Date_Text"
        Me.Date_Text.Top = 0.025!
        Me.Date_Text.Width = 1.2!
        '
        'Notes_Text
        '
        Me.Notes_Text.CanGrow = True
        Me.Notes_Text.Height = 0.2!
        Me.Notes_Text.Left = 1.3!
        Me.Notes_Text.Name = "Notes_Text"
        Me.Notes_Text.Top = 0.025!
        Me.Notes_Text.Width = 6.2!
        '
        'Finance_Date_Record_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Date_Text As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Notes_Text As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
