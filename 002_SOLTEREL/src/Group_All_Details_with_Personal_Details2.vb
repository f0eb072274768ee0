' Prints one detail band per group from a group list, and each band holds a single shared member
' sub-report. ReportStart sets up the layout, resets Table_Switch, loads the data tables, attaches
' the sub-report and opens the group list last. Before each band, FetchData compares pos with
' MaxRowSV to decide whether another group remains. Detail1_Format then moves pos past suppressed
' groups, reads that group's members and fills the four Report_ member arrays, which are declared
' outside this class. ReportEnd releases the sub-report built in ReportStart.
Imports GrapeCity.ActiveReports.SectionReportModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Group_All_Details_with_Personal_Details2
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on Detail1 and PageFooter1 can hook their Format
    ''' events; every control here is created and placed in InitializeComponent.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Group_Active As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Private WithEvents title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Logo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents header_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Starts at -1 so the first increment in Detail1_Format reads row 0. FetchData is passed the
    ''' same counter.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Created in ReportStart, then disposed and set back to Nothing in ReportEnd, so it holds a
    ''' report only while a run is in progress.
    ''' </summary>
    Private groupSubReport As Team_Members_With_Personal_Sub2 = Nothing

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only forwards to the base class; the sub-report is released in ReportEnd rather than here.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Group_All_Details_with_Personal_Details2))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageBreak1 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.Group_Active = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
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
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.SubReport1, Me.Alpha_Label, Me.PageBreak1})
        Me.Detail1.Height = 4.15625!
        Me.Detail1.Name = "Detail1"
        '
        'SubReport1
        '
        Me.SubReport1.CloseBorder = False
        Me.SubReport1.Height = 0.25!
        Me.SubReport1.Left = 0.02086614!
        Me.SubReport1.Name = "SubReport1"
        Me.SubReport1.Report = Nothing
        Me.SubReport1.ReportName = "SubReport1"
        Me.SubReport1.Top = 0.01023564!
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
        Me.PageBreak1.Left = 0!
        Me.PageBreak1.Name = "PageBreak1"
        Me.PageBreak1.Size = New System.Drawing.SizeF(10.74803!, 0.01!)
        Me.PageBreak1.Top = 0.2602362!
        Me.PageBreak1.Width = 10.74803!
        '
        'Group_Active
        '
        Me.Group_Active.Height = 0.1968504!
        Me.Group_Active.Left = 0!
        Me.Group_Active.Name = "Group_Active"
        Me.Group_Active.Style = "font-size: 12pt"
        Me.Group_Active.Text = "Group Active"
        Me.Group_Active.Top = 0.03188977!
        Me.Group_Active.Width = 9.025197!
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Group_Active, Me.header_line, Me.title, Me.Logo})
        Me.PageHeader1.Height = 0.9166667!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'header_line
        '
        Me.header_line.Height = 0.0001805425!
        Me.header_line.Left = 0.02086614!
        Me.header_line.LineWeight = 1.0!
        Me.header_line.Name = "header_line"
        Me.header_line.Top = 0.5614173!
        Me.header_line.Width = 10.72716!
        Me.header_line.X1 = 0.02086614!
        Me.header_line.X2 = 10.74803!
        Me.header_line.Y1 = 0.5614173!
        Me.header_line.Y2 = 0.5615978!
        '
        'title
        '
        Me.title.CanShrink = True
        Me.title.Height = 0.1968504!
        Me.title.Left = 0!
        Me.title.Name = "title"
        Me.title.Style = "font-size: 9.75pt; font-style: normal"
        Me.title.Text = "Title"
        Me.title.Top = 0.2389764!
        Me.title.Visible = False
        Me.title.Width = 9.025197!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 9.03819!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0.03188977!
        Me.Logo.Visible = False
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
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 10.74803!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 10.74803!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03070866!
        Me.thick_line.Width = 10.74803!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 10.74803!
        Me.thick_line.Y1 = 0.03070866!
        Me.thick_line.Y2 = 0.03070866!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0!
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
        Me.Label8.Left = 0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "For the Mobile and Email fields, (P) = Personal, (B) = Business, (F) = Family"
        Me.Label8.Top = 0.05944882!
        Me.Label8.Width = 6.09357!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanGrow = False
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Report_Name})
        Me.ReportHeader1.Height = 0!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "All Email Group Report"
        Me.Report_Name.Top = 2.980232E-08!
        Me.Report_Name.Visible = False
        Me.Report_Name.Width = 6.150394!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Group_All_Details_with_Personal_Details2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.74803!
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
        CType(Me.Group_Active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private Sub Group_All_Details_with_Personal_Details1_PageEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageEnd

    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 1, 0, title, Logo, header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' All three Table_Switch entries are reset before Setup_Report_Data_Tables runs, so each
        ' run of the report starts from the same values.
        Table_Switch(0) = -1
        Table_Switch(1) = -1
        Table_Switch(2) = -1
        Setup_Report_Data_Tables()
        groupSubReport = New Team_Members_With_Personal_Sub2
        ' The sub-report is attached before the group list opens, so every detail band reuses this
        ' single instance.
        Me.SubReport1.Report = groupSubReport
        ' Opened last so the group rows are in place before the first FetchData compares pos with
        ' MaxRowSV.
        OpenSV("qry_group_list")
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' With MaxRowSV at 2, FetchData sees pos at -1, 0 and 1 and lets three bands format, then
        ' sets EOF once pos reaches 2; skipping suppressed groups moves pos on faster and ends the
        ' run sooner.
        eArgs.EOF = pos >= MaxRowSV ' the last group is printed: the report runs over the groups, not Master_Table's people
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each Format call moves pos past any groups that Suppress_in_Group_Check flags, so one detail
    ''' band prints exactly one unsuppressed group.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim groupId As Integer
        Do
            ' ReDim to -1 leaves empty arrays. The four member arrays are rebuilt together, so
            ' they always share the same length and index.
            ReDim Report_Given_Name(-1)
            ReDim Report_person_id(-1)
            ReDim Report_surname_multiple(-1)
            ReDim Report_Given_Position(-1)
            ' Cleared on every pass so the header shows no stale group name if the loop ends
            ' without a group.
            Group_Active.Text = ""
            pos = pos + 1
            ' Once every group row is used up, the band's controls are hidden and the member
            ' arrays stay empty, so no stray group is printed.
            If pos > MaxRowSV Then
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
            ' Read only after the bounds check, so ViewSV is never asked for a row past MaxRowSV.
            groupId = ViewSV("group_id", pos)
        Loop While Suppress_in_Group_Check(groupId)
        ' Replaces the second result set with this group's member rows, which ViewSV2 and
        ' MaxRowSV2 read in the loop below.
        OpenSV2("SELECT * FROM [qry_group_all] WHERE [group_id] =" & groupId & ";")
        Dim email_id, pos_id As Integer
        Dim name As String
        ' Each member row starts a linear scan of Master_Table; with 3 members and 100 table rows
        ' that is at most 300 comparisons.
        For sub_pos As Integer = 0 To MaxRowSV2
            email_id = ViewSV2("person_id", sub_pos)
            pos_id = ViewSV2("position1", sub_pos)
            For t_loop As Integer = 0 To Master_Table.Rows.Count - 1
                ' Column 3 of Master_Table holds the id matched against person_id; column 1
                ' supplies the name handed to Check_Title, and column 0 is appended after a space.
                If Master_Table.Rows(t_loop).Item(3) = email_id Then 'add to list
                    name = CStr(Master_Table.Rows(t_loop).Item(1))
                    Check_Title(name, email_id)
                    ReDim Preserve Report_Given_Name(UBound(Report_Given_Name) + 1)
                    ReDim Preserve Report_surname_multiple(UBound(Report_surname_multiple) + 1)
                    ReDim Preserve Report_person_id(UBound(Report_person_id) + 1)
                    ReDim Preserve Report_Given_Position(UBound(Report_Given_Position) + 1)
                    ' If name is Ann after Check_Title and column 0 holds Lee, the stored entry is
                    ' Ann Lee.
                    Report_Given_Name(Report_Given_Name.GetUpperBound(0)) = name & " " & Master_Table.Rows(t_loop).Item(0)
                    ' Indexing by Report_Given_Name's bound matches the others because all four
                    ' arrays grew by one just above.
                    Report_person_id(Report_Given_Name.GetUpperBound(0)) = email_id
                    Report_surname_multiple(Report_surname_multiple.GetUpperBound(0)) = ViewSV2("surname_id", sub_pos)
                    Report_Given_Position(Report_Given_Position.GetUpperBound(0)) = pos_id
                    ' Only the first Master_Table row matching the person is used. A person with
                    ' no match is left out of the group.
                    Exit For
                End If
            Next
        Next
        ' Set only after the arrays are filled and only on the path that found a group, since the
        ' exhausted case exits earlier.
        Group_Active.Text = ViewSV("group1", pos)
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' Runs each time the page footer is formatted, so Page_Number is refreshed on every page.
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Group_All_Details_with_Personal_Details1_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' The sub-report's document is disposed before the sub-report itself, and the field is
        ' then cleared.
        groupSubReport.Document.Dispose()
        groupSubReport.Dispose()
        groupSubReport = Nothing
    End Sub
End Class
