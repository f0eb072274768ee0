<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Directory_personal_details5
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer 
    'Do not modify it using the code editor.

Protected Overrides Sub Dispose(disposing as Boolean)
        MyBase.Dispose(disposing)
End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Directory_personal_details5))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.P_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Details = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.P_Name, Me.Details})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'P_Name
        '
        Me.P_Name.Height = 0.1771654!
        Me.P_Name.Left = 0.3417323!
        Me.P_Name.Name = "P_Name"
        Me.P_Name.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.P_Name.Text = "Name"
        Me.P_Name.Top = 0!
        Me.P_Name.Width = 1.875197!
        '
        'Details
        '
        Me.Details.CanShrink = True
        Me.Details.Height = 0.2397638!
        Me.Details.Left = 2.247638!
        Me.Details.Name = "Details"
        Me.Details.Text = "Details"
        Me.Details.Top = 0!
        Me.Details.Width = 4.812599!
        '
        'Directory_personal_details5
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.283465!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" &
            "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents P_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Details As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
