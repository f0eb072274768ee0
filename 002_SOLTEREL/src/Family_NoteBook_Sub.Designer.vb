<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Family_NoteBook_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Family_NoteBook_Sub))
		Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.General = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
		Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Visitation = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
		Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
		Me.General_Plain = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Visit_Plain = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.General_Plain, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Visit_Plain, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail1
		'
		Me.Detail1.CanShrink = True
		Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.General, Me.Label2, Me.Visitation, Me.SubReport1, Me.General_Plain, Me.Visit_Plain})
		Me.Detail1.Height = 2.71875!
		Me.Detail1.Name = "Detail1"
		'
		'Label1
		'
		Me.Label1.Height = 0.1771654!
		Me.Label1.HyperLink = Nothing
		Me.Label1.Left = 0.4019685!
		Me.Label1.Name = "Label1"
		Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
		Me.Label1.Text = "General Family Notes:"
		Me.Label1.Top = 0.0!
		Me.Label1.Width = 1.749869!
		'
		'General
		'
		Me.General.AutoReplaceFields = True
		Me.General.CanShrink = True
		Me.General.Font = New System.Drawing.Font("Arial", 10.0!)
		Me.General.Height = 0.1770833!
		Me.General.Left = 2.125984!
		Me.General.Name = "General"
		Me.General.RTF = resources.GetString("General.RTF")
		Me.General.Top = 1.102362!
		Me.General.Visible = False
		Me.General.Width = 5.492914!
		'
		'Label2
		'
		Me.Label2.Height = 0.1771654!
		Me.Label2.HyperLink = Nothing
		Me.Label2.Left = 0.4019685!
		Me.Label2.Name = "Label2"
		Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
		Me.Label2.Text = "Family Visitation Notes:"
		Me.Label2.Top = 0.2291339!
		Me.Label2.Width = 1.749869!
		'
		'Visitation
		'
		Me.Visitation.AutoReplaceFields = True
		Me.Visitation.CanShrink = True
		Me.Visitation.Font = New System.Drawing.Font("Arial", 10.0!)
		Me.Visitation.Height = 0.1968504!
		Me.Visitation.Left = 2.125984!
		Me.Visitation.Name = "Visitation"
		Me.Visitation.RTF = resources.GetString("Visitation.RTF")
		Me.Visitation.Top = 1.383858!
		Me.Visitation.Visible = False
		Me.Visitation.Width = 5.492913!
		'
		'SubReport1
		'
		Me.SubReport1.CloseBorder = False
		Me.SubReport1.Height = 0.1874016!
		Me.SubReport1.Left = 0.0!
		Me.SubReport1.Name = "SubReport1"
		Me.SubReport1.Report = Nothing
		Me.SubReport1.ReportName = "SubReport1"
		Me.SubReport1.Top = 0.472441!
		Me.SubReport1.Visible = False
		Me.SubReport1.Width = 7.795275!
		'
		'General_Plain
		'
		Me.General_Plain.CanShrink = True
		Me.General_Plain.Height = 0.1771654!
		Me.General_Plain.Left = 2.244095!
		Me.General_Plain.Name = "General_Plain"
		Me.General_Plain.Top = 0.0!
		Me.General_Plain.Width = 5.511812!
		'
		'Visit_Plain
		'
		Me.Visit_Plain.CanShrink = True
		Me.Visit_Plain.Height = 0.1771653!
		Me.Visit_Plain.Left = 2.244095!
		Me.Visit_Plain.Name = "Visit_Plain"
		Me.Visit_Plain.Top = 0.2362205!
		Me.Visit_Plain.Width = 5.511812!
		'
		'Family_NoteBook_Sub
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.857873!
		Me.ScriptLanguage = "VB.NET"
		Me.Sections.Add(Me.Detail1)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" & _
			"-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.General_Plain, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Visit_Plain, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents General As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Visitation As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents General_Plain As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Visit_Plain As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
