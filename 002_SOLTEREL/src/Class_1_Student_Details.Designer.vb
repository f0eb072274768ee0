<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Class_1_Student_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Heading = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Student_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alerts = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Class_L = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Notes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Heading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Student_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alerts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Class_L, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Heading})
        Me.ReportHeader1.Height = 0.23622!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Heading
        '
        Me.Heading.CanShrink = True
        Me.Heading.Height = 0.19685!
        Me.Heading.Left = 0!
        Me.Heading.Name = "Heading"
        Me.Heading.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Heading.Text = "Students"
        Me.Heading.Top = 0.019685!
        Me.Heading.Width = 2!
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Student_Name, Me.lb1, Me.Alerts, Me.lb2, Me.Address, Me.lb3, Me.Class_L, Me.lb4, Me.Notes})
        Me.Detail1.Height = 1.043307!
        Me.Detail1.Name = "Detail1"
        '
        'Student_Name
        '
        Me.Student_Name.CanShrink = True
        Me.Student_Name.Height = 0.19685!
        Me.Student_Name.Left = 0!
        Me.Student_Name.Name = "Student_Name"
        Me.Student_Name.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Student_Name.Text = "Student_Name"
        Me.Student_Name.Top = 0!
        Me.Student_Name.Width = 7.086614!
        '
        'lb1
        '
        Me.lb1.CanShrink = True
        Me.lb1.Height = 0.19685!
        Me.lb1.Left = 0!
        Me.lb1.Name = "lb1"
        Me.lb1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb1.Text = "lb1"
        Me.lb1.Top = 0.200787!
        Me.lb1.Width = 0.885512!
        '
        'Alerts
        '
        Me.Alerts.CanShrink = True
        Me.Alerts.Height = 0.19685!
        Me.Alerts.Left = 0.905512!
        Me.Alerts.Name = "Alerts"
        Me.Alerts.Style = "font-size: 9.75pt"
        Me.Alerts.Text = "Alerts"
        Me.Alerts.Top = 0.200787!
        Me.Alerts.Width = 6.181102!
        '
        'lb2
        '
        Me.lb2.CanShrink = True
        Me.lb2.Height = 0.19685!
        Me.lb2.Left = 0!
        Me.lb2.Name = "lb2"
        Me.lb2.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb2.Text = "lb2"
        Me.lb2.Top = 0.401575!
        Me.lb2.Width = 0.885512!
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.19685!
        Me.Address.Left = 0.905512!
        Me.Address.Name = "Address"
        Me.Address.Style = "font-size: 9.75pt"
        Me.Address.Text = "Address"
        Me.Address.Top = 0.401575!
        Me.Address.Width = 6.181102!
        '
        'lb3
        '
        Me.lb3.CanShrink = True
        Me.lb3.Height = 0.19685!
        Me.lb3.Left = 0!
        Me.lb3.Name = "lb3"
        Me.lb3.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb3.Text = "lb3"
        Me.lb3.Top = 0.602362!
        Me.lb3.Width = 0.885512!
        '
        'Class_L
        '
        Me.Class_L.CanShrink = True
        Me.Class_L.Height = 0.19685!
        Me.Class_L.Left = 0.905512!
        Me.Class_L.Name = "Class_L"
        Me.Class_L.Style = "font-size: 9.75pt"
        Me.Class_L.Text = "Class_L"
        Me.Class_L.Top = 0.602362!
        Me.Class_L.Width = 6.181102!
        '
        'lb4
        '
        Me.lb4.CanShrink = True
        Me.lb4.Height = 0.19685!
        Me.lb4.Left = 0!
        Me.lb4.Name = "lb4"
        Me.lb4.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb4.Text = "lb4"
        Me.lb4.Top = 0.80315!
        Me.lb4.Width = 0.885512!
        '
        'Notes
        '
        Me.Notes.CanShrink = True
        Me.Notes.Height = 0.19685!
        Me.Notes.Left = 0.905512!
        Me.Notes.Name = "Notes"
        Me.Notes.Style = "font-size: 9.75pt"
        Me.Notes.Text = "Notes"
        Me.Notes.Top = 0.80315!
        Me.Notes.Width = 6.181102!
        '
        'Class_1_Student_Details
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.086614!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        CType(Me.Heading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Student_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alerts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Class_L, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Heading As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Student_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alerts As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Class_L As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Notes As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
