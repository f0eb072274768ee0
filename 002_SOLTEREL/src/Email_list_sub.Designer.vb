Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing
Imports System.Resources


<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Email_List_sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents list_description As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Personal_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label

    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ResourceManager = New ResourceManager(GetType(Email_List_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.list_description = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Personal_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.list_description, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.list_description, Me.Personal_name, Me.Label1})
        Me.Detail1.Height = 1.135417!
        Me.Detail1.Name = "Detail1"
        '
        'list_description
        '
        Me.list_description.CanShrink = True
        Me.list_description.Height = 0.1771654!
        Me.list_description.Left = 3.765355!
        Me.list_description.Name = "list_description"
        Me.list_description.Text = "in_group"
        Me.list_description.Top = 0!
        Me.list_description.Width = 4.057086!
        '
        'Personal_name
        '
        Me.Personal_name.CanShrink = True
        Me.Personal_name.Height = 0.1771654!
        Me.Personal_name.Left = 2.231496!
        Me.Personal_name.Name = "Personal_name"
        Me.Personal_name.Text = "Personal_name"
        Me.Personal_name.Top = 0!
        Me.Personal_name.Width = 1.473622!
        '
        'Label1
        '
        Me.Label1.Height = 0.1771654!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.7874016!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "Email List:"
        Me.Label1.Top = 0!
        Me.Label1.Visible = False
        Me.Label1.Width = 1.364436!
        '
        'Email_List_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.822441!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.list_description, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
