<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Family_Photo_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Family_Photo_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Portrait1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.P_Name1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Portrait2 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.P_Name2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Portrait3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.P_Name3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Portrait1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_Name1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_Name2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_Name3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Portrait1, Me.P_Name1, Me.Portrait2, Me.P_Name2, Me.Portrait3, Me.P_Name3})
        Me.Detail1.Height = 3.9781!
        Me.Detail1.Name = "Detail1"
        '
        'Portrait1
        '
        Me.Portrait1.Height = 1.905118!
        Me.Portrait1.HyperLink = Nothing
        Me.Portrait1.ImageData = Nothing
        Me.Portrait1.Left = 0.0!
        Me.Portrait1.Name = "Portrait1"
        Me.Portrait1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Portrait1.Top = 0.0!
        Me.Portrait1.Width = 2.472835!
        '
        'P_Name1
        '
        Me.P_Name1.CanShrink = True
        Me.P_Name1.Height = 0.21875!
        Me.P_Name1.Left = 0.0!
        Me.P_Name1.Name = "P_Name1"
        Me.P_Name1.Text = Nothing
        Me.P_Name1.Top = 1.957087!
        Me.P_Name1.Width = 2.472835!
        '
        'Portrait2
        '
        Me.Portrait2.Height = 1.905118!
        Me.Portrait2.HyperLink = Nothing
        Me.Portrait2.ImageData = Nothing
        Me.Portrait2.Left = 2.65!
        Me.Portrait2.Name = "Portrait2"
        Me.Portrait2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Portrait2.Top = 0.0!
        Me.Portrait2.Width = 2.472835!
        '
        'P_Name2
        '
        Me.P_Name2.CanShrink = True
        Me.P_Name2.Height = 0.21875!
        Me.P_Name2.Left = 2.65!
        Me.P_Name2.Name = "P_Name2"
        Me.P_Name2.Text = Nothing
        Me.P_Name2.Top = 1.957087!
        Me.P_Name2.Width = 2.472835!
        '
        'Portrait3
        '
        Me.Portrait3.Height = 1.905118!
        Me.Portrait3.HyperLink = Nothing
        Me.Portrait3.ImageData = Nothing
        Me.Portrait3.Left = 5.316536!
        Me.Portrait3.Name = "Portrait3"
        Me.Portrait3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Portrait3.Top = 0.0!
        Me.Portrait3.Width = 2.472835!
        '
        'P_Name3
        '
        Me.P_Name3.CanShrink = True
        Me.P_Name3.Height = 0.21875!
        Me.P_Name3.Left = 5.316536!
        Me.P_Name3.Name = "P_Name3"
        Me.P_Name3.Text = Nothing
        Me.P_Name3.Top = 1.957087!
        Me.P_Name3.Width = 2.472836!
        '
        'Family_Photo_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.907087!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Portrait1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_Name1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_Name2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_Name3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Portrait1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents P_Name1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Portrait2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents P_Name2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Portrait3 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents P_Name3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
