<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ChildSafe_Build_family_details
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChildSafe_Build_family_details))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.F_Phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.F_email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.f_mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.f_fax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F_email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f_mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f_fax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.F_Phone, Me.F_email, Me.f_mobile, Me.f_fax})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'F_Phone
        '
        Me.F_Phone.CanShrink = True
        Me.F_Phone.Height = 0.1968504!
        Me.F_Phone.Left = 0!
        Me.F_Phone.Name = "F_Phone"
        Me.F_Phone.Style = "font-size: 12pt; text-align: right"
        Me.F_Phone.Text = "Phone"
        Me.F_Phone.Top = 0!
        Me.F_Phone.Width = 2.48386!
        '
        'F_email
        '
        Me.F_email.CanShrink = True
        Me.F_email.Height = 0.1968504!
        Me.F_email.Left = 0!
        Me.F_email.Name = "F_email"
        Me.F_email.Style = "text-align: right"
        Me.F_email.Text = "email"
        Me.F_email.Top = 0.2070866!
        Me.F_email.Width = 2.48386!
        '
        'f_mobile
        '
        Me.f_mobile.CanShrink = True
        Me.f_mobile.Height = 0.1968504!
        Me.f_mobile.Left = 0!
        Me.f_mobile.Name = "f_mobile"
        Me.f_mobile.Style = "text-align: right"
        Me.f_mobile.Text = "mobile"
        Me.f_mobile.Top = 0.4141732!
        Me.f_mobile.Width = 2.48386!
        '
        'f_fax
        '
        Me.f_fax.CanShrink = True
        Me.f_fax.Height = 0.1968504!
        Me.f_fax.Left = 0!
        Me.f_fax.Name = "f_fax"
        Me.f_fax.Style = "text-align: right"
        Me.f_fax.Text = "fax"
        Me.f_fax.Top = 0.6212599!
        Me.f_fax.Width = 2.48386!
        '
        'Directory_family_details
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.5!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: no" &
            "rmal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_fax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents F_Phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents F_email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents f_mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents f_fax As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
