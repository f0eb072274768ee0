<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Portrait_details10c
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Portrait_details10c))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.F_Phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.F_email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.f_mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.f_fax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F_email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f_mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f_fax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.F_Phone, Me.F_email, Me.f_mobile, Me.f_fax, Me.Address})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'F_Phone
        '
        Me.F_Phone.CanShrink = True
        Me.F_Phone.Height = 0.1968504!
        Me.F_Phone.Left = 0!
        Me.F_Phone.Name = "F_Phone"
        Me.F_Phone.Style = "font-size: 9.75pt; text-align: left"
        Me.F_Phone.Text = "Phone"
        Me.F_Phone.Top = 0.2251969!
        Me.F_Phone.Width = 2.36378!
        '
        'F_email
        '
        Me.F_email.CanShrink = True
        Me.F_email.Height = 0.1968504!
        Me.F_email.Left = 0!
        Me.F_email.Name = "F_email"
        Me.F_email.Style = "text-align: left"
        Me.F_email.Text = "email"
        Me.F_email.Top = 0.6507875!
        Me.F_email.Width = 2.36378!
        '
        'f_mobile
        '
        Me.f_mobile.CanShrink = True
        Me.f_mobile.Height = 0.1968504!
        Me.f_mobile.Left = 0!
        Me.f_mobile.Name = "f_mobile"
        Me.f_mobile.Style = "text-align: left"
        Me.f_mobile.Text = "mobile"
        Me.f_mobile.Top = 0.4425197!
        Me.f_mobile.Width = 2.36378!
        '
        'f_fax
        '
        Me.f_fax.CanShrink = True
        Me.f_fax.Height = 0.1968504!
        Me.f_fax.Left = 0!
        Me.f_fax.Name = "f_fax"
        Me.f_fax.Style = "text-align: left"
        Me.f_fax.Text = "fax"
        Me.f_fax.Top = 0.8586615!
        Me.f_fax.Width = 2.36378!
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.218504!
        Me.Address.Left = 0!
        Me.Address.Name = "Address"
        Me.Address.Style = "vertical-align: top"
        Me.Address.Text = "Address"
        Me.Address.Top = 0!
        Me.Address.Width = 2.36378!
        '
        'Portrait_details10c
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.395833!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
                        "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
                        "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_fax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents F_Phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents F_email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents f_mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents f_fax As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
