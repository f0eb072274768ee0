<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Occupation_sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Occupation_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.Occupation = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Personal_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.Occupation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Occupation, Me.Personal_name, Me.Label1})
        Me.Detail1.Height = 1.135417!
        Me.Detail1.Name = "Detail1"
        '
        'Occupation
        '
        Me.Occupation.CanShrink = True
        Me.Occupation.Height = 0.1771654!
        Me.Occupation.Left = 3.765354!
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Text = "Occupation"
        Me.Occupation.Top = 0.0!
        Me.Occupation.Width = 3.957875!
        '
        'Personal_name
        '
        Me.Personal_name.CanShrink = True
        Me.Personal_name.Height = 0.1771654!
        Me.Personal_name.Left = 2.231496!
        Me.Personal_name.Name = "Personal_name"
        Me.Personal_name.Text = "Personal_name"
        Me.Personal_name.Top = 0.0!
        Me.Personal_name.Width = 1.536221!
        '
        'Label1
        '
        Me.Label1.Height = 0.1771654!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.7874016!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "Occupation:"
        Me.Label1.Top = 0.0!
        Me.Label1.Visible = False
        Me.Label1.Width = 1.364436!
        '
        'Occupation_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: nor" & _
                    "mal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Occupation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Occupation As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Personal_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
