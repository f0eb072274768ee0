<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Ministry_sub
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Ministry_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.Active = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Personal_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Potential = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        CType(Me.Active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Personal_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Potential, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Active, Me.Personal_Name, Me.Label1, Me.Label2, Me.Potential, Me.Label3})
        Me.Detail1.Height = 1.135417!
        Me.Detail1.Name = "Detail1"
        '
        'Active
        '
        Me.Active.CanShrink = True
        Me.Active.Height = 0.1771654!
        Me.Active.Left = 4.402362!
        Me.Active.Name = "Active"
        Me.Active.Text = "Active"
        Me.Active.Top = 0.0!
        Me.Active.Width = 3.382677!
        '
        'Personal_Name
        '
        Me.Personal_Name.CanShrink = True
        Me.Personal_Name.Height = 0.1771654!
        Me.Personal_Name.Left = 2.231496!
        Me.Personal_Name.Name = "Personal_Name"
        Me.Personal_Name.Text = "Personal_name"
        Me.Personal_Name.Top = 0.0!
        Me.Personal_Name.Width = 1.463386!
        '
        'Label1
        '
        Me.Label1.Height = 0.1771654!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.694882!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "Active:"
        Me.Label1.Top = 0.01102362!
        Me.Label1.Width = 0.7073328!
        '
        'Label2
        '
        Me.Label2.Height = 0.1771653!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.694882!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label2.Text = "Potential:"
        Me.Label2.Top = 0.188189!
        Me.Label2.Width = 0.7073328!
        '
        'Potential
        '
        Me.Potential.CanShrink = True
        Me.Potential.Height = 0.1771654!
        Me.Potential.Left = 4.402362!
        Me.Potential.Name = "Potential"
        Me.Potential.Text = "Potential"
        Me.Potential.Top = 0.188189!
        Me.Potential.Width = 3.382677!
        '
        'Label3
        '
        Me.Label3.Height = 0.1771654!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.7874016!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label3.Text = "Ministry:"
        Me.Label3.Top = 0.0!
        Me.Label3.Visible = False
        Me.Label3.Width = 1.364436!
        '
        'Ministry_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.805511!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: nor" & _
                    "mal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Personal_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Potential, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Active As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Personal_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Potential As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
