''' <summary>
''' Landscape asset listing, one detail row per asset from qry_library_asset_load, optionally
''' limited to assets found in the category table.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Library_Assets_Format_5
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Cursor into the asset rows. -1 means no current row, which also tells Detail1_Format to
    ''' leave the fields alone.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Holds Asset Type names in parallel with Resource_Id, so entry i is the name for the id at
    ''' Resource_Id(i). Both arrays start empty, giving a UBound of -1 until ReportStart fills them
    ''' from the same row indexes.
    ''' </summary>
    Dim Resource_type() As String = {}
    Dim Resource_Id() As Integer = {}
    ''' <summary>
    ''' Set to -1 only once the resource lookup arrays have been filled. Otherwise the Asset Type
    ''' column stays blank.
    ''' </summary>
    Dim Resource_active As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Library_Assets_Format_5))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Title_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.author = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.status_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.resource = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.primary_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.loan_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.author, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.status_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.resource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.primary_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.loan_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Title_a, Me.Id, Me.author, Me.status_a, Me.resource, Me.primary_a, Me.loan_a})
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
        Me.Title_a.Left = 1.535433!
        Me.Title_a.Name = "Title_a"
        Me.Title_a.Style = "font-size: 9.75pt"
        Me.Title_a.Text = "Title"
        Me.Title_a.Top = 0!
        Me.Title_a.Width = 4.055119!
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
        'author
        '
        Me.author.CanShrink = True
        Me.author.Height = 0.1968504!
        Me.author.Left = 5.649607!
        Me.author.Name = "author"
        Me.author.Style = "font-size: 9.75pt"
        Me.author.Text = Nothing
        Me.author.Top = 0!
        Me.author.Width = 2.42126!
        '
        'status_a
        '
        Me.status_a.CanShrink = True
        Me.status_a.Height = 0.1968504!
        Me.status_a.Left = 0.7480316!
        Me.status_a.Name = "status_a"
        Me.status_a.Style = "font-size: 9.75pt"
        Me.status_a.Text = Nothing
        Me.status_a.Top = 0!
        Me.status_a.Width = 0.6838585!
        '
        'resource
        '
        Me.resource.CanShrink = True
        Me.resource.Height = 0.1968504!
        Me.resource.Left = 8.112599!
        Me.resource.Name = "resource"
        Me.resource.Style = "font-size: 9.75pt"
        Me.resource.Text = Nothing
        Me.resource.Top = 0!
        Me.resource.Width = 1.240157!
        '
        'primary_a
        '
        Me.primary_a.CanShrink = True
        Me.primary_a.Height = 0.1968504!
        Me.primary_a.Left = 9.407087!
        Me.primary_a.Name = "primary_a"
        Me.primary_a.Style = "font-size: 9.75pt"
        Me.primary_a.Text = Nothing
        Me.primary_a.Top = 0!
        Me.primary_a.Width = 0.6838585!
        '
        'loan_a
        '
        Me.loan_a.CanShrink = True
        Me.loan_a.Height = 0.1968504!
        Me.loan_a.Left = 10.29527!
        Me.loan_a.Name = "loan_a"
        Me.loan_a.Style = "font-size: 9.75pt"
        Me.loan_a.Text = Nothing
        Me.loan_a.Top = 0!
        Me.loan_a.Width = 0.7874021!
        '
        'Label2
        '
        Me.Label2.Height = 0.1968504!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.649604!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label2.Text = "Author"
        Me.Label2.Top = 0!
        Me.Label2.Width = 0.8661418!
        '
        'Label3
        '
        Me.Label3.Height = 0.1968504!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.535433!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label3.Text = "Title"
        Me.Label3.Top = 0!
        Me.Label3.Width = 0.8661417!
        '
        'Label4
        '
        Me.Label4.Height = 0.1968504!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.7480316!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label4.Text = "Status"
        Me.Label4.Top = 0!
        Me.Label4.Width = 0.511811!
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label1.Text = "ID:"
        Me.Label1.Top = 0!
        Me.Label1.Width = 0.2362203!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 1.395833!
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
        Me.Report_Name.Text = "Library Assets"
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
        Me.Header_line.LineWeight = 1!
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label4, Me.Label3, Me.Label2, Me.Label5, Me.Label6, Me.Label7, Me.Line1})
        Me.PageHeader1.Height = 0.2916667!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label5
        '
        Me.Label5.Height = 0.1968504!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 8.112599!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label5.Text = "Asset Type"
        Me.Label5.Top = 0!
        Me.Label5.Width = 0.8661417!
        '
        'Label6
        '
        Me.Label6.Height = 0.1968504!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 9.407087!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label6.Text = "Copy"
        Me.Label6.Top = 0!
        Me.Label6.Width = 0.511811!
        '
        'Label7
        '
        Me.Label7.Height = 0.1968504!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 10.29527!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label7.Text = "Loan (Days)"
        Me.Label7.Top = 0!
        Me.Label7.Width = 0.8661417!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2362205!
        Me.Line1.Width = 11.22047!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 11.22047!
        Me.Line1.Y1 = 0.2362205!
        Me.Line1.Y2 = 0.2362205!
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
        Me.Footer_vision.Width = 10.55118!
        '
        'Library_Assets_Format_5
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
        CType(Me.author, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.status_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.resource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.primary_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.loan_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' These are declared WithEvents so the Handles clauses below can bind to the Format and
    ''' BeforePrint events of Detail1, ReportHeader1 and PageFooter1. InitializeComponent assigns
    ''' every one of these fields before any event fires.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    Private WithEvents Title_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Id As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents author As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents status_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents resource As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents primary_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents loan_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Runs before the first FetchData call, so it must open every row source that FetchData and
    ''' Detail1_Format read. The order matters because both queries share one view: resources first,
    ''' assets last.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name,
                                  Alpha_Label, 0) ' set up the report with these different objects (This modifies these objects to come to a usefull tmeplate in this project)
        Report_Setup.Setup_Report_Data_Tables()
        Report_Name.Text = "Library Assets - " + Library_Name
        ' The resource list must be copied into arrays before the asset query below reuses the
        ' same view and replaces MaxRowSV.
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
        ' MaxRowSV is -1 when the query returned no rows. In that case the arrays stay empty.
        If MaxRowSV > -1 Then
            Resource_active = -1
            ' ReDim to MaxRowSV gives MaxRowSV + 1 slots. For example, MaxRowSV = 3 gives indexes
            ' 0 to 3 for four resource rows.
            ReDim Resource_type(MaxRowSV)
            ReDim Resource_Id(MaxRowSV)
            For i As Integer = 0 To MaxRowSV
                ' Each value is read by column name and row index from the view that was just
                ' opened, before the next OpenSV replaces it.
                Resource_type(i) = DB_Family_View_Single.ViewSV("resource", i)
                Resource_Id(i) = DB_Family_View_Single.ViewSV("resource_id", i)
            Next
        End If
        ' From here on, MaxRowSV and ViewSV refer to the asset rows that FetchData walks through.
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load]" + library_filter + ";")
        ' The category table is loaded only when a filter is set. FetchData tests the same
        ' condition before it looks rows up.
        If Len(library_catagory_filter) > 0 Then
            ' The filter text becomes the whole WHERE clause, so it must be a complete condition
            ' by itself.
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " + library_catagory_filter + ";")
        End If
    End Sub

    ''' <summary>
    ''' The report engine calls this once per detail record. Leaving EOF False passes the current
    ''' pos to Detail1_Format, and setting EOF True ends the detail section. Rows that are skipped
    ''' here are never formatted.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Moves pos forward past rows with no match in the category table. With no filter set,
        ' each row is taken in turn.
        Do
            ' Because pos starts at -1, the first call lands on row 0.
            pos += 1
            ' When the asset query returned nothing, MaxRowSV is -1. The first call then moves pos
            ' to 0, which is past the end, and ends the report.
            If pos > MaxRowSV Then
                eArgs.EOF = True
                ' Resetting to -1 lets the report be run again from the first row.
                pos = -1
                Exit Sub
            Else
                ' A row is skipped when LRow3 returns a zero-length result for its asset_id. For
                ' example, with a filter set, an unmatched row 0 and a matched row 1, a single
                ' call moves pos from -1 to 1.
                eArgs.EOF = False
            End If
        Loop While Len(library_catagory_filter) > 0 AndAlso DataRow_Retrieve_Data.LRow3("asset_id=" & DB_Family_View_Single.ViewSV("Asset_id", pos)).length = 0
    End Sub

    ''' <summary>
    ''' Runs as each page footer is formatted, so the page label is rebuilt for every page.
    ''' </summary>
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        ' Fills the header controls at print time. Setup_Report already configured these same
        ' controls during ReportStart.
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' A -1 position means no current row, so nothing is read.
        If pos <> -1 Then
            ' The fields are blanked first so that no value from the previous record survives if
            ' an assignment below is skipped. The resource field is not cleared here, but every
            ' branch below sets it.
            Title_a.Text = ""
            Id.Text = ""
            author.Text = ""
            status_a.Text = ""
            primary_a.Text = ""
            loan_a.Text = ""

            Title_a.Text = DB_Family_View_Single.ViewSV("title", pos)
            Dim id_a As Integer = DB_Family_View_Single.ViewSV("asset_id", pos)
            Id.Text = id_a
            ' An author made only of whitespace trims to an empty string and shows blank.
            Dim a_n As String = Trim(DB_Family_View_Single.ViewSV("author", pos))
            If Len(a_n) > 0 Then
                author.Text = a_n
            Else
                author.Text = ""
            End If
            ' a_n is reused for the status text, so it is cleared before the Select.
            a_n = ""
            ' Only codes 1 to 6 have text. Any other value leaves Status blank.
            Select Case CInt(DB_Family_View_Single.ViewSV("status", pos))
                Case 1
                    a_n = "On Shelf"
                Case 2
                    a_n = "On Loan"
                Case 3
                    a_n = "On Hold"
                Case 4
                    a_n = "In Repair"
                Case 5
                    a_n = "Lost"
                Case 6
                    a_n = "Archived"
            End Select
            status_a.Text = a_n
            ' An edition of 0 marks the primary item. Any other value counts as a copy.
            If DB_Family_View_Single.ViewSV("edition", pos) = 0 Then
                primary_a.Text = "Primary"
            Else
                primary_a.Text = "Copy"
            End If
            ' Loan days are shown exactly as stored, with no conversion or default.
            loan_a.Text = DB_Family_View_Single.ViewSV("loan_days", pos)
            If Resource_active = -1 Then
                a_n = ""
                ' For example, with Resource_Id = {4, 9}, Resource_type = {"Book ", "DVD"} and a
                ' row resource_id of 9, the search matches at i = 1 and the column shows "DVD".
                Dim Res_temp As Integer = DB_Family_View_Single.ViewSV("resource_id", pos)
                ' Linear search where the first matching resource_id wins. An unmatched id gives a
                ' blank Asset Type.
                For i As Integer = 0 To UBound(Resource_Id)
                    If Resource_Id(i) = Res_temp Then
                        a_n = Trim(Resource_type(i))
                        Exit For
                    End If
                Next
                ' A matching name that is only whitespace trims to empty and shows blank, the same
                ' as an unmatched id.
                If Len(a_n) > 0 Then
                    resource.Text = a_n
                Else
                    resource.Text = ""
                End If
            Else
                resource.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler is empty. The header's content is set in ReportStart and
    ''' ReportHeader1_BeforePrint.
    ''' </summary>
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
