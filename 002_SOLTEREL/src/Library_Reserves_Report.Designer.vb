Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Library_Reserves_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.

    Private WithEvents Detail1 As Detail
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Library_Reserves_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Title_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.reserved_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.reserved_for_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Status_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.copy_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sms_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.email_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.phone_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Reserved_label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reserved_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reserved_for_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Status_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.copy_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sms_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.email_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phone_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reserved_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Title_a, Me.Id, Me.reserved_a, Me.reserved_for_a, Me.Status_a, Me.copy_a, Me.sms_a, Me.email_a, Me.phone_a})
        Me.Detail1.Height = 2.114583!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.2755906!
        Me.Alpha_Label.Left = 0.07874016!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "alpha label"
        Me.Alpha_Label.Top = 1.023622!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 1.023622!
        '
        'Title_a
        '
        Me.Title_a.CanShrink = True
        Me.Title_a.Height = 0.1968504!
        Me.Title_a.Left = 1.692914!
        Me.Title_a.Name = "Title_a"
        Me.Title_a.Style = "font-size: 9.75pt"
        Me.Title_a.Text = "Title"
        Me.Title_a.Top = 0!
        Me.Title_a.Width = 3.464567!
        '
        'Id
        '
        Me.Id.CanShrink = True
        Me.Id.Height = 0.1968504!
        Me.Id.Left = 0!
        Me.Id.Name = "Id"
        Me.Id.Style = "font-size: 9.75pt"
        Me.Id.Text = Nothing
        Me.Id.Top = 0!
        Me.Id.Width = 0.6692914!
        '
        'reserved_a
        '
        Me.reserved_a.CanShrink = True
        Me.reserved_a.Height = 0.1968504!
        Me.reserved_a.Left = 5.275591!
        Me.reserved_a.Name = "reserved_a"
        Me.reserved_a.Style = "font-size: 9.75pt"
        Me.reserved_a.Text = Nothing
        Me.reserved_a.Top = 0!
        Me.reserved_a.Width = 1.338583!
        '
        'reserved_for_a
        '
        Me.reserved_for_a.CanShrink = True
        Me.reserved_for_a.Height = 0.1968504!
        Me.reserved_for_a.Left = 6.688977!
        Me.reserved_for_a.Name = "reserved_for_a"
        Me.reserved_for_a.Style = "font-size: 9.75pt"
        Me.reserved_for_a.Text = Nothing
        Me.reserved_for_a.Top = 0!
        Me.reserved_for_a.Width = 1.61811!
        '
        'Status_a
        '
        Me.Status_a.CanShrink = True
        Me.Status_a.Height = 0.1968504!
        Me.Status_a.Left = 0.7086615!
        Me.Status_a.Name = "Status_a"
        Me.Status_a.Style = "font-size: 9.75pt"
        Me.Status_a.Text = Nothing
        Me.Status_a.Top = 0!
        Me.Status_a.Width = 0.6692913!
        '
        'copy_a
        '
        Me.copy_a.CanShrink = True
        Me.copy_a.Height = 0.1968504!
        Me.copy_a.Left = 1.417323!
        Me.copy_a.Name = "copy_a"
        Me.copy_a.Style = "font-size: 9.75pt"
        Me.copy_a.Text = Nothing
        Me.copy_a.Top = 0!
        Me.copy_a.Width = 0.2362204!
        '
        'sms_a
        '
        Me.sms_a.CanShrink = True
        Me.sms_a.Height = 0.1968504!
        Me.sms_a.Left = 8.382678!
        Me.sms_a.Name = "sms_a"
        Me.sms_a.Style = "font-size: 9.75pt"
        Me.sms_a.Text = Nothing
        Me.sms_a.Top = 0!
        Me.sms_a.Width = 0.9086607!
        '
        'email_a
        '
        Me.email_a.CanShrink = True
        Me.email_a.Height = 0.1968504!
        Me.email_a.Left = 9.330709!
        Me.email_a.Name = "email_a"
        Me.email_a.Style = "font-size: 9.75pt"
        Me.email_a.Text = Nothing
        Me.email_a.Top = 0!
        Me.email_a.Width = 0.9086604!
        '
        'phone_a
        '
        Me.phone_a.CanShrink = True
        Me.phone_a.Height = 0.1968504!
        Me.phone_a.Left = 10.27874!
        Me.phone_a.Name = "phone_a"
        Me.phone_a.Style = "font-size: 9.75pt"
        Me.phone_a.Text = Nothing
        Me.phone_a.Top = 0!
        Me.phone_a.Width = 0.9086604!
        '
        'Reserved_label
        '
        Me.Reserved_label.Height = 0.1968504!
        Me.Reserved_label.HyperLink = Nothing
        Me.Reserved_label.Left = 5.275591!
        Me.Reserved_label.Name = "Reserved_label"
        Me.Reserved_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Reserved_label.Text = "Reserved"
        Me.Reserved_label.Top = 0.1968504!
        Me.Reserved_label.Width = 0.8661418!
        '
        'Label3
        '
        Me.Label3.Height = 0.1968504!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.692914!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label3.Text = "Title"
        Me.Label3.Top = 0.1968504!
        Me.Label3.Width = 0.8661417!
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label1.Text = "ID:"
        Me.Label1.Top = 0.1968504!
        Me.Label1.Width = 0.2362203!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 1.541666!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 9.48819!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Library Assets Reserved"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 9.48819!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 9.6063!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.5511811!
        Me.Header_line.Width = 11.22047!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 11.22047!
        Me.Header_line.Y1 = 0.5511811!
        Me.Header_line.Y2 = 0.5511811!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label3, Me.Reserved_label, Me.Label5, Me.Label6, Me.Label7, Me.Line1, Me.Label4, Me.Label8, Me.Label2, Me.Label9})
        Me.PageHeader1.Height = 0.5520834!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label5
        '
        Me.Label5.Height = 0.1968504!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 9.330709!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label5.Text = "Email"
        Me.Label5.Top = 0.1968504!
        Me.Label5.Width = 0.5905513!
        '
        'Label6
        '
        Me.Label6.Height = 0.1968504!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 6.688977!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label6.Text = "Reserved For"
        Me.Label6.Top = 0.1968504!
        Me.Label6.Width = 0.9488194!
        '
        'Label7
        '
        Me.Label7.Height = 0.1968504!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 8.382678!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label7.Text = "SMS"
        Me.Label7.Top = 0.1968504!
        Me.Label7.Width = 0.3968507!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.4330709!
        Me.Line1.Width = 11.22047!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 11.22047!
        Me.Line1.Y1 = 0.4330709!
        Me.Line1.Y2 = 0.4330709!
        '
        'Label4
        '
        Me.Label4.Height = 0.1968504!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.7086615!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label4.Text = "Status"
        Me.Label4.Top = 0.1968504!
        Me.Label4.Width = 0.6692914!
        '
        'Label8
        '
        Me.Label8.Height = 0.1968504!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.417323!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label8.Text = "(X)"
        Me.Label8.Top = 0.1968504!
        Me.Label8.Width = 0.2362205!
        '
        'Label2
        '
        Me.Label2.Height = 0.1968504!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 10.27874!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label2.Text = "Phone"
        Me.Label2.Top = 0.1968504!
        Me.Label2.Width = 0.5905513!
        '
        'Label9
        '
        Me.Label9.Height = 0.1968504!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 1.417323!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Label9.Text = "(X) = If a copy of the asset is 'On Shelf', 'Y'=Yes 'N'=No"
        Me.Label9.Top = 0!
        Me.Label9.Width = 3.740158!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.59375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 10.59055!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937008!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 11.22047!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 11.22047!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 11.22047!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 11.22047!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125985!
        Me.Footer_vision.Width = 10.55118!
        '
        'Library_Reserves_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.22047!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reserved_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reserved_for_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Status_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.copy_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sms_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.email_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.phone_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reserved_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader1 As ReportHeader
    Private WithEvents Title As TextBox
    Private WithEvents Report_Name As TextBox
    Private WithEvents Header_line As Line
    Private WithEvents Logo As Picture
    Private WithEvents ReportFooter1 As ReportFooter
    Private WithEvents PageHeader1 As PageHeader
    Private WithEvents PageFooter1 As PageFooter
    Private WithEvents Page_Number As Label
    Private WithEvents thin_line As Line
    Private WithEvents thick_line As Line
    Private WithEvents Footer_vision As TextBox
    Private WithEvents Alpha_Label As TextBox
    Private WithEvents Title_a As TextBox
    Private WithEvents Id As TextBox
    Private WithEvents Reserved_label As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label1 As Label
    Private WithEvents reserved_a As TextBox
    Private WithEvents Line1 As Line
    Private WithEvents Label5 As Label
    Private WithEvents reserved_for_a As TextBox
    Private WithEvents Label6 As Label
    Private WithEvents Label7 As Label
    Private WithEvents Status_a As TextBox
    Private WithEvents copy_a As TextBox
    Private WithEvents Label4 As Label
    Private WithEvents Label8 As Label
    Private WithEvents sms_a As TextBox
    Private WithEvents email_a As TextBox
    Private WithEvents phone_a As TextBox
    Private WithEvents Label2 As Label
    Private WithEvents Label9 As Label
End Class
