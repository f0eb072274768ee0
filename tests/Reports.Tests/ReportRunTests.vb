Imports GrapeCity.ActiveReports.Document.Section
Imports Xunit

' 002's reports run on the stand-in engine: what they print is read back from the run document.
Public Class ReportRunTests

    Private Shared Function Printed(report As GrapeCity.ActiveReports.SectionReport, name As String) As List(Of String)
        Return report.Document.Pages.SelectMany(Function(p) p.Items).Where(Function(i) i.Name = name).Select(Function(i) i.Text).ToList()
    End Function

    Private Shared Sub LoadStats(ParamArray rows As Object()())
        ReportData.Stats_Rows = New DataTable("QRY_1")
        ReportData.Stats_Rows.Columns.Add("roster_project")
        ReportData.Stats_Rows.Columns.Add("duty")
        ReportData.Stats_Rows.Columns.Add("duty_id", GetType(Integer))
        For Each r In rows
            ReportData.Stats_Rows.Rows.Add(r)
        Next
        ReportData.MaxRowSV2 = rows.Length - 1
    End Sub

    <Fact>
    Public Sub Stats_report_prints_one_line_per_run_of_a_duty_with_its_count()
        LoadStats({"Choir", "Alto%Lead", 1}, {"Choir", "Alto%Lead", 1}, {"Choir", "Bass", 2}, {"Music", "Piano", 3}, {"Music", "Piano", 3}, {"Music", "Piano", 3}, {"Choir", "Bass", 2})
        Dim report As New Involvment_Stats_Report_Sub()
        report.Run()

        Assert.Equal({"Choir \ Alto Lead", "Choir \ Bass", "Music \ Piano", "Choir \ Bass"}, Printed(report, "Event_text"))
        Assert.Equal({"2 X", "1 X", "3 X", "1 X"}, Printed(report, "Count_text"))
        Dim tops = report.Document.Pages(0).Items.Where(Function(i) i.Name = "Event_text").Select(Function(i) i.Top).ToList()
        Assert.True(tops.Zip(tops.Skip(1), Function(a, b) b > a).All(Function(x) x), "each record prints below the one before")
    End Sub

    <Fact>
    Public Sub FetchData_EOF_ends_the_run_and_a_second_run_starts_over()
        LoadStats({"Choir", "Bass", 2}, {"Choir", "Bass", 2})
        Dim report As New Involvment_Stats_Report_Sub()
        report.Run()
        Assert.Equal({"2 X"}, Printed(report, "Count_text"))
        Assert.Equal(GrapeCity.ActiveReports.SectionReport.ReportState.Completed, report.State)

        report.Run()
        Assert.Equal({"2 X"}, Printed(report, "Count_text"))
    End Sub

    Private Shared Sub LoadReferees(personId As Integer)
        Dim t As New DataTable("CR9")
        For Each c In {"person_id", "referee_id"}
            t.Columns.Add(c, GetType(Integer))
        Next
        For Each c In {"referee_date", "given_name", "surname", "phone", "address", "Notes"}
            t.Columns.Add(c)
        Next
        t.Rows.Add(7, 11, "2024-03-01", "Ann", "Lee", "555 1234", "", "Knows the family")
        t.Rows.Add(8, 12, "", "Bob", "Ray", "", "", "")
        t.Rows.Add(7, 13, "", "Cat", "Moe", "", "1 High St", "")
        ReportData.DtsetMV0 = New DataSet()
        ReportData.DtsetMV0.Tables.Add(t)
        ReportData.Report_person_id = {personId}
    End Sub

    <Fact>
    Public Sub SubReport_prints_the_referees_of_the_record_inside_it()
        LoadReferees(7)
        Dim report As New ChildSafe_Build_Referee()
        report.Run()

        Assert.Equal({"Referee #1", "Referee #2"}, Printed(report, "Referee_Number"))
        Assert.Equal({"Ann", "Cat"}, Printed(report, "Given_Name"))
        Assert.Equal({"Phone:", ""}, Printed(report, "Phone_label"))
        Dim numbers = report.Document.Pages(0).Items.Where(Function(i) i.Name = "Referee_Number").ToList()
        Assert.True(numbers(1).Top > numbers(0).Top)

        LoadReferees(9)
        report = New ChildSafe_Build_Referee()
        report.Run()
        Assert.Empty(Printed(report, "Referee_Number"))
    End Sub

End Class
