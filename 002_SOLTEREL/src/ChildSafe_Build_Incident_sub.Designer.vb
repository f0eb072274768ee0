<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ChildSafe_Build_Incident_sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Incident_Number = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Incident_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.status_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Incident_Status = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.reported_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Incident_Reported = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.people_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.People_Involved = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.recorded_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Recorded_By = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.conclusion_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Incident_Conclusion = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Incident_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Incident_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.status_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Incident_Status, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reported_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Incident_Reported, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.people_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.People_Involved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.recorded_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Recorded_By, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conclusion_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Incident_Conclusion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Incident_Number, Me.Incident_Date, Me.status_label, Me.Incident_Status, Me.reported_label, Me.Incident_Reported, Me.people_label, Me.People_Involved, Me.recorded_label, Me.Recorded_By, Me.conclusion_label, Me.Incident_Conclusion})
        Me.Detail1.Height = 1.25!
        Me.Detail1.Name = "Detail1"
        '
        'Incident_Number
        '
        Me.Incident_Number.CanShrink = True
        Me.Incident_Number.Height = 0.19685!
        Me.Incident_Number.Left = 0!
        Me.Incident_Number.Name = "Incident_Number"
        Me.Incident_Number.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Incident_Number.Text = "Incident #"
        Me.Incident_Number.Top = 0!
        Me.Incident_Number.Width = 1.5!
        '
        'Incident_Date
        '
        Me.Incident_Date.CanShrink = True
        Me.Incident_Date.Height = 0.19685!
        Me.Incident_Date.Left = 1.574803!
        Me.Incident_Date.Name = "Incident_Date"
        Me.Incident_Date.Style = "font-size: 9.75pt"
        Me.Incident_Date.Text = "Incident_Date"
        Me.Incident_Date.Top = 0!
        Me.Incident_Date.Width = 2!
        '
        'status_label
        '
        Me.status_label.CanShrink = True
        Me.status_label.Height = 0.19685!
        Me.status_label.Left = 0!
        Me.status_label.Name = "status_label"
        Me.status_label.Style = "font-size: 9.75pt; font-weight: bold"
        Me.status_label.Text = "Status:"
        Me.status_label.Top = 0.200787!
        Me.status_label.Width = 1.554803!
        '
        'Incident_Status
        '
        Me.Incident_Status.CanShrink = True
        Me.Incident_Status.Height = 0.19685!
        Me.Incident_Status.Left = 1.574803!
        Me.Incident_Status.Name = "Incident_Status"
        Me.Incident_Status.Style = "font-size: 9.75pt"
        Me.Incident_Status.Text = "Incident_Status"
        Me.Incident_Status.Top = 0.200787!
        Me.Incident_Status.Width = 5.9!
        '
        'reported_label
        '
        Me.reported_label.CanShrink = True
        Me.reported_label.Height = 0.19685!
        Me.reported_label.Left = 0!
        Me.reported_label.Name = "reported_label"
        Me.reported_label.Style = "font-size: 9.75pt; font-weight: bold"
        Me.reported_label.Text = "Reported:"
        Me.reported_label.Top = 0.401575!
        Me.reported_label.Width = 1.554803!
        '
        'Incident_Reported
        '
        Me.Incident_Reported.CanShrink = True
        Me.Incident_Reported.Height = 0.19685!
        Me.Incident_Reported.Left = 1.574803!
        Me.Incident_Reported.Name = "Incident_Reported"
        Me.Incident_Reported.Style = "font-size: 9.75pt"
        Me.Incident_Reported.Text = "Incident_Reported"
        Me.Incident_Reported.Top = 0.401575!
        Me.Incident_Reported.Width = 5.9!
        '
        'people_label
        '
        Me.people_label.CanShrink = True
        Me.people_label.Height = 0.19685!
        Me.people_label.Left = 0!
        Me.people_label.Name = "people_label"
        Me.people_label.Style = "font-size: 9.75pt; font-weight: bold"
        Me.people_label.Text = "People Involved:"
        Me.people_label.Top = 0.602362!
        Me.people_label.Width = 1.554803!
        '
        'People_Involved
        '
        Me.People_Involved.CanShrink = True
        Me.People_Involved.Height = 0.19685!
        Me.People_Involved.Left = 1.574803!
        Me.People_Involved.Name = "People_Involved"
        Me.People_Involved.Style = "font-size: 9.75pt"
        Me.People_Involved.Text = "People_Involved"
        Me.People_Involved.Top = 0.602362!
        Me.People_Involved.Width = 5.9!
        '
        'recorded_label
        '
        Me.recorded_label.CanShrink = True
        Me.recorded_label.Height = 0.19685!
        Me.recorded_label.Left = 0!
        Me.recorded_label.Name = "recorded_label"
        Me.recorded_label.Style = "font-size: 9.75pt; font-weight: bold"
        Me.recorded_label.Text = "Recorded By:"
        Me.recorded_label.Top = 0.80315!
        Me.recorded_label.Width = 1.554803!
        '
        'Recorded_By
        '
        Me.Recorded_By.CanShrink = True
        Me.Recorded_By.Height = 0.19685!
        Me.Recorded_By.Left = 1.574803!
        Me.Recorded_By.Name = "Recorded_By"
        Me.Recorded_By.Style = "font-size: 9.75pt"
        Me.Recorded_By.Text = "Recorded_By"
        Me.Recorded_By.Top = 0.80315!
        Me.Recorded_By.Width = 5.9!
        '
        'conclusion_label
        '
        Me.conclusion_label.CanShrink = True
        Me.conclusion_label.Height = 0.19685!
        Me.conclusion_label.Left = 0!
        Me.conclusion_label.Name = "conclusion_label"
        Me.conclusion_label.Style = "font-size: 9.75pt; font-weight: bold"
        Me.conclusion_label.Text = "Conclusion:"
        Me.conclusion_label.Top = 1.003937!
        Me.conclusion_label.Width = 1.554803!
        '
        'Incident_Conclusion
        '
        Me.Incident_Conclusion.CanShrink = True
        Me.Incident_Conclusion.Height = 0.19685!
        Me.Incident_Conclusion.Left = 1.574803!
        Me.Incident_Conclusion.Name = "Incident_Conclusion"
        Me.Incident_Conclusion.Style = "font-size: 9.75pt"
        Me.Incident_Conclusion.Text = "Incident_Conclusion"
        Me.Incident_Conclusion.Top = 1.003937!
        Me.Incident_Conclusion.Width = 5.9!
        '
        'ChildSafe_Build_Incident_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.480315!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        CType(Me.Incident_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Incident_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.status_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Incident_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reported_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Incident_Reported, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.people_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.People_Involved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.recorded_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Recorded_By, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conclusion_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Incident_Conclusion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Incident_Number As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Incident_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents status_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Incident_Status As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents reported_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Incident_Reported As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents people_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents People_Involved As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents recorded_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Recorded_By As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents conclusion_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Incident_Conclusion As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
