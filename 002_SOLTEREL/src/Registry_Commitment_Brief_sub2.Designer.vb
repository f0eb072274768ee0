<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registry_Commitment_Brief_sub2
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Registry_Commitment_Brief_sub2))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Commitment_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Location_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Officiating_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Sponsor1_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Sponsor2_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Sponsor2_Desc = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Sponsor1_Desc = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.committ_date_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.phone_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.mobile_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Email_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.certificate_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Commitment_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Location_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Officiating_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sponsor1_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sponsor2_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sponsor2_Desc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sponsor1_Desc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.committ_date_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phone_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mobile_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.certificate_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label13, Me.Commitment_Label, Me.Label1, Me.Label2, Me.Location_label, Me.Label3, Me.Officiating_Label, Me.Sponsor1_Label, Me.Sponsor2_Label, Me.Sponsor2_Desc, Me.Sponsor1_Desc, Me.Label11, Me.Label12, Me.Label14, Me.committ_date_label, Me.phone_label, Me.mobile_label, Me.Email_label, Me.Label16, Me.certificate_label})
        Me.Detail1.Height = 2.03125!
        Me.Detail1.Name = "Detail1"
        '
        'Label13
        '
        Me.Label13.Height = 0.1875!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.07874016!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label13.Text = "Email:"
        Me.Label13.Top = 1.761418!
        Me.Label13.Width = 1.456693!
        '
        'Commitment_Label
        '
        Me.Commitment_Label.CanShrink = True
        Me.Commitment_Label.Height = 0.1874016!
        Me.Commitment_Label.Left = 1.560631!
        Me.Commitment_Label.Name = "Commitment_Label"
        Me.Commitment_Label.Text = Nothing
        Me.Commitment_Label.Top = 0!
        Me.Commitment_Label.Width = 2.519684!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.07874016!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "Commitment Type:"
        Me.Label1.Top = 0!
        Me.Label1.Width = 1.456693!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.07874016!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label2.Text = "Location:"
        Me.Label2.Top = 0.3937008!
        Me.Label2.Width = 1.456693!
        '
        'Location_label
        '
        Me.Location_label.CanShrink = True
        Me.Location_label.Height = 0.1874016!
        Me.Location_label.Left = 1.560631!
        Me.Location_label.Name = "Location_label"
        Me.Location_label.Text = Nothing
        Me.Location_label.Top = 0.3937008!
        Me.Location_label.Width = 2.519685!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.07874016!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label3.Text = "Officiating Person: "
        Me.Label3.Top = 0.5905511!
        Me.Label3.Width = 1.456693!
        '
        'Officiating_Label
        '
        Me.Officiating_Label.CanShrink = True
        Me.Officiating_Label.Height = 0.1874016!
        Me.Officiating_Label.Left = 1.560631!
        Me.Officiating_Label.Name = "Officiating_Label"
        Me.Officiating_Label.Text = Nothing
        Me.Officiating_Label.Top = 0.5905511!
        Me.Officiating_Label.Width = 2.519685!
        '
        'Sponsor1_Label
        '
        Me.Sponsor1_Label.CanShrink = True
        Me.Sponsor1_Label.Height = 0.1874016!
        Me.Sponsor1_Label.Left = 1.560631!
        Me.Sponsor1_Label.Name = "Sponsor1_Label"
        Me.Sponsor1_Label.Text = Nothing
        Me.Sponsor1_Label.Top = 0.7874019!
        Me.Sponsor1_Label.Width = 2.519685!
        '
        'Sponsor2_Label
        '
        Me.Sponsor2_Label.CanShrink = True
        Me.Sponsor2_Label.Height = 0.1874016!
        Me.Sponsor2_Label.Left = 1.560631!
        Me.Sponsor2_Label.Name = "Sponsor2_Label"
        Me.Sponsor2_Label.Text = Nothing
        Me.Sponsor2_Label.Top = 0.984252!
        Me.Sponsor2_Label.Width = 2.519685!
        '
        'Sponsor2_Desc
        '
        Me.Sponsor2_Desc.CanShrink = True
        Me.Sponsor2_Desc.Height = 0.1874016!
        Me.Sponsor2_Desc.Left = 0.07874016!
        Me.Sponsor2_Desc.Name = "Sponsor2_Desc"
        Me.Sponsor2_Desc.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Sponsor2_Desc.Text = Nothing
        Me.Sponsor2_Desc.Top = 0.984252!
        Me.Sponsor2_Desc.Width = 1.456693!
        '
        'Sponsor1_Desc
        '
        Me.Sponsor1_Desc.CanShrink = True
        Me.Sponsor1_Desc.Height = 0.1874016!
        Me.Sponsor1_Desc.Left = 0.07874016!
        Me.Sponsor1_Desc.Name = "Sponsor1_Desc"
        Me.Sponsor1_Desc.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Sponsor1_Desc.Text = Nothing
        Me.Sponsor1_Desc.Top = 0.7874019!
        Me.Sponsor1_Desc.Width = 1.456693!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.07874016!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label11.Text = "Phone:"
        Me.Label11.Top = 1.377166!
        Me.Label11.Width = 1.456693!
        '
        'Label12
        '
        Me.Label12.Height = 0.1875!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.07874016!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label12.Text = "Mobile:"
        Me.Label12.Top = 1.574016!
        Me.Label12.Width = 1.456693!
        '
        'Label14
        '
        Me.Label14.Height = 0.1875!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.07874016!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label14.Text = "Commitment Date:"
        Me.Label14.Top = 0.1968503!
        Me.Label14.Width = 1.456693!
        '
        'committ_date_label
        '
        Me.committ_date_label.CanShrink = True
        Me.committ_date_label.Height = 0.1874016!
        Me.committ_date_label.Left = 1.560631!
        Me.committ_date_label.Name = "committ_date_label"
        Me.committ_date_label.Text = Nothing
        Me.committ_date_label.Top = 0.1968503!
        Me.committ_date_label.Width = 2.519685!
        '
        'phone_label
        '
        Me.phone_label.CanShrink = True
        Me.phone_label.Height = 0.1874016!
        Me.phone_label.Left = 1.560631!
        Me.phone_label.Name = "phone_label"
        Me.phone_label.Text = Nothing
        Me.phone_label.Top = 1.377166!
        Me.phone_label.Width = 2.519685!
        '
        'mobile_label
        '
        Me.mobile_label.CanShrink = True
        Me.mobile_label.Height = 0.1874016!
        Me.mobile_label.Left = 1.560631!
        Me.mobile_label.Name = "mobile_label"
        Me.mobile_label.Text = Nothing
        Me.mobile_label.Top = 1.574016!
        Me.mobile_label.Width = 2.519685!
        '
        'Email_label
        '
        Me.Email_label.CanShrink = True
        Me.Email_label.Height = 0.1874016!
        Me.Email_label.Left = 1.56063!
        Me.Email_label.Name = "Email_label"
        Me.Email_label.Text = Nothing
        Me.Email_label.Top = 1.761418!
        Me.Email_label.Width = 2.519685!
        '
        'Label16
        '
        Me.Label16.Height = 0.1875!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.07874016!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label16.Text = "Certificate Number:"
        Me.Label16.Top = 1.180315!
        Me.Label16.Width = 1.456692!
        '
        'certificate_label
        '
        Me.certificate_label.CanShrink = True
        Me.certificate_label.Height = 0.1874016!
        Me.certificate_label.Left = 1.560631!
        Me.certificate_label.Name = "certificate_label"
        Me.certificate_label.Text = Nothing
        Me.certificate_label.Top = 1.180315!
        Me.certificate_label.Width = 2.519685!
        '
        'Registry_Commitment_Brief_sub2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.129101!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
                    "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
                    "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Commitment_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Location_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Officiating_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sponsor1_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sponsor2_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sponsor2_Desc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sponsor1_Desc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.committ_date_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.phone_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mobile_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.certificate_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Commitment_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Location_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Officiating_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Sponsor1_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Sponsor2_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Sponsor2_Desc As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Sponsor1_Desc As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents committ_date_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents phone_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents mobile_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Email_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents certificate_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
