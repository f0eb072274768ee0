' Prepares this section report when it starts. It applies the shared page layout and data tables,
' then loads the roll attendance details. It builds a summary line from the date range, project
' and record count, and counts active analysis services to set the totals fields. It then reads
' the project's roll setup row and copies its four include values into
' Startup_Shutdown.include_as_full. Everything is read from shared Startup_Shutdown state, which
' must be filled before ReportStart fires.
Imports GrapeCity.ActiveReports

Partial Public Class Roll_LookBack_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Layout controls of the report, declared WithEvents so handlers in this partial class can
    ''' bind to them with Handles clauses.
    ''' </summary>
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average0 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents average As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents PageBreak2 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents ChartControl2 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents Label36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line

    ' ====================================================================================================
    ' Details
    ' ====================================================================================================


    ' =================================
    ' Setup the report 
    ' =================================
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'Setup Basic Report Parameters sub Called
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)    ' Setup Basic Report Parameters
        ' Runs after the layout setup and before any values below are read or written.
        Report_Setup.Setup_Report_Data_Tables()


        ' Project id and name come from shared state. The query further down reads pass2 directly
        ' rather than this local.
        Dim Project_Name_id As Integer = Startup_Shutdown.pass2
        Dim Project_Name As String = Startup_Shutdown.PassB
        ' Include_graph takes the pass6 value for this run of the report.
        Include_graph = Startup_Shutdown.pass6

        ' Fills attend_Name, attend_active and Roll_location, which are passed in as arguments.
        load_in_Roll_attendance_Details(attend_Name, attend_active, Roll_location)


        Dim report_info_line As String


        ' The summary line is built in three steps. For example, dates A and B, project P and 12
        ' records give "A to B  Project : P  (12 Records)", with two spaces before each added
        ' part.
        report_info_line = Startup_Shutdown.Report_lower_Date & " to " & Startup_Shutdown.Report_Upper_Date
        report_info_line = report_info_line + "  Project : " & Startup_Shutdown.PassB
        report_info_line = report_info_line + "  (" & Startup_Shutdown.pass5 & " Records)"
        Info.Text = report_info_line


        Dim i As Integer
        Dim active_count As Integer

        ' --------------------------------------
        'CONSTRUCT HEADER INFORMATION
        '  columns
        active_count = 0
        ' Only entries 1 to 7 of Analysis_service are checked, so index 0 is never counted. A
        ' service counts as active only when its value is exactly -1, which is the Visual Basic
        ' value of True.
        For i = 1 To 7
            If (Startup_Shutdown.Analysis_service(i) = -1) Then
                active_count = active_count + 1
            End If
        Next

        ' Totals derive from the record count and the active services. For example, 3 active
        ' services and 10 records give total_services 30 and total_services_per_record 3. With no
        ' active services both totals are 0.
        total_records = Startup_Shutdown.pass5
        total_services = active_count * total_records
        total_services_per_record = active_count

        ' ================================================================================
        ' require that the report be setup
        Dim m_active As Integer
        ' Opens the setup data for the project id held in pass2. The ViewSV calls below read named
        ' columns from that result, so this must run first.
        OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & Startup_Shutdown.pass2 & ";")

        ' include1 maps to slot 0, include2 to slot 1, include3 to slot 2 and include4 to slot 3.
        ' The same 0 argument is passed on each read.
        m_active = ViewSV("include1", 0)

        ' Both branches leave the slot equal to m_active, since the else branch only runs when it
        ' is already 0. The effect is that a stored zero is written back as an explicit 0.
        If (m_active) <> 0 Then
            Startup_Shutdown.include_as_full(0) = m_active
        Else
            Startup_Shutdown.include_as_full(0) = 0
        End If

        ' Same rule for the second include column, stored in slot 1.
        m_active = ViewSV("include2", 0)

        If (m_active) <> 0 Then
            Startup_Shutdown.include_as_full(1) = m_active
        Else
            Startup_Shutdown.include_as_full(1) = 0
        End If


        ' Same rule for the third include column, stored in slot 2.
        m_active = ViewSV("include3", 0)

        If (m_active) <> 0 Then
            Startup_Shutdown.include_as_full(2) = m_active
        Else
            Startup_Shutdown.include_as_full(2) = 0
        End If


        ' Same rule for the fourth include column, stored in slot 3. After this all four slots
        ' hold the project's setup values.
        m_active = ViewSV("include4", 0)

        If (m_active) <> 0 Then
            Startup_Shutdown.include_as_full(3) = m_active
        Else
            Startup_Shutdown.include_as_full(3) = 0
        End If

    End Sub


End Class
