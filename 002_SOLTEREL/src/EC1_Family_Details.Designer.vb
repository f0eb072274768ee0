<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class EC1_Family_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    
	Protected Overrides Sub Dispose(disposing As Boolean)
	    MyBase.Dispose(disposing)
	End Sub
	
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EC1_Family_Details))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.F_Phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.F_email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.f_mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.f_fax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F_email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f_mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f_fax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Address, Me.F_Phone, Me.F_email, Me.f_mobile, Me.f_fax})
        Me.Detail1.Height = 1.0625!
        Me.Detail1.Name = "Detail1"
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.1968504!
        Me.Address.Left = 0.004330709!
        Me.Address.Name = "Address"
        Me.Address.Style = "vertical-align: top"
        Me.Address.Text = "Address"
        Me.Address.Top = 0!
        Me.Address.Width = 2.362205!
        '
        'F_Phone
        '
        Me.F_Phone.CanShrink = True
        Me.F_Phone.Height = 0.1968504!
        Me.F_Phone.Left = 0.004331291!
        Me.F_Phone.Name = "F_Phone"
        Me.F_Phone.Style = "font-size: 9.75pt; text-align: left"
        Me.F_Phone.Text = "Phone"
        Me.F_Phone.Top = 0.2007874!
        Me.F_Phone.Width = 2.362205!
        '
        'F_email
        '
        Me.F_email.CanShrink = True
        Me.F_email.Height = 0.1968504!
        Me.F_email.Left = 0.004331291!
        Me.F_email.Name = "F_email"
        Me.F_email.Style = "text-align: left"
        Me.F_email.Text = "email"
        Me.F_email.Top = 0.6023622!
        Me.F_email.Width = 2.362205!
        '
        'f_mobile
        '
        Me.f_mobile.CanShrink = True
        Me.f_mobile.Height = 0.1968504!
        Me.f_mobile.Left = 0!
        Me.f_mobile.Name = "f_mobile"
        Me.f_mobile.Style = "text-align: left"
        Me.f_mobile.Text = "mobile"
        Me.f_mobile.Top = 0.4015748!
        Me.f_mobile.Width = 2.362205!
        '
        'f_fax
        '
        Me.f_fax.CanShrink = True
        Me.f_fax.Height = 0.1968504!
        Me.f_fax.Left = 0!
        Me.f_fax.Name = "f_fax"
        Me.f_fax.Style = "text-align: left"
        Me.f_fax.Text = "fax"
        Me.f_fax.Top = 0.8031496!
        Me.f_fax.Width = 2.362205!
        '
        'EC1_Family_Details
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.362205!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_fax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents F_Phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents F_email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents f_mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents f_fax As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
