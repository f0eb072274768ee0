' Builds a landscape calendar report that lists bookings with date, start, finish, room, event,
' contact person and type columns, under a header that shows "Venue: " and the text in PassG. The
' detail rows are not bound to a data source but read from a grid. ReportStart points Data_G at
' the shared Datagridview_Global and fills it through Report_Calendar_Retrieve. For each record,
' FetchData advances pos and signals the end past the last row, and Detail1_Format copies the
' cells of row pos into the detail text boxes. pos and Report_Finished are the state those two
' handlers share, so ReportStart must reset both before the first fetch. Header and footer events
' hand the title, logo and page number to helper routines.
Imports Microsoft.VisualBasic
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Drawing
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Extensibility.Rendering
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports.Export.Html.Section
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Venue_Calendar_Brief1_Landscape
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' -1 so that the first increment in FetchData points at row 0.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Starts as a new, empty grid only so that it is never Nothing; ReportStart replaces it with
    ''' Datagridview_Global, and every row read after that comes from the shared grid.
    ''' </summary>
    Dim Data_G As DataGridView = New DataGridView
    ''' <summary>
    ''' Holds a Boolean in an Integer. True is stored as -1, so compare it with True and never with
    ''' 1.
    ''' </summary>
    Dim Report_Finished As Integer

    ''' <summary>
    ''' InitializeComponent must run here so that the sections and controls exist before any event
    ''' handler below can touch them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Venue_Calendar_Brief1_Landscape))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Date_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.room_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Start_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Finish_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Event_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Contact_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Type_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Report_Desc = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.room_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Start_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Finish_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Event_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Contact_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Type_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Desc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Date_Label, Me.room_Label, Me.Start_Label, Me.Finish_Label, Me.Event_Label, Me.Contact_Label, Me.Type_label})
        Me.Detail1.Height = 1.417323!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.2755906!
        Me.Alpha_Label.Left = 0.07874016!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "Alpha label"
        Me.Alpha_Label.Top = 1.141732!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 7.283465!
        '
        'Date_Label
        '
        Me.Date_Label.CanGrow = False
        Me.Date_Label.Height = 0.1841372!
        Me.Date_Label.Left = 0!
        Me.Date_Label.Name = "Date_Label"
        Me.Date_Label.Text = Nothing
        Me.Date_Label.Top = 0.03937008!
        Me.Date_Label.Width = 1.259843!
        '
        'room_Label
        '
        Me.room_Label.Height = 0.1979167!
        Me.room_Label.Left = 2.677166!
        Me.room_Label.Name = "room_Label"
        Me.room_Label.Text = Nothing
        Me.room_Label.Top = 0.03937008!
        Me.room_Label.Width = 2.677166!
        '
        'Start_Label
        '
        Me.Start_Label.Height = 0.1979167!
        Me.Start_Label.Left = 1.299213!
        Me.Start_Label.Name = "Start_Label"
        Me.Start_Label.Text = Nothing
        Me.Start_Label.Top = 0.03937008!
        Me.Start_Label.Width = 0.6692914!
        '
        'Finish_Label
        '
        Me.Finish_Label.Height = 0.1979167!
        Me.Finish_Label.Left = 1.968504!
        Me.Finish_Label.Name = "Finish_Label"
        Me.Finish_Label.Text = Nothing
        Me.Finish_Label.Top = 0.03937008!
        Me.Finish_Label.Width = 0.6692915!
        '
        'Event_Label
        '
        Me.Event_Label.Height = 0.1979167!
        Me.Event_Label.Left = 5.393702!
        Me.Event_Label.Name = "Event_Label"
        Me.Event_Label.Text = Nothing
        Me.Event_Label.Top = 0.03937006!
        Me.Event_Label.Width = 2.559055!
        '
        'Contact_Label
        '
        Me.Contact_Label.Height = 0.1979167!
        Me.Contact_Label.Left = 7.992126!
        Me.Contact_Label.Name = "Contact_Label"
        Me.Contact_Label.Text = Nothing
        Me.Contact_Label.Top = 0.03937007!
        Me.Contact_Label.Width = 2.401575!
        '
        'Type_label
        '
        Me.Type_label.Height = 0.1979167!
        Me.Type_label.Left = 10.47244!
        Me.Type_label.Name = "Type_label"
        Me.Type_label.Text = Nothing
        Me.Type_label.Top = 0.03937008!
        Me.Type_label.Width = 0.7086625!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2755906!
        Me.Line1.Width = 11.22047!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 11.22047!
        Me.Line1.Y1 = 0.2755906!
        Me.Line1.Y2 = 0.2755906!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Report_Desc})
        Me.ReportHeader1.Height = 1.677083!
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
        Me.Report_Name.Text = "Calendar Brief Report"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 9.448819!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 9.527559!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0!
        Me.Header_line.LineWeight = 1!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.7480316!
        Me.Header_line.Width = 11.22047!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 11.22047!
        Me.Header_line.Y1 = 0.7480316!
        Me.Header_line.Y2 = 0.7480316!
        '
        'Report_Desc
        '
        Me.Report_Desc.CanShrink = True
        Me.Report_Desc.Height = 0.1968504!
        Me.Report_Desc.Left = 0!
        Me.Report_Desc.Name = "Report_Desc"
        Me.Report_Desc.Style = "font-size: 9.75pt; font-style: normal"
        Me.Report_Desc.Text = Nothing
        Me.Report_Desc.Top = 0.5118111!
        Me.Report_Desc.Width = 7.598426!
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label3, Me.Label4, Me.Line1, Me.Label2, Me.Label5, Me.Label6, Me.Label7})
        Me.PageHeader1.Height = 0.3958333!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.184252!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.03937008!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label1.Text = "Date"
        Me.Label1.Top = 0.03937008!
        Me.Label1.Width = 0.8661418!
        '
        'Label3
        '
        Me.Label3.Height = 0.1842519!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.299213!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label3.Text = "Start"
        Me.Label3.Top = 0.03937008!
        Me.Label3.Width = 0.6299213!
        '
        'Label4
        '
        Me.Label4.Height = 0.1842519!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 1.968504!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label4.Text = "Finish"
        Me.Label4.Top = 0.03937008!
        Me.Label4.Width = 0.5905513!
        '
        'Label2
        '
        Me.Label2.Height = 0.1842519!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.677166!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label2.Text = "Room"
        Me.Label2.Top = 0.03937008!
        Me.Label2.Width = 1.781496!
        '
        'Label5
        '
        Me.Label5.Height = 0.1842519!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 5.393702!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label5.Text = "Event"
        Me.Label5.Top = 0.03937008!
        Me.Label5.Width = 1.781496!
        '
        'Label6
        '
        Me.Label6.Height = 0.1842519!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 7.992126!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label6.Text = "Contact Person"
        Me.Label6.Top = 0.03937008!
        Me.Label6.Width = 1.781496!
        '
        'Label7
        '
        Me.Label7.Height = 0.1842519!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 10.47244!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label7.Text = "Type"
        Me.Label7.Top = 0.03937008!
        Me.Label7.Width = 0.3986223!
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
        Me.thin_line.LineWeight = 1!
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
        Me.thick_line.LineWeight = 3!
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
        Me.Footer_vision.Width = 10.51181!
        '
        'Venue_Calendar_Brief1_Landscape
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.22047!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" &
            "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.room_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Start_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Finish_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Event_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Contact_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Type_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Desc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to the events of ReportHeader1,
    ''' PageFooter1 and Detail1.
    ''' </summary>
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
    Private WithEvents Date_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents room_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Start_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Finish_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Event_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Contact_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Type_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Report_Desc As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Runs once, before the first FetchData. Setup comes first, then the description text, then
    ''' the grid is filled, and the state is reset last.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()
        Report_Desc.Text = "Venue: " & PassG
        ' Data_G must point at the shared grid before it is filled and before FetchData counts its
        ' rows.
        Data_G = Datagridview_Global
        Report_Calendar_Retrieve(Data_G, 0)
        ' Reset before the first FetchData so the detail section prints rows.
        Report_Finished = False
        pos = -1
    End Sub
    ''' <summary>
    ''' pos starts at -1, so the first call moves it to 0 and each later call moves it one row on.
    ''' An empty grid ends the report on the first call, when pos 0 is greater than Rows.Count - 1 =
    ''' -1.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData
        pos = pos + 1
        ' Example with a 3-row grid: successive calls give pos 0, 1 and 2 with EOF False, then pos
        ' 3 > 2 sets EOF True. pos stays at 3, which equals Rows.Count.
        If pos > Data_G.Rows.Count - 1 Then
            eArgs.EOF = True
            Report_Finished = True
        Else eArgs.EOF = False
        End If
    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Runs for each page footer, so the page number is rebuilt on every page.
        Report_Page_Number(Page_Number, Me)
    End Sub
    ''' <summary>
    ''' Runs just before the report header renders, so the title, logo and header line passed here
    ''' are set at print time rather than only in ReportStart.
    ''' </summary>
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title:=Title, Logo:=Logo, Header_Line:=Header_line)
    End Sub


    ''' <summary>
    ''' Runs per detail record, after FetchData has moved pos; once FetchData has flagged the end,
    ''' the fields are blanked and the row is not read, because pos then equals Rows.Count and
    ''' Rows(pos) would be past the last row.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        If Report_Finished = True Then
            ' Blanking every field keeps the values of the previous row from printing again when
            ' Format fires after the end is flagged.
            Date_Label.Text = ""
            Start_Label.Text = ""
            Finish_Label.Text = ""
            room_Label.Text = ""
            Event_Label.Text = ""
            Contact_Label.Text = ""
            Event_Label.Text = ""
            Type_label.Text = ""
            Exit Sub
        End If
        'Date_Label.Text -------- sorting date in calendar order.
        Date_Label.Text = Sort_Venue_Date(Data_G.Rows(pos).Cells(0).Value)
        ' Cell indexes must follow the column order of Data_G. 0 date, 1 start, 2 finish, 4 room,
        ' 5 event, 6 contact, 9 type; columns 3, 7 and 8 are not printed.
        Start_Label.Text = Data_G.Rows(pos).Cells(1).Value
        ' Each Value is assigned to Text through implicit conversion to String, so each cell must
        ' hold something convertible.
        Finish_Label.Text = Data_G.Rows(pos).Cells(2).Value
        room_Label.Text = Data_G.Rows(pos).Cells(4).Value
        Event_Label.Text = Data_G.Rows(pos).Cells(5).Value
        Contact_Label.Text = Data_G.Rows(pos).Cells(6).Value
        ' Reading cell 9 requires Data_G to have at least ten columns, or indexing fails for every
        ' row.
        Type_label.Text = Data_G.Rows(pos).Cells(9).Value

    End Sub
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
