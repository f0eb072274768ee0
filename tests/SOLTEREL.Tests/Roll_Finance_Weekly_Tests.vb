''' <summary>
''' The Roll, Financial Records and Weekly Statistics areas and their setup, worked from 002's start
''' (Areas_Host) on a fresh installation whose training database holds Smith (John, Mary) and Brown (Ann).
''' </summary>
Public Class Roll_Finance_Weekly_Tests

    Private Shared Function Line(output As String, head As String) As String
        Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(Function(l) l.StartsWith(head & " "))
    End Function

    ''' <summary>The installation with Smith (John, Mary) and Brown (Ann), their surnames filed as the people list reads them.</summary>
    Private Shared Function Families() As Areas_Run
        Dim run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith')")
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (2, 'Brown')")
        Return run
    End Function

    <Fact>
    Public Sub Setup_makes_renames_and_deletes_the_projects_of_each_area_and_a_weekly_projects_groups()
        Using run = Families()
            Dim output = run.Run(29, "")
            Assert.DoesNotContain("ERROR", output)
            Assert.Equal("ROLL Youth Group|Choir / Youth Group", Line(output, "ROLL"))
            Assert.Equal("FINANCE Offering", Line(output, "FINANCE"))
            Assert.Equal("WEEKLY Sunday / Attendance: Adults|Attendance: Visitors", Line(output, "WEEKLY"))
            Dim rows = Function(sql As String) String.Join("|", run.Query(sql).Select(Function(r) String.Join(":", r)))
            Assert.Equal("2:Youth Group:1|3:Choir:2", rows("SELECT [Roll_project_id], [Roll_project], [Position1] FROM [tbl_roll_project]"))
            Assert.Equal("1:Offering:1", rows("SELECT [finance_project_id], [finance_project], [Position1] FROM [tbl_finance_project]"))
            Assert.Equal("1:Sunday:1", rows("SELECT [Weekly_project_id], [Weekly_project], [Position1] FROM [tbl_weekly_project]"))
            Assert.Equal("2:1:Adults:2|3:1:Visitors:2", rows("SELECT [group_id], [weekly_project_id], [group1], [group_type] FROM [tbl_weekly_group]"))
        End Using
    End Sub

    <Fact>
    Public Sub Roll_marks_two_people_present_or_absent_on_a_new_date_and_reopens_them()
        Using run = Families()
            Dim output = run.Run(0, "roll", "0|Sunday|Morning|Evening||||||Sick", "2026-12-13", "0|1", "1|2") ' the project made in Setup
            Assert.DoesNotContain("ERROR", output)
            Assert.Equal("EVENTS Morning|Evening|Sick", Line(output, "EVENTS"))
            Assert.Contains("MESSAGE Please select a person", output)
            Assert.Equal("MARKED 2 present, 1 absent", Line(output, "MARKED"))
            Assert.Equal("REOPENED Brown Ann|Smith Mary / Smith John", Line(output, "REOPENED"))
            Dim rows = run.Query("SELECT [person_id], [Attendance] FROM [tbl_roll_attendance] ORDER BY [person_id]")
            Assert.Equal("2:32896|3:640", String.Join("|", rows.Select(Function(r) r(0) & ":" & r(1))))
            Assert.Equal("CLOSED True | main menu shown True", Line(output, "CLOSED"))
        End Using
    End Sub

    <Fact>
    Public Sub Finance_records_giving_by_PIN_for_two_people_and_reopens_the_total()
        Using run = Families()
            For Each pin In {({1, 101}), ({2, 102}), ({3, 103})}
                run.Execute("INSERT INTO [tbl_pin] ([Person_id], [personal_pin]) VALUES (?, ?)", pin(0), pin(1))
            Next
            Dim output = run.Run(0, "finance", "1|Offering", "2026-12-13", "103|20", "999|5", "101|12.50")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Unable to find the P.I.N. number entered", output)
            Assert.Equal("REOPENED Smith John;101;12.50|Smith Mary;102;|Brown Ann;103;20.00 / Total received for 12/13/2026 = 32.50", Line(output, "REOPENED").Replace("$", ""))
            Assert.Equal("1:12.5|3:20", String.Join("|", run.Query("SELECT [person_id], [Data] FROM [tbl_finance_data] ORDER BY [person_id]").Select(Function(r) r(0) & ":" & r(1))))
        End Using
    End Sub

    <Fact>
    Public Sub Weekly_figures_entered_for_a_date_are_reopened_and_totalled_by_the_monthly_analysis()
        Using run = Families()
            Dim output = run.Run(0, "weekly", "2|Sunday|Offering;1|Building;1|Adults;2|Children;2", Date.Today.ToString("yyyy-MM-dd"), "250|120000|80.50", "45|12") ' this year, which the analysis shows
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Please enter an amount under $99,9999", output) ' 120000 refused, 80.50 entered in its place
            Assert.StartsWith("REOPENED Offering;$250.00;1|Building;$80.50;2 / Adults;45;3|Children;12;4 / ", Line(output, "REOPENED"))
            Assert.EndsWith("Attendance Total = 57", Line(output, "REOPENED"))
            Assert.Equal("1:250|2:80.5|3:45|4:12", String.Join("|", run.Query("SELECT [Group_id], [amount] FROM [tbl_weekly_amount] ORDER BY [Group_id]").Select(Function(r) r(0) & ":" & r(1))))
            Assert.Contains(Date.Today.Year & " Calendar Year (Sunday project)|Group|Jan|", output)
            Assert.Contains("|Offering|$250|$250|Building|$80|$80|Adults|45|45|Children|12|12|Finance Total|Attendance Total|$330|57|", Line(output, "PAGE 1")) ' its month and the year
        End Using
    End Sub

    <Fact>
    Public Sub Weekly_notes_open_for_the_date_selected_in_a_new_session()
        Using run = Families()
            Dim output = run.Run(0, "weekly", "2|Sunday|Offering;1|Adults;2", "2026-12-13", "250", "45")
            Assert.DoesNotContain("ERROR", output)
            output = run.Run(0, "weekly notes", "")
            Assert.DoesNotContain("ERROR", output)
            Assert.Equal("SELECTED 12/13/2026", Line(output, "SELECTED"))
            Assert.StartsWith("NOTES 12/13/2026", Line(output, "NOTES"))
        End Using
    End Sub

    <Fact>
    Public Sub Roll_setup_names_the_events_and_absence_in_the_order_chosen_and_the_roll_lists_them_so()
        Using run = Families()
            Dim output = run.Run(0, "roll setup", "0|Sunday|Morning", "Morning Service", "Evening", "Away")
            Assert.DoesNotContain("ERROR", output)
            Assert.Equal("PROJECTS Sunday / Morning", Line(output, "PROJECTS"))
            Assert.Contains("MESSAGE For changing the display order within the Roll program you need to have a total of two or more", output) ' one name only
            Assert.Contains(vbLf & "ORDER Morning" & vbLf, output)
            Assert.Contains(vbLf & "ORDER Morning Service|Evening|Away" & vbLf, output) ' the new names; Away is then moved up
            Assert.Equal("ROLL Morning Service|Away|Evening", Line(output, "ROLL"))
            Assert.Equal("Morning Service|Evening|Away|1|3|2", String.Join("|", run.Query("SELECT [service1], [service2], [absent1], [Location1], [Location2], [Location8] FROM [tbl_roll_setup]").Single()))
        End Using
    End Sub

    ''' <summary>
    ''' A roll project made in the setup window, with no Display Order, then Ann marked at Morning and John at
    ''' Evening in the Roll window: Last Attendance lists each one's last event and date.
    ''' </summary>
    <Fact>
    Public Sub Last_attendance_lists_each_persons_last_event_of_a_project_made_in_setup()
        Using run = Families()
            Dim output = run.Run(0, "roll", "0|Sunday Roll|Morning|Evening||||||Sick", "2026-12-17", "0|0", "0|1")
            output &= run.Run(0, "roll report", "", "R804")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("|Brown|Ann|Children|12/17/2026|Morning|0|Smith|John|Children|12/17/2026|Evening|0|", Line(output, "PAGE 1"))
        End Using
    End Sub

    <Fact>
    Public Sub Roll_unmarking_a_person_deletes_their_record_and_a_used_date_is_refused_as_new()
        Using run = Families()
            run.Execute("INSERT INTO [tbl_roll_date] ([Roll_date_id], [roll_project_id], [roll_date]) VALUES (5, 1, #2026-12-06#)")
            run.Execute("INSERT INTO [tbl_roll_attendance] ([person_id], [roll_date_id], [Attendance]) VALUES (3, 5, '640')") ' Ann: Morning
            run.Execute("INSERT INTO [tbl_roll_attendance] ([person_id], [roll_date_id], [Attendance]) VALUES (1, 5, '32896')") ' John: Evening
            Dim output = run.Run(0, "roll again", "0|Sunday|Morning|Evening", "2026-12-06")
            Assert.DoesNotContain("ERROR", output)
            Assert.Equal("PRESENT Brown Ann|Smith John", Line(output, "PRESENT"))
            Assert.Equal("MARKED Smith John / Brown Ann|Smith Mary", Line(output, "MARKED"))
            Assert.Contains("MESSAGE This date has already been used", output)
            Assert.Equal("1:32896", String.Join("|", run.Query("SELECT [person_id], [Attendance] FROM [tbl_roll_attendance]").Select(Function(r) r(0) & ":" & r(1))))
            Assert.Equal(1, run.Query("SELECT * FROM [tbl_roll_date]").Count)
        End Using
    End Sub

    <Fact>
    Public Sub Finance_amounts_changed_on_a_reopened_date_update_their_records_and_a_zero_deletes_one()
        Using run = Families()
            For Each pin In {({1, 101}), ({2, 102}), ({3, 103})}
                run.Execute("INSERT INTO [tbl_pin] ([Person_id], [personal_pin]) VALUES (?, ?)", pin(0), pin(1))
            Next
            run.Execute("INSERT INTO [tbl_finance_date] ([Finance_date_id], [Finance_project_id], [finance_date]) VALUES (7, 1, #2026-12-06#)")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (7, 1, '12.5')")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (7, 3, '20')")
            Dim output = run.Run(0, "finance again", "1|Offering", "101|0", "103|35")
            Assert.DoesNotContain("ERROR", output)
            Assert.Equal("LOADED Brown Ann;103;$20.00|Smith John;101;$12.50|Smith Mary;102;", Line(output, "LOADED")) ' name order
            Assert.Equal("REOPENED Brown Ann;103;$35.00|Smith John;101;|Smith Mary;102;", Line(output, "REOPENED"))
            Assert.Equal("3:35", String.Join("|", run.Query("SELECT [person_id], [Data] FROM [tbl_finance_data]").Select(Function(r) r(0) & ":" & r(1))))
        End Using
    End Sub

    <Fact>
    Public Sub Roll_report_prints_who_attended_each_date_from_the_marked_roll()
        Using run = Families()
            run.Execute("INSERT INTO [tbl_roll_date] ([Roll_date_id], [roll_project_id], [roll_date]) VALUES (5, 1, #2026-12-06#)")
            run.Execute("INSERT INTO [tbl_roll_date] ([Roll_date_id], [roll_project_id], [roll_date]) VALUES (6, 1, #2026-12-13#)")
            run.Execute("INSERT INTO [tbl_roll_attendance] ([person_id], [roll_date_id], [Attendance]) VALUES (3, 5, '640')") ' Ann: Morning
            run.Execute("INSERT INTO [tbl_roll_attendance] ([person_id], [roll_date_id], [Attendance]) VALUES (1, 6, '32896')") ' John: Evening
            Dim output = run.Run(0, "roll report", "0|Sunday|Morning|Evening||||||Sick", "R802") ' attendance over a period
            Assert.DoesNotContain("ERROR", output)
            Dim page = Line(output, "PAGE 1")
            Assert.Contains("|12/06/2026|", page)
            Assert.Contains("|A = Sick|Name|12/13/2026|Total|Brown|Ann|1|1|Smith|John|A|Smith|Mary|", page) ' Ann at one event, John away sick
        End Using
    End Sub

    <Fact>
    Public Sub Finance_analysis_of_a_person_prints_their_giving_over_the_dates_chosen()
        Using run = Families()
            For Each pin In {({1, 101}), ({2, 102}), ({3, 103})}
                run.Execute("INSERT INTO [tbl_pin] ([Person_id], [personal_pin]) VALUES (?, ?)", pin(0), pin(1))
            Next
            run.Execute("INSERT INTO [tbl_finance_date] ([Finance_date_id], [Finance_project_id], [finance_date]) VALUES (7, 1, #2026-12-06#)")
            run.Execute("INSERT INTO [tbl_finance_date] ([Finance_date_id], [Finance_project_id], [finance_date]) VALUES (8, 1, #2026-12-13#)")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (7, 1, '12.5')")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (8, 1, '20')")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (8, 3, '7')")
            Dim output = run.Run(0, "finance analysis", "1|Offering", "0") ' John, the first in P.I.N. order
            Assert.DoesNotContain("ERROR", output)
            Assert.EndsWith("|Smith John|Total Amount Received|Average Amount|Lowest Non Zero Amount Received|Highest Amount Received|Start Date|End Date|Number of Records|12/06/2026|$16.25|$12.50|$20.00|$32.50|12/13/2026|2|12/06/2026|$12.50|12/13/2026|$20.00|Page: 1", Line(output, "PAGE 1"))
        End Using
    End Sub

    <Fact>
    Public Sub Finance_PIN_analysis_report_totals_each_persons_large_gifts_to_the_cent()
        Using run = Families()
            For Each pin In {({1, 101}), ({2, 102}), ({3, 103})}
                run.Execute("INSERT INTO [tbl_pin] ([Person_id], [personal_pin]) VALUES (?, ?)", pin(0), pin(1))
            Next
            run.Execute("INSERT INTO [tbl_finance_date] ([Finance_date_id], [Finance_project_id], [finance_date]) VALUES (7, 1, #2026-12-06#)")
            run.Execute("INSERT INTO [tbl_finance_date] ([Finance_date_id], [Finance_project_id], [finance_date]) VALUES (8, 1, #2026-12-13#)")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (7, 1, '77777.77')")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (8, 1, '77777.77')")
            Dim output = run.Run(0, "finance report", "1|Offering", "R602") ' P.I.N. Analysis
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("|$155,555.54|$77,777.77|", Line(output, "PAGE 1")) ' John's two gifts, to the cent
        End Using
    End Sub

    <Fact>
    Public Sub Dashboard_finance_lists_each_giver_and_analyses_the_one_double_clicked()
        Using run = Families()
            For Each pin In {({1, 101}), ({2, 102}), ({3, 103})}
                run.Execute("INSERT INTO [tbl_pin] ([Person_id], [personal_pin]) VALUES (?, ?)", pin(0), pin(1))
            Next
            run.Execute("INSERT INTO [tbl_finance_date] ([Finance_date_id], [Finance_project_id], [finance_date]) VALUES (7, 1, #2026-12-06#)")
            run.Execute("INSERT INTO [tbl_finance_date] ([Finance_date_id], [Finance_project_id], [finance_date]) VALUES (8, 1, #2026-12-13#)")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (7, 1, '12.5')")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (8, 1, '20')")
            run.Execute("INSERT INTO [tbl_finance_data] ([finance_date_id], [person_id], [Data]) VALUES (8, 3, '7')")
            ' The dashboard's settings with the gauges not shown at its start (Dashboard_Tests shows them).
            IO.File.WriteAllLines(run.Data & "Local_settings/Dashboard.dat", {"0", "0", "0", "0", "0", "0", "0", "0", "0", "1", "1", "0", "2", "0", "0"})
            Dim output = run.Run(0, "dashboard finance", "1|Offering", "2", "1") ' Mary, who gave nothing, then John
            Assert.DoesNotContain("ERROR", output)
            Assert.Equal("FINANCE 103;Brown;Ann;$7.00;$7.00;1|101;Smith;John;$32.50;$16.25;2|102;Smith;Mary;$0.00;$0.00;0 / $39.50", Line(output, "FINANCE"))
            Assert.Contains("MESSAGE There are no records to show.", output)
            Assert.Equal("ANALYSIS Analysis for John Smith / 12/06/2026;$12.50|12/13/2026;$20.00 / 2|$32.50|$16.25|$12.50|$20.00", Line(output, "ANALYSIS"))
        End Using
    End Sub
End Class
