<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class C_Student_Control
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
        Me.Student_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Student_Details = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me.Student_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Student_Name, Me.Student_Details})
        Me.Detail1.Height = 0.433071!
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
        Me.Student_Name.Width = 6.299213!
        '
        'Student_Details
        '
        Me.Student_Details.CloseBorder = False
        Me.Student_Details.Height = 0.19685!
        Me.Student_Details.Left = 0.19685!
        Me.Student_Details.Name = "Student_Details"
        Me.Student_Details.Report = Nothing
        Me.Student_Details.ReportName = "Student_Details"
        Me.Student_Details.Top = 0.200787!
        Me.Student_Details.Width = 6.102363!
        '
        'C_Student_Control
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.299213!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        CType(Me.Student_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Student_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Student_Details As GrapeCity.ActiveReports.SectionReportModel.SubReport
End Class
