<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Individual_Date_Sub_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Individual_Date_Sub_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Date_Description = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Date_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Tag = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Date_Description, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Date_Description, Me.Date_Date, Me.Tag})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'Date_Description
        '
        Me.Date_Description.Height = 0.1666667!
        Me.Date_Description.Left = 0!
        Me.Date_Description.Name = "Date_Description"
        Me.Date_Description.Text = "Date_description"
        Me.Date_Description.Top = 0!
        Me.Date_Description.Width = 2.052362!
        '
        'Date_Date
        '
        Me.Date_Date.Height = 0.1666667!
        Me.Date_Date.Left = 2.133465!
        Me.Date_Date.Name = "Date_Date"
        Me.Date_Date.Text = "Date_Date"
        Me.Date_Date.Top = 0!
        Me.Date_Date.Width = 1.114567!
        '
        'Tag
        '
        Me.Tag.Height = 0.1665355!
        Me.Tag.HyperLink = Nothing
        Me.Tag.Left = 3.351182!
        Me.Tag.Name = "Tag"
        Me.Tag.Style = "font-size: 12pt; font-weight: bold"
        Me.Tag.Text = "X"
        Me.Tag.Top = 0!
        Me.Tag.Width = 0.2082677!
        '
        'Individual_Date_Sub_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.666666!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Date_Description, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Date_Description As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Date_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Tag As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
