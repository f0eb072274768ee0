<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Portrait_details8c
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(GetType(Portrait_details8c))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.children_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Portrait = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.children_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Adult_name, Me.children_Name, Me.Portrait})
        Me.Detail1.Height = 3.364583!
        Me.Detail1.Name = "Detail1"
        '
        'surname
        '
        Me.surname.Height = 0.2594488!
        Me.surname.Left = 0!
        Me.surname.Name = "surname"
        Me.surname.Style = "font-size: 14.25pt"
        Me.surname.Text = "Surname"
        Me.surname.Top = 0!
        Me.surname.Width = 2.962599!
        '
        'Adult_name
        '
        Me.Adult_name.CanShrink = True
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 0!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Style = "font-size: 12pt; vertical-align: top"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0.2696851!
        Me.Adult_name.Width = 2.962599!
        '
        'children_Name
        '
        Me.children_Name.CanShrink = True
        Me.children_Name.Height = 0.2503937!
        Me.children_Name.Left = 0!
        Me.children_Name.Name = "children_Name"
        Me.children_Name.Style = "vertical-align: top; ddo-font-vertical: none"
        Me.children_Name.Text = "Children Name"
        Me.children_Name.Top = 0.4811024!
        Me.children_Name.Width = 2.962599!
        '
        'Portrait
        '
        Me.Portrait.Height = 1.550787!
        Me.Portrait.HyperLink = Nothing
        Me.Portrait.ImageData = Nothing
        Me.Portrait.Left = 0!
        Me.Portrait.Name = "Portrait"
        Me.Portrait.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Portrait.Top = 0.7401575!
        Me.Portrait.Width = 2.962599!
        '
        'Portrait_details8c
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.children_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents children_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Portrait As GrapeCity.ActiveReports.SectionReportModel.Picture
End Class
