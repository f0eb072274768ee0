<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roll_Total_Records
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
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
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents output1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents divider1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider2 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider3 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider4 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider5 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider6 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider7 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider8 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider9 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider10 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider11 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider12 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Legend1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents L_Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents L_Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents CrossSectionLine1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents L_Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents divider13 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents output2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Date_Range As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents legend2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents legend3 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As New System.Resources.ResourceManager(GetType(Roll_Total_Records))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Children_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.output1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Legend1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Date_Range = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.divider1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider3 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider4 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider5 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider6 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider7 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider8 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider9 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider10 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider11 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider12 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.L_Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.L_Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.L_Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.divider13 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.legend2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.legend3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Legend1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_Range, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L_Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.legend2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.legend3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Adult_name, Me.Children_name, Me.Alpha_Label, Me.output1, Me.output2, Me.output3, Me.output4, Me.output5, Me.output6, Me.output7, Me.output8, Me.output9, Me.output10, Me.output11, Me.output12, Me.output13})
        Me.Detail1.Height = 0.2319391!
        Me.Detail1.Name = "Detail1"
        '
        'surname
        '
        Me.surname.Height = 0.1968504!
        Me.surname.Left = 0!
        Me.surname.Name = "surname"
        Me.surname.Text = "Surname"
        Me.surname.Top = 0.003937008!
        Me.surname.Width = 1.377953!
        '
        'Adult_name
        '
        Me.Adult_name.CanShrink = True
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 1.377953!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0!
        Me.Adult_name.Width = 1.259843!
        '
        'Children_name
        '
        Me.Children_name.CanShrink = True
        Me.Children_name.Height = 0.1968504!
        Me.Children_name.Left = 0.005118117!
        Me.Children_name.Name = "Children_name"
        Me.Children_name.Text = "Children"
        Me.Children_name.Top = 0.6913387!
        Me.Children_name.Width = 4.837402!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.003937008!
        Me.Alpha_Label.Left = 0!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = Nothing
        Me.Alpha_Label.Top = 0!
        Me.Alpha_Label.Width = 7.283465!
        '
        'output1
        '
        Me.output1.Height = 0.1929134!
        Me.output1.HyperLink = Nothing
        Me.output1.Left = 2.683071!
        Me.output1.Name = "output1"
        Me.output1.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output1.Text = ""
        Me.output1.Top = 0.007874017!
        Me.output1.Width = 0.3149607!
        '
        'output2
        '
        Me.output2.Height = 0.1929134!
        Me.output2.HyperLink = Nothing
        Me.output2.Left = 3.076772!
        Me.output2.Name = "output2"
        Me.output2.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output2.Text = ""
        Me.output2.Top = 0.007874012!
        Me.output2.Width = 0.3149607!
        '
        'output3
        '
        Me.output3.Height = 0.1929134!
        Me.output3.HyperLink = Nothing
        Me.output3.Left = 3.470473!
        Me.output3.Name = "output3"
        Me.output3.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output3.Text = ""
        Me.output3.Top = 0.007874017!
        Me.output3.Width = 0.3149607!
        '
        'output4
        '
        Me.output4.Height = 0.1929134!
        Me.output4.HyperLink = Nothing
        Me.output4.Left = 3.867717!
        Me.output4.Name = "output4"
        Me.output4.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output4.Text = ""
        Me.output4.Top = 0.007874017!
        Me.output4.Width = 0.3149607!
        '
        'output5
        '
        Me.output5.Height = 0.1929134!
        Me.output5.HyperLink = Nothing
        Me.output5.Left = 4.252756!
        Me.output5.Name = "output5"
        Me.output5.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output5.Text = ""
        Me.output5.Top = 0.007874019!
        Me.output5.Width = 0.3149607!
        '
        'output6
        '
        Me.output6.Height = 0.1929134!
        Me.output6.HyperLink = Nothing
        Me.output6.Left = 4.651575!
        Me.output6.Name = "output6"
        Me.output6.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output6.Text = ""
        Me.output6.Top = 0.007874012!
        Me.output6.Width = 0.3149607!
        '
        'output7
        '
        Me.output7.Height = 0.1929134!
        Me.output7.HyperLink = Nothing
        Me.output7.Left = 5.044488!
        Me.output7.Name = "output7"
        Me.output7.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output7.Text = ""
        Me.output7.Top = 0.007874012!
        Me.output7.Width = 0.3149607!
        '
        'output8
        '
        Me.output8.Height = 0.1929134!
        Me.output8.HyperLink = Nothing
        Me.output8.Left = 5.440552!
        Me.output8.Name = "output8"
        Me.output8.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output8.Text = ""
        Me.output8.Top = 0.007874017!
        Me.output8.Width = 0.3149607!
        '
        'output9
        '
        Me.output9.Height = 0.1929134!
        Me.output9.HyperLink = Nothing
        Me.output9.Left = 5.825984!
        Me.output9.Name = "output9"
        Me.output9.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output9.Text = ""
        Me.output9.Top = 0.007874012!
        Me.output9.Width = 0.3149607!
        '
        'output10
        '
        Me.output10.Height = 0.1929134!
        Me.output10.HyperLink = Nothing
        Me.output10.Left = 6.226378!
        Me.output10.Name = "output10"
        Me.output10.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output10.Text = ""
        Me.output10.Top = 0.007874012!
        Me.output10.Width = 0.3149607!
        '
        'output11
        '
        Me.output11.Height = 0.1929134!
        Me.output11.HyperLink = Nothing
        Me.output11.Left = 6.620079!
        Me.output11.Name = "output11"
        Me.output11.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output11.Text = ""
        Me.output11.Top = 0.007874012!
        Me.output11.Width = 0.3149607!
        '
        'output12
        '
        Me.output12.Height = 0.1929134!
        Me.output12.HyperLink = Nothing
        Me.output12.Left = 7.023229!
        Me.output12.Name = "output12"
        Me.output12.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output12.Text = ""
        Me.output12.Top = 0.007874012!
        Me.output12.Width = 0.3149607!
        '
        'output13
        '
        Me.output13.Height = 0.1929134!
        Me.output13.HyperLink = Nothing
        Me.output13.Left = 7.401575!
        Me.output13.Name = "output13"
        Me.output13.Style = "font-family: Courier New; font-size: 9pt; font-weight: normal; text-align: center; ddo-font-vertical: none"
        Me.output13.Text = ""
        Me.output13.Top = 0.007874017!
        Me.output13.Width = 0.3149607!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Label4, Me.Legend1, Me.Line2, Me.Line3, Me.Date_Range, Me.Label1, Me.legend2, Me.Label2, Me.legend3})
        Me.ReportHeader1.Height = 1.125!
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
        Me.Title.Width = 6.102363!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Total Attendance / Absence Report"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 6.102363!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.181103!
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
        Me.Header_line.Width = 7.755906!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 7.755906!
        Me.Header_line.Y1 = 0.5511811!
        Me.Header_line.Y2 = 0.5511811!
        '
        'Label4
        '
        Me.Label4.Height = 0.1968504!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.362205!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label4.Text = "Attendance:"
        Me.Label4.Top = 0.8267717!
        Me.Label4.Visible = False
        Me.Label4.Width = 0.8661419!
        '
        'Legend1
        '
        Me.Legend1.CanShrink = True
        Me.Legend1.Height = 0.1968504!
        Me.Legend1.Left = 3.267717!
        Me.Legend1.Name = "Legend1"
        Me.Legend1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Legend1.Text = Nothing
        Me.Legend1.Top = 0.8267717!
        Me.Legend1.Visible = False
        Me.Legend1.Width = 2.047244!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.01968504!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.062992!
        Me.Line2.Width = 7.736221!
        Me.Line2.X1 = 0.01968504!
        Me.Line2.X2 = 7.755906!
        Me.Line2.Y1 = 1.062992!
        Me.Line2.Y2 = 1.062992!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.01968504!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.7874016!
        Me.Line3.Width = 7.736221!
        Me.Line3.X1 = 0.01968504!
        Me.Line3.X2 = 7.755906!
        Me.Line3.Y1 = 0.7874016!
        Me.Line3.Y2 = 0.7874016!
        '
        'Date_Range
        '
        Me.Date_Range.Height = 0.1811024!
        Me.Date_Range.HyperLink = Nothing
        Me.Date_Range.Left = 0.03937008!
        Me.Date_Range.Name = "Date_Range"
        Me.Date_Range.Style = ""
        Me.Date_Range.Text = "Date Range"
        Me.Date_Range.Top = 0.5905512!
        Me.Date_Range.Width = 7.716536!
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox4, Me.divider1, Me.divider2, Me.divider3, Me.divider4, Me.divider5, Me.divider6, Me.divider7, Me.divider8, Me.divider9, Me.divider10, Me.divider11, Me.divider12, Me.Line1, Me.L_Label2, Me.L_Label3, Me.L_Label4, Me.L_Label5, Me.L_Label6, Me.L_Label7, Me.L_Label8, Me.L_Label9, Me.L_Label10, Me.L_Label11, Me.L_Label12, Me.L_Label1, Me.CrossSectionLine1, Me.L_Label13, Me.divider13})
        Me.PageHeader1.Height = 0.3380633!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'TextBox4
        '
        Me.TextBox4.CanShrink = True
        Me.TextBox4.Height = 0.1574802!
        Me.TextBox4.Left = 0.03937008!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "font-size: 9.75pt; font-weight: bold"
        Me.TextBox4.Text = "Name"
        Me.TextBox4.Top = 0.03937008!
        Me.TextBox4.Width = 0.5118111!
        '
        'divider1
        '
        Me.divider1.Bottom = 4.656613E-10!
        Me.divider1.Left = 3.037402!
        Me.divider1.LineWeight = 1.0!
        Me.divider1.Name = "divider1"
        Me.divider1.Top = 4.656613E-10!
        Me.divider1.Visible = False
        '
        'divider2
        '
        Me.divider2.Bottom = 4.656613E-10!
        Me.divider2.Left = 3.431103!
        Me.divider2.LineWeight = 1.0!
        Me.divider2.Name = "divider2"
        Me.divider2.Top = 4.656613E-10!
        Me.divider2.Visible = False
        '
        'divider3
        '
        Me.divider3.Bottom = 4.656613E-10!
        Me.divider3.Left = 3.824803!
        Me.divider3.LineWeight = 1.0!
        Me.divider3.Name = "divider3"
        Me.divider3.Top = 4.656613E-10!
        Me.divider3.Visible = False
        '
        'divider4
        '
        Me.divider4.Bottom = 0.00139302!
        Me.divider4.Left = 4.218504!
        Me.divider4.LineWeight = 1.0!
        Me.divider4.Name = "divider4"
        Me.divider4.Top = 0!
        Me.divider4.Visible = False
        '
        'divider5
        '
        Me.divider5.Bottom = 4.656613E-10!
        Me.divider5.Left = 4.612205!
        Me.divider5.LineWeight = 1.0!
        Me.divider5.Name = "divider5"
        Me.divider5.Top = 4.656613E-10!
        Me.divider5.Visible = False
        '
        'divider6
        '
        Me.divider6.Bottom = 4.656613E-10!
        Me.divider6.Left = 5.005905!
        Me.divider6.LineWeight = 1.0!
        Me.divider6.Name = "divider6"
        Me.divider6.Top = 4.656613E-10!
        Me.divider6.Visible = False
        '
        'divider7
        '
        Me.divider7.Bottom = 0.004115999!
        Me.divider7.Left = 5.399606!
        Me.divider7.LineWeight = 1.0!
        Me.divider7.Name = "divider7"
        Me.divider7.Top = 0!
        Me.divider7.Visible = False
        '
        'divider8
        '
        Me.divider8.Bottom = 4.656613E-10!
        Me.divider8.Left = 5.793306!
        Me.divider8.LineWeight = 1.0!
        Me.divider8.Name = "divider8"
        Me.divider8.Top = 4.656613E-10!
        Me.divider8.Visible = False
        '
        'divider9
        '
        Me.divider9.Bottom = 4.656613E-10!
        Me.divider9.Left = 6.187007!
        Me.divider9.LineWeight = 1.0!
        Me.divider9.Name = "divider9"
        Me.divider9.Top = 4.656613E-10!
        Me.divider9.Visible = False
        '
        'divider10
        '
        Me.divider10.Bottom = 4.656613E-10!
        Me.divider10.Left = 6.580709!
        Me.divider10.LineWeight = 1.0!
        Me.divider10.Name = "divider10"
        Me.divider10.Top = 4.656613E-10!
        Me.divider10.Visible = False
        '
        'divider11
        '
        Me.divider11.Bottom = 4.656613E-10!
        Me.divider11.Left = 6.974409!
        Me.divider11.LineWeight = 1.0!
        Me.divider11.Name = "divider11"
        Me.divider11.Top = 4.656613E-10!
        Me.divider11.Visible = False
        '
        'divider12
        '
        Me.divider12.Bottom = 4.656613E-10!
        Me.divider12.Left = 7.36811!
        Me.divider12.LineWeight = 1.0!
        Me.divider12.Name = "divider12"
        Me.divider12.Top = 4.656613E-10!
        Me.divider12.Visible = False
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = -2.328306E-09!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2362205!
        Me.Line1.Width = 7.755906!
        Me.Line1.X1 = -2.328306E-09!
        Me.Line1.X2 = 7.755906!
        Me.Line1.Y1 = 0.2362205!
        Me.Line1.Y2 = 0.2362205!
        '
        'L_Label2
        '
        Me.L_Label2.Height = 0.1929134!
        Me.L_Label2.HyperLink = Nothing
        Me.L_Label2.Left = 3.076772!
        Me.L_Label2.Name = "L_Label2"
        Me.L_Label2.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label2.Text = "B"
        Me.L_Label2.Top = 0.003937008!
        Me.L_Label2.Visible = False
        Me.L_Label2.Width = 0.3149607!
        '
        'L_Label3
        '
        Me.L_Label3.Height = 0.1929134!
        Me.L_Label3.HyperLink = Nothing
        Me.L_Label3.Left = 3.470473!
        Me.L_Label3.Name = "L_Label3"
        Me.L_Label3.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label3.Text = "C"
        Me.L_Label3.Top = 4.656613E-10!
        Me.L_Label3.Visible = False
        Me.L_Label3.Width = 0.3149607!
        '
        'L_Label4
        '
        Me.L_Label4.Height = 0.1929134!
        Me.L_Label4.HyperLink = Nothing
        Me.L_Label4.Left = 3.867717!
        Me.L_Label4.Name = "L_Label4"
        Me.L_Label4.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label4.Text = "D"
        Me.L_Label4.Top = 0.003937008!
        Me.L_Label4.Visible = False
        Me.L_Label4.Width = 0.3149607!
        '
        'L_Label5
        '
        Me.L_Label5.Height = 0.1929134!
        Me.L_Label5.HyperLink = Nothing
        Me.L_Label5.Left = 4.252756!
        Me.L_Label5.Name = "L_Label5"
        Me.L_Label5.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label5.Text = "E"
        Me.L_Label5.Top = 4.656613E-10!
        Me.L_Label5.Visible = False
        Me.L_Label5.Width = 0.3149607!
        '
        'L_Label6
        '
        Me.L_Label6.Height = 0.1929134!
        Me.L_Label6.HyperLink = Nothing
        Me.L_Label6.Left = 4.651574!
        Me.L_Label6.Name = "L_Label6"
        Me.L_Label6.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label6.Text = "F"
        Me.L_Label6.Top = 0.003937008!
        Me.L_Label6.Visible = False
        Me.L_Label6.Width = 0.3149607!
        '
        'L_Label7
        '
        Me.L_Label7.Height = 0.1929134!
        Me.L_Label7.HyperLink = Nothing
        Me.L_Label7.Left = 5.044488!
        Me.L_Label7.Name = "L_Label7"
        Me.L_Label7.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label7.Text = "G"
        Me.L_Label7.Top = 4.656613E-10!
        Me.L_Label7.Visible = False
        Me.L_Label7.Width = 0.3149607!
        '
        'L_Label8
        '
        Me.L_Label8.Height = 0.1929134!
        Me.L_Label8.HyperLink = Nothing
        Me.L_Label8.Left = 5.440551!
        Me.L_Label8.Name = "L_Label8"
        Me.L_Label8.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label8.Text = "H"
        Me.L_Label8.Top = 0.003937008!
        Me.L_Label8.Visible = False
        Me.L_Label8.Width = 0.3149607!
        '
        'L_Label9
        '
        Me.L_Label9.Height = 0.1929134!
        Me.L_Label9.HyperLink = Nothing
        Me.L_Label9.Left = 5.825984!
        Me.L_Label9.Name = "L_Label9"
        Me.L_Label9.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label9.Text = "I"
        Me.L_Label9.Top = 0.003937008!
        Me.L_Label9.Visible = False
        Me.L_Label9.Width = 0.3149607!
        '
        'L_Label10
        '
        Me.L_Label10.Height = 0.1929134!
        Me.L_Label10.HyperLink = Nothing
        Me.L_Label10.Left = 6.226377!
        Me.L_Label10.Name = "L_Label10"
        Me.L_Label10.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label10.Text = "J"
        Me.L_Label10.Top = 4.656613E-10!
        Me.L_Label10.Visible = False
        Me.L_Label10.Width = 0.3149607!
        '
        'L_Label11
        '
        Me.L_Label11.Height = 0.1929134!
        Me.L_Label11.HyperLink = Nothing
        Me.L_Label11.Left = 6.620079!
        Me.L_Label11.Name = "L_Label11"
        Me.L_Label11.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label11.Text = "K"
        Me.L_Label11.Top = 0.003937008!
        Me.L_Label11.Visible = False
        Me.L_Label11.Width = 0.3149607!
        '
        'L_Label12
        '
        Me.L_Label12.Height = 0.1929134!
        Me.L_Label12.HyperLink = Nothing
        Me.L_Label12.Left = 7.023229!
        Me.L_Label12.Name = "L_Label12"
        Me.L_Label12.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label12.Text = "L"
        Me.L_Label12.Top = 0.003937008!
        Me.L_Label12.Visible = False
        Me.L_Label12.Width = 0.3149607!
        '
        'L_Label1
        '
        Me.L_Label1.Height = 0.1929134!
        Me.L_Label1.HyperLink = Nothing
        Me.L_Label1.Left = 2.683071!
        Me.L_Label1.Name = "L_Label1"
        Me.L_Label1.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label1.Text = "A"
        Me.L_Label1.Top = 4.656613E-10!
        Me.L_Label1.Visible = False
        Me.L_Label1.Width = 0.3149607!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 4.656613E-10!
        Me.CrossSectionLine1.Left = 2.643701!
        Me.CrossSectionLine1.LineWeight = 4.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 4.656613E-10!
        '
        'L_Label13
        '
        Me.L_Label13.Height = 0.1929134!
        Me.L_Label13.HyperLink = Nothing
        Me.L_Label13.Left = 7.40748!
        Me.L_Label13.Name = "L_Label13"
        Me.L_Label13.Style = "font-family: Courier New; font-size: 14.25pt; font-weight: bold; text-align: center; ddo-font-vertical: none"
        Me.L_Label13.Text = "M"
        Me.L_Label13.Top = 0!
        Me.L_Label13.Visible = False
        Me.L_Label13.Width = 0.3149607!
        '
        'divider13
        '
        Me.divider13.Bottom = 0!
        Me.divider13.Left = 7.761811!
        Me.divider13.LineWeight = 1.0!
        Me.divider13.Name = "divider13"
        Me.divider13.Top = 0!
        Me.divider13.Visible = False
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.3166161!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.135434!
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
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.795275!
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
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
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
        Me.Footer_vision.Width = 7.047245!
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.354331!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "Absent:"
        Me.Label1.Top = 0.8267717!
        Me.Label1.Visible = False
        Me.Label1.Width = 0.7086616!
        '
        'legend2
        '
        Me.legend2.CanShrink = True
        Me.legend2.Height = 0.1968504!
        Me.legend2.Left = 6.108268!
        Me.legend2.Name = "legend2"
        Me.legend2.Style = "font-size: 9.75pt; font-weight: bold"
        Me.legend2.Text = Nothing
        Me.legend2.Top = 0.8267717!
        Me.legend2.Visible = False
        Me.legend2.Width = 1.608268!
        '
        'Label2
        '
        Me.Label2.Height = 0.1968504!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.03937006!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: justify"
        Me.Label2.Text = "Totals:"
        Me.Label2.Top = 0.8267717!
        Me.Label2.Visible = False
        Me.Label2.Width = 0.5118111!
        '
        'legend3
        '
        Me.legend3.CanShrink = True
        Me.legend3.Height = 0.1968504!
        Me.legend3.Left = 0.5511811!
        Me.legend3.Name = "legend3"
        Me.legend3.Style = "font-size: 9.75pt; font-weight: bold"
        Me.legend3.Top = 0.8267717!
        Me.legend3.Visible = False
        Me.legend3.Width = 1.692913!
        '
        'Roll_Total_Records
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Script = vbCrLf & vbCrLf & vbCrLf & vbCrLf
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Legend1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_Range, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L_Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.legend2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.legend3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
