<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Team_Request_Report_By_Team_Sub_Sub
  Inherits GrapeCity.ActiveReports.SectionReport

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    MyBase.Dispose(disposing)
  End Sub

  'NOTE: The following procedure is required by the ActiveReports Designer
  'It can be modified using the ActiveReports Designer.
  'Do not modify it using the code editor.
  Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
  Private WithEvents Date_In As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Requested_By As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Email As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private WithEvents Notes As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private WithEvents Notes_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
  Private WithEvents SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
  Private WithEvents Family_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Team_Request_Report_By_Team_Sub_Sub))
    Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.Date_In = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Requested_By = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Notes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Notes_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
    Me.Family_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    CType(Me.Date_In, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Requested_By, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Email, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Notes, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Notes_label, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Family_Name, System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit
    '
    'Detail1
    '
    Me.Detail1.CanShrink = True
    Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Date_In, Me.Label1, Me.Label2, Me.Requested_By, Me.Label3, Me.Label4, Me.Email, Me.Notes, Me.Line1, Me.Notes_label, Me.SubReport1, Me.Family_Name})
    Me.Detail1.Height = 1.479167!
    Me.Detail1.Name = "Detail1"
    '
    'Date_In
    '
    Me.Date_In.Height = 0.1771654!
    Me.Date_In.HyperLink = Nothing
    Me.Date_In.Left = 0.4374016!
    Me.Date_In.Name = "Date_In"
    Me.Date_In.Style = ""
    Me.Date_In.Text = "XX/XX/XXXX"
    Me.Date_In.Top = 0!
    Me.Date_In.Width = 0.8751969!
    '
    'Label1
    '
    Me.Label1.Height = 0.1771654!
    Me.Label1.HyperLink = Nothing
    Me.Label1.Left = 0!
    Me.Label1.Name = "Label1"
    Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
    Me.Label1.Text = "Date:"
    Me.Label1.Top = 0!
    Me.Label1.Width = 0.4169291!
    '
    'Label2
    '
    Me.Label2.Height = 0.1771654!
    Me.Label2.HyperLink = Nothing
    Me.Label2.Left = 1.377953!
    Me.Label2.Name = "Label2"
    Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
    Me.Label2.Text = "Family to visit:"
    Me.Label2.Top = 0!
    Me.Label2.Width = 1.024015!
    '
    'Requested_By
    '
    Me.Requested_By.CanShrink = True
    Me.Requested_By.Height = 0.1771654!
    Me.Requested_By.Left = 1.032284!
    Me.Requested_By.Name = "Requested_By"
    Me.Requested_By.Text = "Requested_By"
    Me.Requested_By.Top = 0.1874016!
    Me.Requested_By.Width = 2.614961!
    '
    'Label3
    '
    Me.Label3.Height = 0.1771654!
    Me.Label3.HyperLink = Nothing
    Me.Label3.Left = 0!
    Me.Label3.Name = "Label3"
    Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
    Me.Label3.Text = "Requested By:"
    Me.Label3.Top = 0.1877953!
    Me.Label3.Width = 1.010236!
    '
    'Label4
    '
    Me.Label4.Height = 0.1771654!
    Me.Label4.HyperLink = Nothing
    Me.Label4.Left = 3.712599!
    Me.Label4.Name = "Label4"
    Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
    Me.Label4.Text = "Email Sent:"
    Me.Label4.Top = 0.1877953!
    Me.Label4.Width = 0.8019689!
    '
    'Email
    '
    Me.Email.CanShrink = True
    Me.Email.Height = 0.1771653!
    Me.Email.Left = 4.536614!
    Me.Email.Name = "Email"
    Me.Email.Text = "Email"
    Me.Email.Top = 0.188189!
    Me.Email.Width = 0.5464568!
    '
    'Notes
    '
    Me.Notes.CanShrink = True
    Me.Notes.Height = 0.1771653!
    Me.Notes.Left = 0!
    Me.Notes.Name = "Notes"
    Me.Notes.Text = "Notes"
    Me.Notes.Top = 0.5629922!
    Me.Notes.Width = 5.083071!
    '
    'Line1
    '
    Me.Line1.Height = 5.960464E-08!
    Me.Line1.Left = 0!
    Me.Line1.LineWeight = 1!
    Me.Line1.Name = "Line1"
    Me.Line1.Top = 0.9448819!
    Me.Line1.Width = 5.125985!
    Me.Line1.X1 = 0!
    Me.Line1.X2 = 5.125985!
    Me.Line1.Y1 = 0.944882!
    Me.Line1.Y2 = 0.9448819!
    '
    'Notes_label
    '
    Me.Notes_label.CanShrink = True
    Me.Notes_label.Height = 0.1771653!
    Me.Notes_label.Left = 0!
    Me.Notes_label.Name = "Notes_label"
    Me.Notes_label.Style = "font-size: 9.75pt; font-weight: bold"
    Me.Notes_label.Text = "Pre Visit Notes..."
    Me.Notes_label.Top = 0.3748032!
    Me.Notes_label.Width = 1.166929!
    '
    'SubReport1
    '
    Me.SubReport1.CloseBorder = False
    Me.SubReport1.Height = 0.1666667!
    Me.SubReport1.Left = 0!
    Me.SubReport1.Name = "SubReport1"
    Me.SubReport1.Report = Nothing
    Me.SubReport1.ReportName = "SubReport1"
    Me.SubReport1.Top = 0.7480316!
    Me.SubReport1.Visible = false
    Me.SubReport1.Width = 5.083071!
    '
    'Family_Name
    '
    Me.Family_Name.CanShrink = True
    Me.Family_Name.Height = 0.1771654!
    Me.Family_Name.Left = 2.440945!
    Me.Family_Name.Name = "Family_Name"
    Me.Family_Name.Text = "Family_Name"
    Me.Family_Name.Top = 0!
    Me.Family_Name.Width = 2.642126!
    '
    'Team_Request_Report_By_Team_Sub_Sub
    '
    Me.MasterReport = false
    Me.PageSettings.PaperHeight = 11!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 5.114583!
    Me.Sections.Add(Me.Detail1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma"& _ 
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: itali"& _ 
            "c", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
    CType(Me.Date_In, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Requested_By, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Email, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Notes, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Notes_label, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Family_Name, System.ComponentModel.ISupportInitialize).EndInit
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit

  End Sub
End Class
