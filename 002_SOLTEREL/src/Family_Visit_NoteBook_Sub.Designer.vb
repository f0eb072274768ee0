<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Family_Visit_NoteBook_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    'GrapeCity.ActiveReports.SectionReport overrides Dispose to clean up the
    'component list. This method is required for Windows Forms designer support
    'and should not be changed.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Family_Visit_NoteBook_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Visitation = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Plain_Text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Plain_Text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label2, Me.Visitation, Me.Line1, Me.Plain_Text})
        Me.Detail1.Name = "Detail1"
        '
        'Label2
        '
        Me.Label2.Height = 0.1771654!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.4019687!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label2.Text = "Visitation Notes:"
        Me.Label2.Top = 0.0!
        Me.Label2.Width = 1.749869!
        '
        'Visitation
        '
        Me.Visitation.AutoReplaceFields = True
        Me.Visitation.CanShrink = True
        Me.Visitation.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Visitation.Height = 0.1770833!
        Me.Visitation.Left = 2.231496!
        Me.Visitation.Name = "Visitation"
        Me.Visitation.RTF = resources.GetString("Visitation.RTF")
        Me.Visitation.Top = 0.3149607!
        Me.Visitation.Width = 5.492914!
        '
        'Line1
        '
        Me.Line1.Height = 0.0003937036!
        Me.Line1.Left = 2.231496!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1964567!
        Me.Line1.Width = 5.451965!
        Me.Line1.X1 = 2.231496!
        Me.Line1.X2 = 7.683461!
        Me.Line1.Y1 = 0.1968504!
        Me.Line1.Y2 = 0.1964567!
        '
        'Plain_Text
        '
        Me.Plain_Text.CanShrink = True
        Me.Plain_Text.Height = 0.1771654!
        Me.Plain_Text.Left = 2.231496!
        Me.Plain_Text.Name = "Plain_Text"
        Me.Plain_Text.Top = 0.0!
        Me.Plain_Text.Width = 5.528921!
        '
        'Family_Visit_NoteBook_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795308!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" & _
            "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Plain_Text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Visitation As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Plain_Text As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
