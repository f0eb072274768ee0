<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Roll_Last_Attendance_Details_Report
     Inherits GrapeCity.ActiveReports.SectionReport

    'Report overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Roll_Last_Attendance_Details_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Children_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.roll_date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.attend = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.weeks_Absence = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Mobile_Out = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Home_Out = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Email_out = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Mobile_Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Home_Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Email_Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Date_Range = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Divider_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.roll_date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.attend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.weeks_Absence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mobile_Out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Home_Out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email_out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mobile_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Home_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_Range, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Adult_name, Me.Children_name, Me.Alpha_Label, Me.roll_date, Me.attend, Me.weeks_Absence, Me.Mobile_Out, Me.Home_Out, Me.Email_out, Me.Divider_line})
        Me.Detail1.Height = 0.2421755!
        Me.Detail1.Name = "Detail1"
        '
        'surname
        '
        Me.surname.Height = 0.1968504!
        Me.surname.Left = 0.0!
        Me.surname.Name = "surname"
        Me.surname.Text = "Surname"
        Me.surname.Top = 0.003937008!
        Me.surname.Width = 1.653543!
        '
        'Adult_name
        '
        Me.Adult_name.CanShrink = True
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 1.692914!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0.003937008!
        Me.Adult_name.Width = 1.53189!
        '
        'Children_name
        '
        Me.Children_name.CanShrink = True
        Me.Children_name.Height = 0.1968504!
        Me.Children_name.Left = 0.07795276!
        Me.Children_name.Name = "Children_name"
        Me.Children_name.Text = "Children"
        Me.Children_name.Top = 1.201575!
        Me.Children_name.Width = 4.837402!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.003937008!
        Me.Alpha_Label.Left = 0.0!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = Nothing
        Me.Alpha_Label.Top = 0.0!
        Me.Alpha_Label.Width = 7.283465!
        '
        'roll_date
        '
        Me.roll_date.CanShrink = True
        Me.roll_date.Height = 0.1968504!
        Me.roll_date.Left = 4.015749!
        Me.roll_date.Name = "roll_date"
        Me.roll_date.Text = "Date"
        Me.roll_date.Top = 0.0!
        Me.roll_date.Width = 0.7874014!
        '
        'attend
        '
        Me.attend.CanShrink = True
        Me.attend.Height = 0.1968504!
        Me.attend.Left = 4.84252!
        Me.attend.Name = "attend"
        Me.attend.Text = "Attendance"
        Me.attend.Top = 0.003937008!
        Me.attend.Width = 1.850394!
        '
        'weeks_Absence
        '
        Me.weeks_Absence.CanShrink = True
        Me.weeks_Absence.Height = 0.1968504!
        Me.weeks_Absence.Left = 3.267717!
        Me.weeks_Absence.Name = "weeks_Absence"
        Me.weeks_Absence.Style = "text-align: center"
        Me.weeks_Absence.Text = Nothing
        Me.weeks_Absence.Top = 0.0!
        Me.weeks_Absence.Width = 0.590552!
        '
        'Mobile_Out
        '
        Me.Mobile_Out.CanShrink = True
        Me.Mobile_Out.Height = 0.1968504!
        Me.Mobile_Out.Left = 6.732284!
        Me.Mobile_Out.Name = "Mobile_Out"
        Me.Mobile_Out.Text = Nothing
        Me.Mobile_Out.Top = 0.0!
        Me.Mobile_Out.Width = 1.062992!
        '
        'Home_Out
        '
        Me.Home_Out.CanShrink = True
        Me.Home_Out.Height = 0.1968504!
        Me.Home_Out.Left = 7.834646!
        Me.Home_Out.Name = "Home_Out"
        Me.Home_Out.Text = Nothing
        Me.Home_Out.Top = 0.0!
        Me.Home_Out.Width = 1.062992!
        '
        'Email_out
        '
        Me.Email_out.CanShrink = True
        Me.Email_out.Height = 0.1968504!
        Me.Email_out.Left = 8.937009!
        Me.Email_out.Name = "Email_out"
        Me.Email_out.Text = Nothing
        Me.Email_out.Top = 0.003937008!
        Me.Email_out.Width = 2.283464!
        '
        'Mobile_Label
        '
        Me.Mobile_Label.Height = 0.1968504!
        Me.Mobile_Label.HyperLink = Nothing
        Me.Mobile_Label.Left = 6.732284!
        Me.Mobile_Label.Name = "Mobile_Label"
        Me.Mobile_Label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Mobile_Label.Text = "Mobile"
        Me.Mobile_Label.Top = 0.1574803!
        Me.Mobile_Label.Width = 0.6562992!
        '
        'Home_Label
        '
        Me.Home_Label.Height = 0.1968504!
        Me.Home_Label.HyperLink = Nothing
        Me.Home_Label.Left = 7.834646!
        Me.Home_Label.Name = "Home_Label"
        Me.Home_Label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Home_Label.Text = "Home"
        Me.Home_Label.Top = 0.1574803!
        Me.Home_Label.Width = 0.4988189!
        '
        'Email_Label
        '
        Me.Email_Label.Height = 0.1968504!
        Me.Email_Label.HyperLink = Nothing
        Me.Email_Label.Left = 8.937009!
        Me.Email_Label.Name = "Email_Label"
        Me.Email_Label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Email_Label.Text = "Email"
        Me.Email_Label.Top = 0.1574803!
        Me.Email_Label.Width = 0.4952756!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 0.6979167!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0.0!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 8.110237!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Roll Last Attendance Report"
        Me.Report_Name.Top = 0.0!
        Me.Report_Name.Width = 8.110237!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 9.56693!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0.0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0.0!
        Me.Header_line.Left = 0.0!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.5511811!
        Me.Header_line.Width = 11.22047!
        Me.Header_line.X1 = 0.0!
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label2, Me.Label3, Me.Date_Range, Me.Mobile_Label, Me.Home_Label, Me.Email_Label, Me.Line1, Me.Label1})
        Me.PageHeader1.Height = 0.40625!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label2
        '
        Me.Label2.Height = 0.1968504!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.84252!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label2.Text = "Attendance"
        Me.Label2.Top = 0.1574803!
        Me.Label2.Width = 0.8661417!
        '
        'Label3
        '
        Me.Label3.Height = 0.3543307!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 3.267717!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label3.Text = "Weeks" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Absence"
        Me.Label3.Top = 0.0!
        Me.Label3.Width = 0.748032!
        '
        'Date_Range
        '
        Me.Date_Range.Height = 0.1811024!
        Me.Date_Range.HyperLink = Nothing
        Me.Date_Range.Left = 0.005118111!
        Me.Date_Range.Name = "Date_Range"
        Me.Date_Range.Style = ""
        Me.Date_Range.Text = "Date Range"
        Me.Date_Range.Top = 0.1181102!
        Me.Date_Range.Width = 3.144488!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.3240158!
        Me.Line1.Width = 11.22047!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 11.22047!
        Me.Line1.Y1 = 0.3240158!
        Me.Line1.Y2 = 0.3240158!
        '
        'Label1
        '
        Me.Label1.Height = 0.3543307!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.976378!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label1.Text = "Attendance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Date"
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 0.8267717!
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
        Me.Page_Number.Left = 10.56654!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937008!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0.0!
        Me.thin_line.Left = 0.0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.0!
        Me.thin_line.Width = 11.22047!
        Me.thin_line.X1 = 0.0!
        Me.thin_line.X2 = 11.22047!
        Me.thin_line.Y1 = 0.0!
        Me.thin_line.Y2 = 0.0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0.0!
        Me.thick_line.Left = 0.0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 11.22047!
        Me.thick_line.X1 = 0.0!
        Me.thick_line.X2 = 11.22047!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0.0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125985!
        Me.Footer_vision.Width = 10.51181!
        '
        'Divider_line
        '
        Me.Divider_line.Height = 0.0!
        Me.Divider_line.Left = 0.0!
        Me.Divider_line.LineWeight = 1.0!
        Me.Divider_line.Name = "Divider_line"
        Me.Divider_line.Top = 0.0!
        Me.Divider_line.Visible = False
        Me.Divider_line.Width = 11.22047!
        Me.Divider_line.X1 = 0.0!
        Me.Divider_line.X2 = 11.22047!
        Me.Divider_line.Y1 = 0.0!
        Me.Divider_line.Y2 = 0.0!
        '
        'Roll_Last_Attendance_Details_Report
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" &
            "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Head" &
            "ing2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.roll_date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.attend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.weeks_Absence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mobile_Out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Home_Out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email_out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mobile_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Home_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_Range, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Children_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Logo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Page_Number As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents thin_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents thick_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Footer_vision As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents roll_date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents attend As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Date_Range As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents weeks_Absence As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Mobile_Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Mobile_Out As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Home_Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Home_Out As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Email_Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Email_out As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Divider_line As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
