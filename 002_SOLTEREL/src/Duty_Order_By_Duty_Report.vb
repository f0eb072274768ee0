''' <summary>
''' Prints one detail block per duty, showing the duty (optionally prefixed by its roster project)
''' and the names of the people assigned to it. ReportStart lays out the report and opens the duty
''' query whose rows the detail steps through. FetchData and Detail1_Format share the pos index:
''' Detail1_Format advances it, and FetchData only decides when it has passed MaxRowSV. Each detail
''' pass opens a second query for one duty's people and reads it through ViewSV2, while the duty
''' rows are read through ViewSV. Header and footer events fill the title, logo and page number.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Duty_Order_By_Duty_Report
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Code for User Direction of Reports"
    Dim position As Integer
    Dim current_id As Integer
    ''' <summary>
    ''' Starts at -1 so the first increment in Detail1_Format reads row 0. FetchData sets it back to
    ''' -1 at the end so the report can run again.
    ''' </summary>
    Dim pos As Integer = -1
#End Region

#Region "User Selection Change ToolTip_Help Text     ****** Start_Report_Selection_Criteria ******"
#Region "New Tool Tip Text for User Interface"
#End Region

#End Region

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Duty_Order_By_Duty_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Group_Active = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Group_List = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        CType(Me.Group_Active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_List, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Group_Active, Me.Group_List, Me.Line1, Me.Alpha_label})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'Group_Active
        '
        Me.Group_Active.CanShrink = True
        Me.Group_Active.Height = 0.1968504!
        Me.Group_Active.Left = 0.0!
        Me.Group_Active.Name = "Group_Active"
        Me.Group_Active.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Group_Active.Text = "Group_Active"
        Me.Group_Active.Top = 1.396984E-09!
        Me.Group_Active.Width = 2.755906!
        '
        'Group_List
        '
        Me.Group_List.Height = 0.1968504!
        Me.Group_List.Left = 2.834646!
        Me.Group_List.Name = "Group_List"
        Me.Group_List.Text = "Group List"
        Me.Group_List.Top = 0.0!
        Me.Group_List.Width = 4.927166!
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
        Me.ReportHeader1.Height = 1.760416!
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
        Me.Report_Name.Text = "Roster Duty Participation Report"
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
        'Duty_Order_By_Duty_Report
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Group_Active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Group_Active As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Group_List As GrapeCity.ActiveReports.SectionReportModel.TextBox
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

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' Each pass moves to the next duty and repeats while no name was added. Duties with no
        ' names, or with every name filtered out, are skipped rather than printed blank.
        Do
            pos = pos + 1
            ' Past the last row, this detail is hidden instead of repeating the previous duty.
            ' FetchData then sees the same index and ends the report.
            If pos > MaxRowSV Then
                Make_All_Objects_Invisible(Me)
                Return
            End If

            ' Both boxes are cleared on every pass so text from a skipped duty cannot carry into
            ' the next one.
            Group_List.Text = ""
            Group_Active.Text = ""

            ' The duty id taken here is joined as an integer into the people query below, so each
            ' pass reads only that duty's rows.
            Dim duty_id As Integer = ViewSV("duty_id", pos)

            ' With this flag set, the heading reads project, a backslash, then the duty, so
            ' project "A" and duty "B" give "A \ B" after Duty_Fix is applied to the duty.
            If Include_Event_Roster_Report = True Then
                Group_Active.Text = ViewSV("roster_project", pos) & " \ " & Duty_Fix(ViewSV("duty", pos))
            Else
                Group_Active.Text = Duty_Fix(ViewSV("duty", pos))
            End If

            ' The inner loop reads this result through ViewSV2 and runs from 0 up to and including
            ' MaxRowSV2.
            OpenSV2("SELECT * FROM [qry_roster_report_duty_load] WHERE [duty_id] = " & duty_id & ";")
            Dim person_id As Integer
            Dim result As Integer
            Dim temp0 As String
            For h As Integer = 0 To MaxRowSV2
                ' With any filter active, a person is listed only if their id appears in column 3
                ' of Master_Table.
                If Format_Filter_Active = True Or Format_Filter_Tagging_Active = True Or Format_Filter_More_Active = True Then
                    person_id = ViewSV2("person_id", h)
                    ' result is an Integer, so False stores 0 and True stores -1, and the test
                    ' below compares against 0.
                    result = False
                    For j As Integer = 0 To Master_Table.Rows.Count - 1
                        ' This is a linear scan of Master_Table for each person, so the cost grows
                        ' with people times table rows, and the first match ends the scan.
                        If person_id = Master_Table.Rows(j)(3) Then result = True : Exit For
                    Next j
                    If result = False Then Continue For
                End If
                ' Chr(160) is a non-breaking space, so a given name and surname stay together when
                ' the list wraps. Every name, including the last, is followed by ", ".
                temp0 = Given_Name("QRY_1", h, Dtset_S_V2) & Chr(160) & Roster_Module_Add_Records.Roster_Surname3(h)
                ' Only an add_family value of exactly 1 appends the suffix.
                If ViewSV2("add_family", h) = 1 Then temp0 = temp0 & " + Family"

                Group_List.Text = Group_List.Text & temp0 & ", "
            Next h
        Loop While Len(Group_List.Text) = 0
    End Sub
    ''' <summary>
    ''' Runs before the first FetchData, so the duty query and MaxRowSV are set before FetchData
    ''' first compares pos against them.
    ''' </summary>
    Private Sub Roster_build_Report_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, _
                     ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)
        Setup_Report_Data_Tables()
        Dim temp As String


#Region "Specific Criteria for this report Roster Build"
        ' Roster_Output_Project is used as the whole WHERE condition text, so it must be a valid
        ' condition for the query below.
        temp = Roster_Output_Project
#End Region

        passB = temp
        OpenSV("SELECT * FROM [qry_roster_duty_report] WHERE " & temp & ";")

    End Sub
    Private Sub Roster_build_Report_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Detail1_Format advances pos itself, so this only checks whether it has passed the last
        ' row.
        If pos > MaxRowSV Then
            pos = -1
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub
    ''' <summary>
    ''' Runs for each page footer, so the page label is set again on every page.
    ''' </summary>
    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub
    ''' <summary>
    ''' Title, logo and header line are filled just before the report header prints, after its
    ''' Format event has run.
    ''' </summary>
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format
    End Sub

End Class
