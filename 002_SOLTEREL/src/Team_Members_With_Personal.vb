''' <summary>
''' An ActiveReports section report that prints one detail band per team from the team query opened
''' in ReportStart, keeping only teams whose id appears in locked_Listbox. For each kept team,
''' Detail1_Format loads that team's members and fills the shared Report_Given_Name,
''' Report_person_id, Report_Given_Position and Report_surname_multiple arrays, and shows the team
''' name in Group_Active. A Team_Members_With_Personal_Sub2 instance is set as SubReport1 at report
''' start and disposed at report end. The pos field is shared between Detail1_Format, which advances
''' it, and FetchData, which passes it to Retrieve_Report_End, so ReportStart must open the team
''' query before either runs.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Team_Members_With_Personal
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Row index into the team query. Detail1_Format moves it forward, possibly past several rows
    ''' per band, and FetchData reads it.
    ''' </summary>
    Private pos As Integer = -1
    ''' <summary>
    ''' Holds the subreport for one run only. ReportStart creates it and ReportEnd disposes it and
    ''' sets it back to Nothing.
    ''' </summary>
    Dim groupSubReport As Team_Members_With_Personal_Sub2 = Nothing

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Page_Number As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents thin_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents thick_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Footer_vision As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents PageBreak1 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Team_Members_With_Personal))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageBreak1 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Group_Active = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.SubReport1, Me.Alpha_Label, Me.PageBreak1, Me.Group_Active})
        Me.Detail1.Height = 4.15625!
        Me.Detail1.Name = "Detail1"
        '
        'SubReport1
        '
        Me.SubReport1.CloseBorder = False
        Me.SubReport1.Height = 0.1968504!
        Me.SubReport1.Left = 0.02086614!
        Me.SubReport1.Name = "SubReport1"
        Me.SubReport1.Report = Nothing
        Me.SubReport1.ReportName = "SubReport1"
        Me.SubReport1.Top = 0.2755906!
        Me.SubReport1.Width = 10.59803!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.Height = 0.1968504!
        Me.Alpha_Label.Left = 0.2188977!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Text = "Alpha_Label_hidden"
        Me.Alpha_Label.Top = 2.352756!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 2.202363!
        '
        'PageBreak1
        '
        Me.PageBreak1.Height = 0.01!
        Me.PageBreak1.Left = 0.0!
        Me.PageBreak1.Name = "PageBreak1"
        Me.PageBreak1.Size = New System.Drawing.SizeF(10.74803!, 0.01!)
        Me.PageBreak1.Top = 0.5118111!
        Me.PageBreak1.Width = 10.74803!
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Group_Active
        '
        Me.Group_Active.Height = 0.1968504!
        Me.Group_Active.Left = 0.0!
        Me.Group_Active.Name = "Group_Active"
        Me.Group_Active.Style = "font-size: 12pt; font-weight: bold"
        Me.Group_Active.Text = "Group Active"
        Me.Group_Active.Top = 0.0!
        Me.Group_Active.Width = 9.025197!
        '
        'header_line
        '
        Me.header_line.Height = 0.0001806021!
        Me.header_line.Left = 0.0!
        Me.header_line.LineWeight = 1.0!
        Me.header_line.Name = "header_line"
        Me.header_line.Top = 0.5511811!
        Me.header_line.Width = 10.72716!
        Me.header_line.X1 = 0.0!
        Me.header_line.X2 = 10.72716!
        Me.header_line.Y1 = 0.5511811!
        Me.header_line.Y2 = 0.5513617!
        '
        'title
        '
        Me.title.CanShrink = True
        Me.title.Height = 0.1968504!
        Me.title.Left = 0.02086614!
        Me.title.Name = "title"
        Me.title.Style = "font-size: 9.75pt; font-style: normal"
        Me.title.Text = "Title"
        Me.title.Top = 0.3149607!
        Me.title.Width = 9.025197!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 9.090158!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0.0!
        Me.Logo.Width = 1.580709!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Label8})
        Me.PageFooter1.Height = 0.59375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 10.08976!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.2374016!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0.0!
        Me.thin_line.Left = 0.0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.0!
        Me.thin_line.Width = 10.74803!
        Me.thin_line.X1 = 0.0!
        Me.thin_line.X2 = 10.74803!
        Me.thin_line.Y1 = 0.0!
        Me.thin_line.Y2 = 0.0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0.0!
        Me.thick_line.Left = 0.0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03070866!
        Me.thick_line.Width = 10.74803!
        Me.thick_line.X1 = 0.0!
        Me.thick_line.X2 = 10.74803!
        Me.thick_line.Y1 = 0.03070866!
        Me.thick_line.Y2 = 0.03070866!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0.0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.2374016!
        Me.Footer_vision.Width = 9.91693!
        '
        'Label8
        '
        Me.Label8.Height = 0.1666667!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "For the Mobile and Email fields, (P) = Personal, (B) = Business, (F) = Family"
        Me.Label8.Top = 0.05944882!
        Me.Label8.Width = 6.09357!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Report_Name, Me.Logo, Me.title, Me.header_line})
        Me.ReportHeader1.Height = 0.6385336!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2456694!
        Me.Report_Name.Left = 0.0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Teams with Personal Information"
        Me.Report_Name.Top = 0.0!
        Me.Report_Name.Width = 6.150394!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0.0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Team_Members_With_Personal
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.74803!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal" &
            "; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Logo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents header_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Group_Active As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub Group_All_Details_with_Personal_Details1_PageEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageEnd

    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        Setup_Report(Me, 1, 1, title, Logo, header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' This is set after Setup_Report, so a team with many members may split across pages.
        Detail1.KeepTogether = False

        ' These switches must be set before Setup_Report_Data_Tables runs.
        Table_Switch(0) = -1
        Table_Switch(1) = -1
        Table_Switch(2) = -1
        Setup_Report_Data_Tables()

        ' A fresh subreport is built on every run because ReportEnd disposes the previous one.
        groupSubReport = New Team_Members_With_Personal_Sub2
        SubReport1.Report = groupSubReport

        ' Loads the team rows that ViewSV and MaxRowSV read in Detail1_Format.
        OpenSV("Qry_Visitation_Team_Load")

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' The current pos is handed over with the fetch arguments, so the fetch step follows the
        ' row that Detail1_Format last reached.
        Retrieve_Report_End(pos, eArgs)

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format

        ' Runs on every page footer format, so each page gets its own number.
        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

        Dim i As Integer
        Dim j As Integer
        Dim d As Integer
        Dim k As Integer
        Dim ss As String

        ' Advances to the next team whose id appears in locked_Listbox. Teams not in the list are
        ' skipped, so one detail pass may step over several rows.
        Do While True

            ' These arrays are cleared on each pass so that members of the previous team do not
            ' carry over.
            Report_Given_Name = {}
            Report_person_id = {}
            Report_Given_Position = {}
            Report_surname_multiple = {}
            Group_Active.Text = ""

            ' pos starts at -1, so the first increment reads row 0.
            pos = pos + 1
            ' When no rows are left, the detail hides every control and returns without filling a
            ' team.
            If pos > MaxRowSV Then
                Make_All_Objects_Invisible(Me)
                Exit Sub

            End If
            i = ViewSV("Team_id", pos)
            j = 0
            ' This is a linear scan of the list. If locked_Listbox is empty, no team matches, and
            ' the loop runs on until pos passes MaxRowSV.
            For k = 0 To locked_Listbox.Items.Count - 1
                If i = ListItemD(locked_Listbox, k) Then
                    j = -1
                    Exit For
                End If
            Next

            ' j is -1 only when a match was found, and -1 converts to True here.
            If j Then Exit Do

        Loop

        ' After the loop, i is the id of the matched team, and the Surname, Name order of this
        ' query sets the order of the member arrays.
        OpenSV2("SELECT * FROM [qry_visitation_team_members] WHERE [team_id] =" & i & " order by [Surname], [Name] ;")

        For m = 0 To MaxRowSV2
            d = ViewSV2("person_id", m)
            ' Each member is found by a linear search of column 3 of Master_Table. For example,
            ' with person_id 42, the first row whose column 3 equals 42 supplies column 1 to ss
            ' and column 0 to the name.
            For r = 0 To Master_Table.Rows.Count - 1
                ' Only the first Master_Table row with this person id is used. Members with no
                ' matching row are left out.
                If Master_Table.Rows(r)(3) = d Then
                    ss = Master_Table.Rows(r)(1)
                    ' Whatever ss holds after Check_Title is the value put in front of the name
                    ' below.
                    Check_Title(ss, d)
                    ' The arrays start empty with UBound -1, so the first member grows each array
                    ' to length 1 and is written at index 0.
                    ReDim Preserve Report_Given_Name(UBound(Report_Given_Name) + 1)
                    ReDim Preserve Report_surname_multiple(UBound(Report_surname_multiple) + 1)
                    ReDim Preserve Report_person_id(UBound(Report_person_id) + 1)
                    ReDim Preserve Report_Given_Position(UBound(Report_Given_Position) + 1)

                    Report_Given_Name(Report_Given_Name.GetUpperBound(0)) = ss & " " & Master_Table.Rows(r)(0)
                    ' All four arrays grow by one together, so the upper bound of
                    ' Report_Given_Name is also the current index for the other arrays.
                    Report_person_id(Report_Given_Name.GetUpperBound(0)) = d
                    ' The position and surname id come from the member query row m, not from
                    ' Master_Table.
                    Report_Given_Position(Report_Given_Position.GetUpperBound(0)) = ViewSV2("position1", m)
                    Report_surname_multiple(Report_surname_multiple.GetUpperBound(0)) = ViewSV2("surname_id", m)

                    Exit For
                End If
            Next r
        Next m

        ' The team name comes from the same row pos whose id matched the list.
        Group_Active.Text = ViewSV("Team", pos)

        ' When pass4 is 0, the break after this team is also turned off.
        If pass4 = 0 Then
            PageBreak1.Enabled = False
        End If

        ' No page break follows the last team.
        If pos + 1 > MaxRowSV Then
            PageBreak1.Enabled = False
        End If
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub Group_All_Details_with_Personal_Details1_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' The subreport is created in ReportStart, so each run disposes its own instance and
        ' document here.
        groupSubReport.Document.Dispose()
        groupSubReport.Dispose()
        groupSubReport = Nothing
    End Sub

End Class
