<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Registry_Funeral_Brief_sub2
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Registry_Funeral_Brief_sub2))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Title_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Relationship_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.phone_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.mobile_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Email_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Surname_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Given_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Relationship_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phone_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mobile_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Surname_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Given_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Address, Me.Label4, Me.Label8, Me.Label9, Me.Title_label, Me.Relationship_label, Me.Label13, Me.Label11, Me.Label12, Me.phone_label, Me.mobile_label, Me.Email_label, Me.Label14, Me.Label5, Me.Surname_Label, Me.Label1, Me.Given_label})
        Me.Detail1.Height = 1.885417!
        Me.Detail1.Name = "Detail1"
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.1874016!
        Me.Address.Left = 0.9102363!
        Me.Address.Name = "Address"
        Me.Address.Style = "vertical-align: top"
        Me.Address.Text = "Address"
        Me.Address.Top = 1.023622!
        Me.Address.Width = 2.869292!
        '
        'Label4
        '
        Me.Label4.Height = 0.1874016!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label4.Text = "Address:"
        Me.Label4.Top = 1.023622!
        Me.Label4.Width = 0.9055116!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label8.Text = "Title:"
        Me.Label8.Top = 0.8267717!
        Me.Label8.Width = 0.9055126!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label9.Text = "Relationship:"
        Me.Label9.Top = 0.2362208!
        Me.Label9.Width = 0.9055126!
        '
        'Title_label
        '
        Me.Title_label.CanShrink = True
        Me.Title_label.Height = 0.1874016!
        Me.Title_label.Left = 0.9102363!
        Me.Title_label.Name = "Title_label"
        Me.Title_label.Text = Nothing
        Me.Title_label.Top = 0.8267717!
        Me.Title_label.Width = 2.869292!
        '
        'Relationship_label
        '
        Me.Relationship_label.CanShrink = True
        Me.Relationship_label.Height = 0.1874016!
        Me.Relationship_label.Left = 0.9055112!
        Me.Relationship_label.Name = "Relationship_label"
        Me.Relationship_label.Text = Nothing
        Me.Relationship_label.Top = 0.2362203!
        Me.Relationship_label.Width = 2.874017!
        '
        'Label13
        '
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label13.Text = "Email:"
        Me.Label13.Top = 1.614173!
        Me.Label13.Width = 0.9055115!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label11.Text = "Phone:"
        Me.Label11.Top = 1.220472!
        Me.Label11.Width = 0.9055115!
        '
        'Label12
        '
        Me.Label12.Height = 0.1875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label12.Text = "Mobile:"
        Me.Label12.Top = 1.417323!
        Me.Label12.Width = 0.9055115!
        '
        'phone_label
        '
        Me.phone_label.CanShrink = True
        Me.phone_label.Height = 0.1874016!
        Me.phone_label.Left = 0.9102363!
        Me.phone_label.Name = "phone_label"
        Me.phone_label.Text = Nothing
        Me.phone_label.Top = 1.220472!
        Me.phone_label.Width = 2.869292!
        '
        'mobile_label
        '
        Me.mobile_label.CanShrink = True
        Me.mobile_label.Height = 0.1874016!
        Me.mobile_label.Left = 0.9102363!
        Me.mobile_label.Name = "mobile_label"
        Me.mobile_label.Text = Nothing
        Me.mobile_label.Top = 1.417323!
        Me.mobile_label.Width = 2.869292!
        '
        'Email_label
        '
        Me.Email_label.CanShrink = True
        Me.Email_label.Height = 0.1874016!
        Me.Email_label.Left = 0.9102363!
        Me.Email_label.Name = "Email_label"
        Me.Email_label.Text = Nothing
        Me.Email_label.Top = 1.614173!
        Me.Email_label.Width = 2.869292!
        '
        'Label14
        '
        Me.Label14.Height = 0.2047244!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 12pt; font-style: italic; font-weight: bold; text-align: left"
        Me.Label14.Text = "Surviving Relative Details..."
        Me.Label14.Top = 0!
        Me.Label14.Width = 2.322835!
        '
        'Label5
        '
        Me.Label5.Height = 0.1874016!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label5.Text = "Surname:"
        Me.Label5.Top = 0.4330709!
        Me.Label5.Width = 0.9055116!
        '
        'Surname_Label
        '
        Me.Surname_Label.CanShrink = True
        Me.Surname_Label.Height = 0.1874016!
        Me.Surname_Label.Left = 0.9102363!
        Me.Surname_Label.Name = "Surname_Label"
        Me.Surname_Label.Text = Nothing
        Me.Surname_Label.Top = 0.4330707!
        Me.Surname_Label.Width = 2.869292!
        '
        'Label1
        '
        Me.Label1.Height = 0.1874016!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "Given:"
        Me.Label1.Top = 0.6299213!
        Me.Label1.Width = 0.9055116!
        '
        'Given_label
        '
        Me.Given_label.CanShrink = True
        Me.Given_label.Height = 0.1874016!
        Me.Given_label.Left = 0.9102363!
        Me.Given_label.Name = "Given_label"
        Me.Given_label.Text = Nothing
        Me.Given_label.Top = 0.6299213!
        Me.Given_label.Width = 2.869292!
        '
        'Registry_Funeral_Brief_sub2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.818898!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: " &
            "normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Relationship_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.phone_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mobile_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Surname_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Given_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Title_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Relationship_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents phone_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents mobile_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Email_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Surname_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Given_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
