<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Family_NoteBook_sub_sub

    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Warning: Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Family_NoteBook_sub_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Personal_Notes = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.Personal_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Plain_Text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Plain_Text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Personal_Notes, Me.Personal_name, Me.Plain_Text})
        Me.Detail1.Name = "Detail1"
        '
        'Personal_Notes
        '
        Me.Personal_Notes.AutoReplaceFields = True
        Me.Personal_Notes.CanShrink = True
        Me.Personal_Notes.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Personal_Notes.Height = 0.1770833!
        Me.Personal_Notes.Left = 0.9055119!
        Me.Personal_Notes.Name = "Personal_Notes"
        Me.Personal_Notes.RTF = resources.GetString("Personal_Notes.RTF")
        Me.Personal_Notes.Top = 0.472441!
        Me.Personal_Notes.Visible = False
        Me.Personal_Notes.Width = 6.128347!
        '
        'Personal_name
        '
        Me.Personal_name.CanShrink = True
        Me.Personal_name.Height = 0.1771654!
        Me.Personal_name.Left = 0.06850392!
        Me.Personal_name.Name = "Personal_name"
        Me.Personal_name.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Personal_name.Text = "Personal_name"
        Me.Personal_name.Top = 0!
        Me.Personal_name.Width = 1.474016!
        '
        'Plain_Text
        '
        Me.Plain_Text.CanShrink = True
        Me.Plain_Text.Height = 0.1771654!
        Me.Plain_Text.Left = 1.574803!
        Me.Plain_Text.Name = "Plain_Text"
        Me.Plain_Text.Text = Nothing
        Me.Plain_Text.Top = 0!
        Me.Plain_Text.Width = 5.528921!
        '
        'Family_NoteBook_sub_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.139025!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Plain_Text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Personal_Notes As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents Personal_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Plain_Text As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
