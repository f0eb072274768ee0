<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Roster_X_Personal_Report_Sub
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
        Me.Person_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Roster_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Roster_Duty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Roster_Cell = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Person_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Roster_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Roster_Duty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Roster_Cell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Person_Name})
        Me.ReportHeader1.Height = 0.275591!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Person_Name
        '
        Me.Person_Name.CanShrink = True
        Me.Person_Name.Height = 0.23622!
        Me.Person_Name.Left = 0!
        Me.Person_Name.Name = "Person_Name"
        Me.Person_Name.Style = "font-size: 12pt; font-weight: bold"
        Me.Person_Name.Text = "Name"
        Me.Person_Name.Top = 0.03937!
        Me.Person_Name.Width = 7!
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Roster_Date, Me.Roster_Duty, Me.Roster_Cell})
        Me.Detail1.Height = 0.2!
        Me.Detail1.Name = "Detail1"
        '
        'Roster_Date
        '
        Me.Roster_Date.CanShrink = True
        Me.Roster_Date.Height = 0.19685!
        Me.Roster_Date.Left = 0!
        Me.Roster_Date.Name = "Roster_Date"
        Me.Roster_Date.Style = "font-size: 9.75pt"
        Me.Roster_Date.Text = "Date"
        Me.Roster_Date.Top = 0!
        Me.Roster_Date.Width = 1.968504!
        '
        'Roster_Duty
        '
        Me.Roster_Duty.CanShrink = True
        Me.Roster_Duty.Height = 0.19685!
        Me.Roster_Duty.Left = 2.007874!
        Me.Roster_Duty.Name = "Roster_Duty"
        Me.Roster_Duty.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Roster_Duty.Text = "Duty"
        Me.Roster_Duty.Top = 0!
        Me.Roster_Duty.Width = 1.968504!
        '
        'Roster_Cell
        '
        Me.Roster_Cell.CanShrink = True
        Me.Roster_Cell.Height = 0.19685!
        Me.Roster_Cell.Left = 4.015748!
        Me.Roster_Cell.Name = "Roster_Cell"
        Me.Roster_Cell.Style = "font-size: 9.75pt"
        Me.Roster_Cell.Text = "Rostered"
        Me.Roster_Cell.Top = 0!
        Me.Roster_Cell.Width = 3.740157!
        '
        'Roster_X_Personal_Report_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        CType(Me.Person_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Roster_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Roster_Duty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Roster_Cell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Person_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Roster_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Roster_Duty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Roster_Cell As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
