' Prints an On Duty report from qry_roster_participation with one detail line per person and a
' sub-report beside the names. ReportStart builds the date, project and duty filter fragments,
' stores them in the shared PassA, PassB and PassD, opens the main rows sorted by person, and
' attaches a fresh sub-report. FetchData keeps the report running while pos has not passed
' MaxRowSV, and each Detail1_Format moves pos to the next person who passes the filters, opens
' that person's sub query and fills the names. ReportStart must run before any detail pass, and
' ReportEnd disposes what ReportStart created.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Involvment_On_Duty_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Given As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents Title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Logo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Header_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Page_Number As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents thin_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents thick_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Footer_vision As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alpha_label As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private position As Integer
    ''' <summary>
    ''' Holds the person_id last printed; Detail1_Format compares each row against it, and FetchData
    ''' sets it back to 0 at the end.
    ''' </summary>
    Private current_id As Integer
    ''' <summary>
    ''' Starts at -1 so the first increment reads row 0.
    ''' </summary>
    Private pos As Integer = -1
    ''' <summary>
    ''' Created in ReportStart, attached to SubReport1 there, then disposed and set to Nothing in
    ''' ReportEnd.
    ''' </summary>
    Private ReportSubReport1 As Involvment_On_Duty_Report_Sub = Nothing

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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Involvment_On_Duty_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Given = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Alpha_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Given, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Given, Me.SubReport1, Me.Line1, Me.Alpha_label})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'surname
        '
        Me.surname.CanShrink = True
        Me.surname.Height = 0.1968504!
        Me.surname.Left = 0.0!
        Me.surname.Name = "surname"
        Me.surname.Style = "font-size: 9.75pt; font-weight: bold"
        Me.surname.Text = "Surname"
        Me.surname.Top = 1.396984E-09!
        Me.surname.Width = 1.535433!
        '
        'Given
        '
        Me.Given.Height = 0.1968504!
        Me.Given.Left = 1.574803!
        Me.Given.Name = "Given"
        Me.Given.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Given.Text = "Given"
        Me.Given.Top = 0.0!
        Me.Given.Width = 1.29567!
        '
        'SubReport1
        '
        Me.SubReport1.CloseBorder = False
        Me.SubReport1.Height = 0.1968504!
        Me.SubReport1.Left = 2.913386!
        Me.SubReport1.Name = "SubReport1"
        Me.SubReport1.Report = Nothing
        Me.SubReport1.ReportName = "SubReport1"
        Me.SubReport1.Top = 0.0!
        Me.SubReport1.Width = 4.760417!
        '
        'Line1
        '
        Me.Line1.Height = 3.279746E-05!
        Me.Line1.Left = 0.02086614!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2361877!
        Me.Line1.Width = 7.739583!
        Me.Line1.X1 = 0.02086614!
        Me.Line1.X2 = 7.760449!
        Me.Line1.Y1 = 0.2362205!
        Me.Line1.Y2 = 0.2361877!
        '
        'Alpha_label
        '
        Me.Alpha_label.Height = 0.1786418!
        Me.Alpha_label.Left = 0.3149607!
        Me.Alpha_label.Name = "Alpha_label"
        Me.Alpha_label.Text = "alpha label"
        Me.Alpha_label.Top = 0.5905512!
        Me.Alpha_label.Visible = False
        Me.Alpha_label.Width = 1.46875!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 1.9375!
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
        Me.Title.Width = 5.619291!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "On Duty Report"
        Me.Report_Name.Top = 0.0!
        Me.Report_Name.Width = 5.619291!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.181104!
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
        Me.Header_line.Top = 0.5511812!
        Me.Header_line.Width = 7.795278!
        Me.Header_line.X1 = 0.0!
        Me.Header_line.X2 = 7.795278!
        Me.Header_line.Y1 = 0.5511812!
        Me.Header_line.Y2 = 0.5511812!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0.0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.4791667!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.180709!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.06298399!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0.0!
        Me.thin_line.Left = 0.0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.0!
        Me.thin_line.Width = 7.795278!
        Me.thin_line.X1 = 0.0!
        Me.thin_line.X2 = 7.795278!
        Me.thin_line.Y1 = 0.0!
        Me.thin_line.Y2 = 0.0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0.0!
        Me.thick_line.Left = 0.0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937009!
        Me.thick_line.Width = 7.795278!
        Me.thick_line.X1 = 0.0!
        Me.thick_line.X2 = 7.795278!
        Me.thick_line.Y1 = 0.03937009!
        Me.thick_line.Y2 = 0.03937009!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0.0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125991!
        Me.Footer_vision.Width = 6.702363!
        '
        'Involvment_On_Duty_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" &
                    "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
                    "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Given, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Each pass advances pos by one row. Rows for the same person as the previous one are
        ' passed over, so a person prints once only while their rows are contiguous in the ORDER
        ' BY.
        Do
            pos = pos + 1
            ' Past the last row the section is hidden so the final pass prints nothing, and
            ' FetchData then ends the report.
            If pos > MaxRowSV Then
                Make_All_Objects_Invisible(Me)

                Exit Sub
            End If
            SubReport1.Visible = True


            ' Reads the person_id column of row pos from the main result set opened in
            ' ReportStart.
            Dim c_id As Integer = ViewSV("person_id", pos)
            If current_id <> c_id Then
                ' With any record filter active, a person is kept only if their id appears in
                ' column 3 of Master_Table.
                If Format_Filter_Active = True Or Format_Filter_Tagging_Active = True Or Format_Filter_More_Active = True Then
                    Dim skip = True
                    For l As Integer = 0 To Master_Table.Rows.Count - 1
                        If c_id = Master_Table.Rows(l).Item(3) Then
                            skip = False
                            Exit For
                        End If
                    Next
                    ' current_id is not updated here, so the next row of the same excluded person
                    ' is checked against Master_Table again; for a person at rows 2 and 3, both
                    ' rows are scanned and skipped.
                    If skip = True Then Continue Do
                End If
                current_id = c_id
                ' The sub query reuses PassA, PassB and PassD from ReportStart and narrows them to
                ' this person.
                PassC = "AND [Person_id]=" & c_id
                ' Builds the sub query from the fragments; for c_id 42 it ends with "AND
                ' [Person_id]=42;". The sub query puts PassB in parentheses, while the main query
                ' in ReportStart does not.
                OpenSV2("SELECT * FROM [qry_roster_participation_sub] WHERE (" & PassB & ")" & PassA & PassD & PassC & ";")
                ' A person whose sub query returns no rows is skipped rather than printed with an
                ' empty sub-report.
                If MaxRowSV2 <> -1 Then
                    Exit Do
                End If
            End If
        Loop
        ' The names come from row pos where the loop stopped, which is the first row of this
        ' person in the sort order.
        surname.Text = Roster_Surname(pos)
        Given.Text = Given_Name("QRY_1", pos, Dtset_S_V)
    End Sub

    Private Sub Involvment_On_Duty_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

        ' The sub-report's document is disposed before the sub-report itself, and the field is
        ' cleared so a later run builds a new one.
        ReportSubReport1.Document.Dispose()
        ReportSubReport1.Dispose()
        ReportSubReport1 = Nothing

    End Sub

    Private Sub Roster_build_Report_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart


        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)

        Setup_Report_Data_Tables()

        ' The title shows the dates as entered; only the local copies below go to
        ' Fix_actual_Dates.
        Title.Text = Roster_Start_Date & " to " & Roster_Finish_Date

        ' A new sub-report is made on each run and disposed in ReportEnd.
        ReportSubReport1 = New Involvment_On_Duty_Report_Sub

        SubReport1.Report = ReportSubReport1

        'PassA
        Dim from_date = Roster_Start_Date
        Dim to_date = Roster_Finish_Date
        Fix_actual_Dates(from_date, to_date)
        ' Both ends of the date range are inclusive.
        Dim PassA1 = " AND" & _
            " ([Date1] >=#" & from_date & "# AND [Date1] <= #" & to_date & "#)"



        'PassB
        Dim PassB1 = Roster_Output_Project

        'PassD
        Dim PassD1 = Roster_Output_Duty


        ' These shared fields carry the filters to every Detail1_Format pass, so they must be set
        ' before the first detail is formatted.
        PassA = PassA1
        PassB = PassB1

        PassD = PassD1

        'Order_By
        Dim Order_By = " ORDER BY [Surname], [primary_name], [Position1], [Person_id]"

        ' Sorting ends on [Person_id], so the rows of one person stay together even when surnames
        ' and given names match. OpenSV sets MaxRowSV, which bounds both FetchData and
        ' Detail1_Format.
        OpenSV("SELECT * FROM [qry_roster_participation] WHERE " & PassB1 & PassA1 & PassD1 & Order_By & ";")

    End Sub

    Private Sub Roster_build_Report_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Detail1_Format can move pos across several rows in one pass. The report therefore gets
        ' one detail pass per person printed, plus the final hidden pass once pos passes MaxRowSV.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            ' pos goes back to -1 so a later run starts again at row 0.
            pos = -1
            current_id = 0

            Exit Sub
        End If

        eArgs.EOF = False

    End Sub

    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format

        ' Runs each time the page footer is formatted, so the Page_Number label is refreshed on
        ' every page.
        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub


End Class
