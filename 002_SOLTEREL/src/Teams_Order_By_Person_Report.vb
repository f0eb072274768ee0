' Prints a list of people, one line each, with that person's teams shown in an embedded
' sub-report. ReportStart runs the shared page setup, stores the roster filter in PassB, creates
' the sub-report and opens the people query, sorted by the surname setting. Each detail pass walks
' the people rows with pos and skips some rows. It skips repeated ids, people missing from
' Master_Table when a format filter is on, and people with no team rows. For the person it keeps,
' it loads their team rows with OpenSV2 and fills the name boxes. FetchData ends the report once
' pos passes the last row and resets state for another run, and ReportEnd disposes the sub-report.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Teams_Order_By_Person_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Private position As Int32
    ''' <summary>
    ''' Person id of the last person printed. It is 0 at start and after each run, so any non-zero
    ''' first id counts as a new person.
    ''' </summary>
    Private current_id As Int32
    ''' <summary>
    ''' Index of the people row being printed. It stays one behind because Detail1_Format increments
    ''' before reading, so -1 means row 0 is read next.
    ''' </summary>
    Private pos As Int32 = -1

    ''' <summary>
    ''' Created fresh in ReportStart, bound to SubReport1 there, and disposed in ReportEnd.
    ''' </summary>
    Private ReportSubReport1 As Teams_Order_By_Person_Report_Sub = Nothing

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Teams_Order_By_Person_Report))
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
    CType(Me.surname,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Given,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Alpha_label,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Title,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Report_Name,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Logo,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Page_Number,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.Footer_vision,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
    '
    'Detail1
    '
    Me.Detail1.CanShrink = true
    Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Given, Me.SubReport1, Me.Line1, Me.Alpha_label})
    Me.Detail1.Height = 0.4375!
    Me.Detail1.Name = "Detail1"
    '
    'surname
    '
    Me.surname.CanShrink = true
    Me.surname.Height = 0.1968504!
    Me.surname.Left = 0!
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
    Me.Given.Top = 0!
    Me.Given.Width = 1.29567!
    '
    'SubReport1
    '
    Me.SubReport1.CloseBorder = false
    Me.SubReport1.Height = 0.1968504!
    Me.SubReport1.Left = 2.913386!
    Me.SubReport1.Name = "SubReport1"
    Me.SubReport1.Report = Nothing
    Me.SubReport1.ReportName = "SubReport1"
    Me.SubReport1.Top = 0!
    Me.SubReport1.Width = 4.760417!
    '
    'Line1
    '
    Me.Line1.Height = 3.279746E-05!
    Me.Line1.Left = 0.02086614!
    Me.Line1.LineWeight = 1!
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
    Me.Alpha_label.Visible = false
    Me.Alpha_label.Width = 1.46875!
    '
    'ReportHeader1
    '
    Me.ReportHeader1.CanShrink = true
    Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
    Me.ReportHeader1.Height = 1.833333!
    Me.ReportHeader1.Name = "ReportHeader1"
    '
    'Title
    '
    Me.Title.CanShrink = true
    Me.Title.Height = 0.1968504!
    Me.Title.Left = 0!
    Me.Title.Name = "Title"
    Me.Title.Style = "font-size: 9.75pt; font-style: normal"
    Me.Title.Text = "Title"
    Me.Title.Top = 0.3003937!
    Me.Title.Width = 5.619291!
    '
    'Report_Name
    '
    Me.Report_Name.CanShrink = true
    Me.Report_Name.Height = 0.2594488!
    Me.Report_Name.Left = 0!
    Me.Report_Name.Name = "Report_Name"
    Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
    Me.Report_Name.Text = "Roster Team Report"
    Me.Report_Name.Top = 0!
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
    Me.Logo.Top = 0!
    Me.Logo.Width = 1.580709!
    '
    'Header_line
    '
    Me.Header_line.Height = 0!
    Me.Header_line.Left = 0!
    Me.Header_line.LineWeight = 1.0!
    Me.Header_line.Name = "Header_line"
    Me.Header_line.Top = 0.5511812!
    Me.Header_line.Width = 7.795278!
    Me.Header_line.X1 = 0!
    Me.Header_line.X2 = 7.795278!
    Me.Header_line.Y1 = 0.5511812!
    Me.Header_line.Y2 = 0.5511812!
    '
    'ReportFooter1
    '
    Me.ReportFooter1.CanShrink = true
    Me.ReportFooter1.Height = 0!
    Me.ReportFooter1.Name = "ReportFooter1"
    '
    'PageHeader1
    '
    Me.PageHeader1.CanShrink = true
    Me.PageHeader1.Height = 0!
    Me.PageHeader1.Name = "PageHeader1"
    '
    'PageFooter1
    '
    Me.PageFooter1.CanShrink = true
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
    Me.thin_line.Height = 0!
    Me.thin_line.Left = 0!
    Me.thin_line.LineWeight = 1!
    Me.thin_line.Name = "thin_line"
    Me.thin_line.Top = 0!
    Me.thin_line.Width = 7.795278!
    Me.thin_line.X1 = 0!
    Me.thin_line.X2 = 7.795278!
    Me.thin_line.Y1 = 0!
    Me.thin_line.Y2 = 0!
    '
    'thick_line
    '
    Me.thick_line.Height = 0!
    Me.thick_line.Left = 0!
    Me.thick_line.LineWeight = 3!
    Me.thick_line.Name = "thick_line"
    Me.thick_line.Top = 0.03937009!
    Me.thick_line.Width = 7.795278!
    Me.thick_line.X1 = 0!
    Me.thick_line.X2 = 7.795278!
    Me.thick_line.Y1 = 0.03937009!
    Me.thick_line.Y2 = 0.03937009!
    '
    'Footer_vision
    '
    Me.Footer_vision.CanShrink = true
    Me.Footer_vision.Height = 0.1968504!
    Me.Footer_vision.Left = 0!
    Me.Footer_vision.Name = "Footer_vision"
    Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
    Me.Footer_vision.Text = "Vision"
    Me.Footer_vision.Top = 0.07125991!
    Me.Footer_vision.Width = 6.702363!
    '
    'Teams_Order_By_Person_Report
    '
    Me.MasterReport = false
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 7.795275!
    Me.Sections.Add(Me.ReportHeader1)
    Me.Sections.Add(Me.PageHeader1)
    Me.Sections.Add(Me.Detail1)
    Me.Sections.Add(Me.PageFooter1)
    Me.Sections.Add(Me.ReportFooter1)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-"& _ 
            "size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "He"& _ 
            "ading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
    CType(Me.surname,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Given,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Alpha_label,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Title,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Report_Name,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Logo,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Page_Number,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.Footer_vision,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me,System.ComponentModel.ISupportInitialize).EndInit

End Sub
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

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Advances pos until it reaches a row for a new person who passes the active filters and
        ' has at least one team row. Rows repeating the last printed person_id are passed over, so
        ' each person prints once per run of consecutive rows.
        Do
            pos += 1

            ' Past the last row nothing is left to print, so the section is blanked. FetchData
            ' then sees the same pos and ends the report.
            If pos > MaxRowSV Then

                Make_All_Objects_Invisible(Me)

                Exit Sub

            End If

            SubReport1.Visible = True

            Dim pid As Int32 = ViewSV("person_id", pos)

            ' Example with person_id rows 5, 5, 7 and no filter. The first pass reads pos 0 and
            ' prints 5. The second reads pos 1, finds 5 again and loops on to pos 2, printing 7.
            ' The third reaches pos 3, past MaxRowSV 2, and blanks the section.
            If current_id <> pid Then

                ' With any format filter on, a person is shown only if their id appears in column
                ' 3 of Master_Table.
                If Format_Filter_Active = True Or Format_Filter_Tagging_Active = True Or Format_Filter_More_Active = True Then

                    Dim b As Int32 = False

                    ' A linear scan of Master_Table runs for every new person. Comparing the Int32
                    ' id with the Object cell relies on Option Strict Off for the conversion.
                    For i = 0 To Master_Table.Rows.Count - 1
                        'move through the table
                        If pid = Master_Table.Rows.Item(i).Item(3) Then
                            'found a match against what needs displaying
                            b = True

                            Exit For

                        End If

                    Next

                    If b = False Then Continue Do

                End If

                current_id = pid

                ' Limits the team query to this person; PassB carries the roster filters set in
                ' ReportStart.
                PassC = "AND [Person_id]=" & pid

                ' PassB is wrapped in parentheses so that any OR inside it cannot bind with the
                ' appended person condition.
                OpenSV2("SELECT * FROM [qry_roster_team_report_person] WHERE (" & PassB & ")" & PassC & ";")
                ' A person with no matching team rows is skipped rather than printed with an empty
                ' sub-report.
                If MaxRowSV2 = -1 Then Continue Do

                Exit Do

            End If

        Loop

        ' pos still points at the row where the loop stopped, so both names come from the person
        ' whose team rows were just loaded.
        Me.surname.Text = Roster_Surname(pos)

        Given.Text = Given_Name("QRY_1", pos, Dtset_S_V)

    End Sub

    Private Sub Teams_Order_By_Person_Report_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart

    End Sub

    Private Sub Teams_Order_By_Person_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

        ' Disposes the sub-report created in ReportStart, which builds a new one on each run.
        ReportSubReport1.Document.Dispose()
        ' The generated document is disposed before the report that owns it. ReportStart must have
        ' run first, or ReportSubReport1 is Nothing here.
        ReportSubReport1.Dispose()
        ReportSubReport1 = Nothing

    End Sub

    Private Sub Roster_build_Report_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)

        Setup_Report_Data_Tables()

        ReportSubReport1 = New Teams_Order_By_Person_Report_Sub
        Me.SubReport1.Report = ReportSubReport1

        Dim pass As String = Roster_Output_Project  'Create filters for Main Report (At top of report and in subreport

        ' Keeping the filter in PassB lets Detail1_Format reuse it for each person's team query,
        ' so both queries apply the same roster filter.
        PassB = pass

        Dim order_by As String

        ' The sort follows the user's surname setting, with Position1 breaking ties.
        If Roster_surnames = True Then
            order_by = " ORDER BY [sort_surname], [name], [Position1]"
        Else
            order_by = " ORDER BY [Surname], [primary_name], [Position1]"
        End If


        ' These rows are what pos and MaxRowSV index. Repeats are skipped only when consecutive,
        ' so this sort order decides whether one person can appear more than once.
        OpenSV("SELECT * FROM [qry_roster_report_association_people] WHERE " & pass & order_by & ";")

    End Sub

    Private Sub Roster_build_Report_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Once Detail1_Format has moved pos past the last row, the report is ended here instead of
        ' asking for another detail section.
        If pos > MaxRowSV Then

            ' Resetting to -1 lets a later run start again at row 0, since Detail1_Format
            ' increments pos before reading it.
            pos = -1
            current_id = 0
            eArgs.EOF = True

        Else

            eArgs.EOF = False

        End If

    End Sub

    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format

        ' Recomputed on every footer format, so each page shows its own number.
        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        ' Fills Title, Logo and Header_line through the shared helper just before the header
        ' prints.
        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
