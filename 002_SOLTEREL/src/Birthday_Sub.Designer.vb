<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Birthday_sub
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Birthday_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Birthdate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Personal_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Age_in = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Birthdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Age_in, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Birthdate, Me.Personal_name, Me.Age_in})
        Me.Detail1.Height = 1.135417!
        Me.Detail1.Name = "Detail1"
        '
        'Birthdate
        '
        Me.Birthdate.CanShrink = True
        Me.Birthdate.Height = 0.1771654!
        Me.Birthdate.Left = 3.765354!
        Me.Birthdate.Name = "Birthdate"
        Me.Birthdate.Text = "Birthdate"
        Me.Birthdate.Top = 0!
        Me.Birthdate.Width = 1.859449!
        '
        'Personal_name
        '
        Me.Personal_name.CanShrink = True
        Me.Personal_name.Height = 0.1771654!
        Me.Personal_name.Left = 2.231496!
        Me.Personal_name.Name = "Personal_name"
        Me.Personal_name.Text = "Personal_name"
        Me.Personal_name.Top = 0!
        Me.Personal_name.Width = 1.515354!
        '
        'Age_in
        '
        Me.Age_in.CanShrink = True
        Me.Age_in.Height = 0.1771654!
        Me.Age_in.Left = 5.669292!
        Me.Age_in.Name = "Age_in"
        Me.Age_in.Text = "Age"
        Me.Age_in.Top = 0!
        Me.Age_in.Width = 0.6541346!
        '
        'Birthday_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Birthdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Age_in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Birthdate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Personal_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Age_in As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
