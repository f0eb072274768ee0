<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Portrait_details4
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Portrait_details4))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.children_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.F_Phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.F_email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.f_mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.f_fax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.children_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.children_Name, Me.surname, Me.Adult_name, Me.Address, Me.F_Phone, Me.F_email, Me.f_mobile, Me.f_fax})
        Me.Detail1.Height = 3.4375!
        Me.Detail1.Name = "Detail1"
        '
        'children_Name
        '
        Me.children_Name.CanShrink = True
        Me.children_Name.Height = 0.1968504!
        Me.children_Name.Left = 0.4996063!
        Me.children_Name.Name = "children_Name"
        Me.children_Name.Style = "vertical-align: top; ddo-font-vertical: none"
        Me.children_Name.Text = "Children Name"
        Me.children_Name.Top = 0.4744095!
        Me.children_Name.Width = 3.02126!
        '
        'surname
        '
        Me.surname.Height = 0.2594488!
        Me.surname.Left = 0.0!
        Me.surname.Name = "surname"
        Me.surname.Style = "font-size: 14.25pt"
        Me.surname.Text = "Surname"
        Me.surname.Top = 0.0!
        Me.surname.Width = 2.202363!
        '
        'Adult_name
        '
        Me.Adult_name.CanShrink = True
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 0.4996047!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Style = "font-size: 12pt; vertical-align: top"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0.2685041!
        Me.Adult_name.Width = 3.021261!
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.218504!
        Me.Address.Left = 0.4996063!
        Me.Address.Name = "Address"
        Me.Address.Style = "vertical-align: top"
        Me.Address.Text = "Address"
        Me.Address.Top = 0.6877953!
        Me.Address.Width = 3.02126!
        '
        'F_Phone
        '
        Me.F_Phone.CanShrink = True
        Me.F_Phone.Height = 0.1968504!
        Me.F_Phone.Left = 0.4996063!
        Me.F_Phone.Name = "F_Phone"
        Me.F_Phone.Style = "font-size: 9.75pt; text-align: left"
        Me.F_Phone.Text = "Phone"
        Me.F_Phone.Top = 0.9165355!
        Me.F_Phone.Width = 3.02126!
        '
        'F_email
        '
        Me.F_email.CanShrink = True
        Me.F_email.Height = 0.1968504!
        Me.F_email.Left = 0.4996063!
        Me.F_email.Name = "F_email"
        Me.F_email.Style = "text-align: left"
        Me.F_email.Text = "email"
        Me.F_email.Top = 1.33189!
        Me.F_email.Width = 3.02126!
        '
        'f_mobile
        '
        Me.f_mobile.CanShrink = True
        Me.f_mobile.Height = 0.1968504!
        Me.f_mobile.Left = 0.4996063!
        Me.f_mobile.Name = "f_mobile"
        Me.f_mobile.Style = "text-align: left"
        Me.f_mobile.Text = "mobile"
        Me.f_mobile.Top = 1.123622!
        Me.f_mobile.Width = 3.02126!
        '
        'f_fax
        '
        Me.f_fax.CanShrink = True
        Me.f_fax.Height = 0.1968504!
        Me.f_fax.Left = 0.4996063!
        Me.f_fax.Name = "f_fax"
        Me.f_fax.Style = "text-align: left"
        Me.f_fax.Text = "fax"
        Me.f_fax.Top = 1.539764!
        Me.f_fax.Width = 3.02126!
        '
        'Portrait_details4
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.children_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_fax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents F_Phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents F_email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents f_mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents f_fax As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents children_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
