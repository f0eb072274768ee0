''' <summary>
''' Builds the "Library Assets on Loan" report for one library, as an ActiveReports section report
''' whose rows are supplied by hand rather than from a bound data source. ReportStart first reads
''' the resource names into two parallel arrays. It then opens the on-loan query and, only when a
''' category filter is set, a category table. FetchData walks the shared row index pos forward and
''' skips any row that fails the category, person or due-date filter. Detail1_Format then fills each
''' field from the row at pos, working out the due date and looking up the resource name.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Library_Loan_Report
    Inherits GrapeCity.ActiveReports.SectionReport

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
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents borrowed As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents resource As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents due As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents borrowed_by As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Index of the current on-loan row, shared by FetchData and Detail1_Format; -1 means there is
    ''' no current row, both before the first fetch and after the last.
    ''' </summary>
    Dim pos As Integer = -1

    ''' <summary>
    ''' Parallel lookup arrays: Resource_type(i) is the name for Resource_Id(i). They start with no
    ''' elements, and Resource_active becomes -1 only once they are filled.
    ''' </summary>
    Dim Resource_type(-1) As String
    Dim Resource_Id(-1) As Integer
    Dim Resource_active As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Library_Loan_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Title_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.borrowed = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.resource = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.due = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.borrowed_by = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.borrowed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.resource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.due, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.borrowed_by, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Title_a, Me.Id, Me.borrowed, Me.resource, Me.due, Me.borrowed_by})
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
        Me.Title_a.Left = 0.7874016!
        Me.Title_a.Name = "Title_a"
        Me.Title_a.Style = "font-size: 9.75pt"
        Me.Title_a.Text = "Title"
        Me.Title_a.Top = 0!
        Me.Title_a.Width = 4.370079!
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
        'borrowed
        '
        Me.borrowed.CanShrink = True
        Me.borrowed.Height = 0.1968504!
        Me.borrowed.Left = 5.275594!
        Me.borrowed.Name = "borrowed"
        Me.borrowed.Style = "font-size: 9.75pt"
        Me.borrowed.Text = Nothing
        Me.borrowed.Top = 0!
        Me.borrowed.Width = 0.8858259!
        '
        'resource
        '
        Me.resource.CanShrink = True
        Me.resource.Height = 0.1968504!
        Me.resource.Left = 10.07874!
        Me.resource.Name = "resource"
        Me.resource.Style = "font-size: 9.75pt"
        Me.resource.Text = Nothing
        Me.resource.Top = 0!
        Me.resource.Width = 1.023621!
        '
        'due
        '
        Me.due.CanShrink = True
        Me.due.Height = 0.1968504!
        Me.due.Left = 6.240161!
        Me.due.Name = "due"
        Me.due.Style = "font-size: 9.75pt"
        Me.due.Text = Nothing
        Me.due.Top = 0!
        Me.due.Width = 0.8858271!
        '
        'borrowed_by
        '
        Me.borrowed_by.CanShrink = True
        Me.borrowed_by.Height = 0.1968504!
        Me.borrowed_by.Left = 7.185043!
        Me.borrowed_by.Name = "borrowed_by"
        Me.borrowed_by.Style = "font-size: 9.75pt"
        Me.borrowed_by.Text = Nothing
        Me.borrowed_by.Top = 0!
        Me.borrowed_by.Width = 2.814959!
        '
        'Label2
        '
        Me.Label2.Height = 0.1968504!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.275591!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label2.Text = "Borrowed"
        Me.Label2.Top = 0!
        Me.Label2.Width = 0.8661418!
        '
        'Label3
        '
        Me.Label3.Height = 0.1968504!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.7874016!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label3.Text = "Title"
        Me.Label3.Top = 0!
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
        Me.Label1.Top = 0!
        Me.Label1.Width = 0.2362203!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 1.583333!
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
        Me.Report_Name.Text = "Library Assets on Loan"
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label3, Me.Label2, Me.Label5, Me.Label6, Me.Label7, Me.Line1})
        Me.PageHeader1.Height = 0.2916667!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label5
        '
        Me.Label5.Height = 0.1968504!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 10.07874!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label5.Text = "Asset Type"
        Me.Label5.Top = 0!
        Me.Label5.Width = 1.062992!
        '
        'Label6
        '
        Me.Label6.Height = 0.1968504!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 6.240161!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label6.Text = "Due"
        Me.Label6.Top = 0!
        Me.Label6.Width = 0.511811!
        '
        'Label7
        '
        Me.Label7.Height = 0.1968504!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 7.185043!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label7.Text = "Borrowed By"
        Me.Label7.Top = 0!
        Me.Label7.Width = 1.047638!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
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
        'Library_Loan_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.22047!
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
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.borrowed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.resource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.due, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.borrowed_by, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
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

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Call Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Call Setup_Report_Data_Tables()

        Report_Name.Text = "Library Assets on Loan - " & Library_Name
        ' The resource lookup is copied into arrays here because the OpenSV call further down
        ' reopens the row set that ViewSV reads from.
        Call OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
        If MaxRowSV > -1 Then
            Resource_active = -1
            ' ReDim takes an upper bound, so MaxRowSV = 2 gives three slots, 0 to 2, one per row.
            ReDim Resource_type(MaxRowSV)
            ReDim Resource_Id(MaxRowSV)
            For i = 0 To MaxRowSV
                Resource_type(i) = ViewSV("resource", i)
                Resource_Id(i) = ViewSV("resource_id", i)
            Next i
        End If

        Call OpenSV("SELECT * FROM [qry_library_on_loan_report]" & library_filter & ";")
        ' The category table is loaded only when a filter is set; FetchData tests the same
        ' condition before it calls LRow3.
        If Len(library_catagory_filter) > 0 Then
            Call OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
        End If
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim i, j, idx As Integer
        Dim itm, dy As Object

        ' Each pass moves to the next row and jumps to next_pos when a filter rejects it. Running
        ' past MaxRowSV signals EOF and resets pos to -1, so a later run starts again at row 0.
        Do
            pos = pos + 1
            If pos > MaxRowSV Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False
            If Len(library_catagory_filter) > 0 Then
                ' A row is kept only when LRow3 finds a category row for its asset id.
                itm = LRow3("asset_id=" & ViewSV("Asset_id", pos))
                If itm.length = 0 Then
                    GoTo next_pos
                End If
            End If

            ' With the person filter on, a row is kept only if its person_id equals column 3 of
            ' some Master_Table row; j becomes -1 on the first match.
            If Format_Filter_Active = -1 Then
                idx = ViewSV("person_id", pos)
                j = 0
                For i = 0 To Master_Table.Rows.Count - 1
                    If idx = Master_Table.Rows(i).Item(3) Then
                        j = -1
                        Exit For
                    End If
                Next i
                If j = 0 Then GoTo next_pos
            End If
            If pass3 = -1 Then
                Dim dte_due As Date
                dte_due = ViewSV("Due_Date", pos)
                dy = dte_due.Day()
                ' DateSerial rebuilds the due date without its time, so ToOADate yields a whole
                ' day count. Rows whose due day number is greater than pass4 are skipped.
                If CInt(DateSerial(dte_due.Year(), dte_due.Month(), dy).ToOADate) > pass4 Then GoTo next_pos
            End If
            Exit Do

next_pos:
        Loop
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
        ' Refreshes the page-number label each time a page footer is laid out.
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim asset_no As Integer
        Dim lledate As String
        Dim nums As Integer
        Dim dd As Date
        Dim rid As Integer

        ' No row is current, for example after FetchData has signalled EOF, so the fields are left
        ' as they are.
        If pos = -1 Then Exit Sub
        ' All fields are cleared first so no value from the previous row carries over.
        Title_a.Text = ""
        Id.Text = ""
        borrowed.Text = ""
        resource.Text = ""
        due.Text = ""
        borrowed_by.Text = ""

        Title_a.Text = ViewSV("title", pos)
        asset_no = ViewSV("asset_id", pos)
        Id.Text = asset_no
        borrowed_by.Text = ViewSV("name", pos) & " " & ViewSV("surname", pos)

        lledate = Date_Short_Time(ViewSV("Loan_date", pos))
        nums = ViewSV("loan_days", pos)

        ' Due date is the loan date plus loan_days days; with loan_days = 14 it falls 14 days
        ' after the loan. The loan date goes through its short string form before DateAdd turns it
        ' back into a date.
        dd = DateAdd("d", nums, lledate)
        borrowed.Text = lledate
        due.Text = Date_Short_Time(dd)
        If Resource_active = -1 Then
            ' lledate is reused here to hold the looked-up resource name.
            lledate = ""
            rid = ViewSV("resource_id", pos)

            ' Linear search where the first matching id wins; with no match the asset type stays
            ' blank.
            For i = 0 To UBound(Resource_Id)
                If Resource_Id(i) = rid Then
                    lledate = Trim(Resource_type(i))
                    Exit For
                End If
            Next i
            If Len(lledate) > 0 Then
                resource.Text = lledate
            Else
                resource.Text = ""
            End If
        Else
            resource.Text = ""
        End If
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
