''' <summary>
''' Rosters (main-menu entry 6) and Child Safe (entry 7), run in Areas_Host from 002's start on a
''' training database holding Smith (John, Mary) and Brown (Ann), with a roster event and a compliance set up.
''' </summary>
Public Class Roster_ChildSafe_Tests

    ''' <summary>The two families and a roster event: Sunday Service, duty Welcomers (at most 2 people; John, Mary and Ann on it), two dates.</summary>
    Private Shared Function Roster_Run() As Areas_Run
        Dim run = Families()
        run.Execute("INSERT INTO [tbl_roster_project] ([roster_project_id], [Roster_Project], [position1]) VALUES (1, 'Sunday Service', 1)")
        run.Execute("INSERT INTO [tbl_roster_duty] ([Duty_Id], [Roster_Project_id], [duty], [max_people], [max_team]) VALUES (1, 1, 'Welcomers', 2, 1)")
        For person As Integer = 1 To 3
            run.Execute("INSERT INTO [tbl_roster_people] ([duty_id], [person_id], [Roster_people_id]) VALUES (1, ?, ?)", person, 10 + person)
        Next
        run.Execute("INSERT INTO [tbl_roster_date] ([Date_id], [Roster_Project_Id], [Date1]) VALUES (1, 1, ?)", New Date(2027, 1, 3))
        run.Execute("INSERT INTO [tbl_roster_date] ([Date_id], [Roster_Project_Id], [Date1]) VALUES (2, 1, ?)", New Date(2027, 1, 10))
        Return run
    End Function

    ''' <summary>The email queue's folders, John's and Mary's addresses, and the email setup's one row.</summary>
    Private Shared Sub Email_Setup(run As Areas_Run)
        run.Execute("UPDATE [tbl_personal_details] SET [Personal_Email] = ? WHERE [Person_ID] = ?", "john@church.test", 1)
        run.Execute("UPDATE [tbl_personal_details] SET [Personal_Email] = ? WHERE [Person_ID] = ?", "mary@church.test", 2)
        Dim global_file As String = run.Data & "Training/Global/" & SOLTEREL.Global_DB
        IO.File.Copy(run.App & "master/" & SOLTEREL.Global_DB, global_file)
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & global_file)
            con.Open()
            Call New OleDb.OleDbCommand("UPDATE [Tbl_Email_Setup] SET [SMTP] = '127.0.0.1', [Port] = 25, [Email_Address] = 'office@church.test', [Your_Name] = 'Ann Office', [Server_Authentication] = '0'", con).ExecuteNonQuery() ' the email setup's one row
        End Using
    End Sub

    ''' <summary>The installation with its two families and their surnames.</summary>
    Private Shared Function Families() As Areas_Run
        Dim run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith')")
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (2, 'Brown')")
        Return run
    End Function

    <Fact>
    Public Sub A_roster_is_built_for_a_date_and_duty_and_a_person_added_twice_is_refused()
        Using run = Roster_Run()
            Dim output As String = run.Run(6, "roster", "Smith John", "Brown Ann", "Brown Ann")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("DUTIES Welcomers", output)
            Assert.Contains("AVAILABLE Smith John|Smith Mary|Brown Ann", output)
            Assert.Contains("MESSAGE This person has already been selected", output)
            Assert.Contains("SELECTED Smith John|Brown Ann", output)
            Dim rows = run.Query("SELECT [Roster_people_id], [Date_id] FROM [tbl_roster_build] ORDER BY [Roster_people_id]")
            Assert.Equal({"11 1", "13 1"}, rows.Select(Function(r) String.Join(" ", r)))
        End Using
    End Sub

    <Fact>
    Public Sub The_roster_rules_ask_before_an_absent_person_or_one_over_the_duty_s_maximum_is_added()
        Using run = Roster_Run()
            run.Execute("INSERT INTO [tbl_roster_absence] ([Roster_people_id], [absent_from], [absent_to]) VALUES (12, ?, ?)", New Date(2027, 1, 1), New Date(2027, 1, 5))
            Dim output As String = run.Run(6, "roster", "analysis", "Smith Mary", "Smith John", "Brown Ann", "Smith Mary")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Smith Mary is not available for this duty between", output) ' answered No: not added
            Assert.Contains("MESSAGE The Maximum amount of people that has been set for this duty has been reached", output)
            Assert.Contains("SELECTED Smith John|Brown Ann", output)
        End Using
    End Sub

    <Fact>
    Public Sub Emailing_the_participants_of_a_date_queues_one_email_each_for_the_email_program()
        Using run = Roster_Run()
            Email_Setup(run)
            run.Run(6, "auto build") ' John and Mary on the first date, John and Ann on the second
            Dim output As String = run.Run(6, "email", "Roster reminder", "Dear [Given], you are on [Roster_Event_Duty]")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Matches("SEND True;Smith;John;1;1;\S+;john@church\.test;Personal Email;;Sunday Service \\ Welcomers / NONE Brown;Ann;3;\S+\r?\n", output) ' the later date, listed first
            Assert.Contains("MESSAGE Please enter a subject for this email before sending it.", output)
            Assert.Contains("RETURNED ", output) ' the reminder window, closed, returns from its ShowDialog
            Dim queued = Directory.GetFiles(run.Data & "Local_settings/Email_Queue/Email_To_Send", "*.Qml").Select(Function(f) IO.File.ReadAllText(f)).ToList()
            Assert.NotEmpty(queued) ' to John only: Ann has no address, Mary is on the other date
            Assert.All(queued, Sub(q) Assert.Contains("To: John Smith <john@church.test>", q))
            Assert.Contains("Subject: Roster reminder", queued(0))
            Assert.Contains("Dear John, you are on Sunday Service \ Welcomers", queued(0))
        End Using
    End Sub

    <Fact>
    Public Sub Auto_build_fills_each_date_s_duty_least_rostered_first_and_reports_how_often_each_is_on()
        Using run = Roster_Run()
            Dim output As String = run.Run(6, "auto build")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE You have chosen to build a roster from scratch", output)
            Dim rows = run.Query("SELECT [Date_id], [Roster_people_id] FROM [tbl_roster_build] ORDER BY [Date_id], [Roster_people_id]")
            Assert.Equal({"1 11", "1 12", "2 11", "2 13"}, rows.Select(Function(r) String.Join(" ", r))) ' the second date: Ann, not yet on, first
            Assert.Contains("PAGE 1 Ann|Sunday Service \ Welcomers|Brown|1 X|Smith|John|Sunday Service \ Welcomers|2 X|Smith|Mary|Sunday Service \ Welcomers|1 X|Page: 1", output) ' how often each is on
        End Using
    End Sub

    <Fact>
    Public Sub Auto_build_s_options_set_and_closed_by_their_own_button_after_roster_clearance_are_what_the_build_runs_with()
        Using run = Roster_Run()
            run.Execute("INSERT INTO [tbl_roster_absence] ([Roster_people_id], [absent_from], [absent_to]) VALUES (12, ?, ?)", New Date(2027, 1, 1), New Date(2027, 1, 5))
            Dim output As String = run.Run(6, "clearance, auto build", "Enable Absence", "Find Alphabetically Z-A") ' Mary away for the first date; absence unticked in the options
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("DONE", output)
            Dim rows = run.Query("SELECT [Date_id], [Roster_people_id] FROM [tbl_roster_build] ORDER BY [Date_id], [Roster_people_id]")
            Assert.Equal({"1 11", "1 12", "2 12", "2 13"}, rows.Select(Function(r) String.Join(" ", r))) ' Mary on the first date all the same; on the second Ann, then of the two once on, Smith Mary before Smith John
        End Using
    End Sub

    ''' <summary>
    ''' As a new user makes them (the families by Add a Family, Sunday Service's Welcomers in the roster settings,
    ''' John, Mary and Ann added to the duty, today's date built, the team Leaders of John and Ann in Add Teams to Duties),
    ''' Auto Build filled using teams and found A-Z rosters the team's people on the date, and not Mary.
    ''' </summary>
    <Fact>
    Public Sub Auto_build_by_teams_A_Z_rosters_the_team_s_people()
        Using run As New Areas_Run()
            Dim output As String = run.Run(0, "families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test")
            output &= run.Run(30, "setup", "event:Sunday Service", "duty:Welcomers", "tick:Sunday Service|Welcomers|3")
            output &= run.Run(6, "teams", "Smith John", "Smith Mary", "Brown Ann", "Leaders|Smith John|Brown Ann")
            Assert.Contains("TEAM Leaders Members: Smith John|Brown Ann" & vbLf, output.Replace(vbCr, ""))
            output &= run.Run(6, "auto build", "Fill using Teams", "Find Alphabetically A-Z")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Dim rows = run.Query("SELECT p.[Name] FROM (([tbl_roster_build] AS b INNER JOIN [tbl_roster_people] AS r ON b.[Roster_people_id] = r.[Roster_people_id]) INNER JOIN [tbl_roster_date] AS d ON b.[Date_id] = d.[date_id]) INNER JOIN [tbl_people] AS p ON r.[person_id] = p.[Person_ID] WHERE d.[Date1] = ? ORDER BY p.[Name]", Today)
            Assert.Equal({"Ann", "John"}, rows.Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    ''' <summary>
    ''' As a new user makes them (Add a Family, the roster settings, John and Ann added to Welcomers, today's date built),
    ''' John and Ann rostered on Welcomers by hand: the Dashboard's Roster for that date shows both, each on a line that its row holds.
    ''' </summary>
    <Fact>
    Public Sub The_dashboard_s_roster_for_a_date_shows_every_person_on_a_duty()
        Using run As New Areas_Run()
            Dim output As String = run.Run(0, "families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test")
            output &= run.Run(30, "setup", "event:Sunday Service", "duty:Welcomers", "tick:Sunday Service|Welcomers|3")
            output &= run.Run(6, "teams", "Smith John", "Brown Ann", "Leaders")
            output &= run.Run(6, "dashboard day", "Smith John", "Brown Ann")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("DAY Welcomers;Smith John|;Brown Ann" & vbLf, output.Replace(vbCr, ""))
        End Using
    End Sub

    ''' <summary>
    ''' As a new user makes them, Ann added to Welcomers with Add '& Family' ticked and John without, both rostered on
    ''' today's date by hand: the Dashboard's Roster for that date shows "+ Family" after Ann alone.
    ''' </summary>
    <Fact>
    Public Sub The_roster_for_a_date_shows_plus_family_after_a_person_added_with_their_family()
        Using run As New Areas_Run()
            Dim output As String = run.Run(0, "families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test")
            output &= run.Run(30, "setup", "event:Sunday Service", "duty:Welcomers", "tick:Sunday Service|Welcomers|3")
            output &= run.Run(6, "teams", "Smith John", "Brown Ann + Family", "Leaders")
            output &= run.Run(6, "dashboard day", "Smith John", "Brown Ann + Family")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("DAY Welcomers;Smith John|;Brown Ann + Family" & vbLf, output.Replace(vbCr, ""))
        End Using
    End Sub

    <Fact>
    Public Sub A_filter_saved_with_its_mapping_is_retrieved_with_it_after_a_reset()
        Using run = Roster_Run()
            Dim output As String = run.Run(6, "filters", "Prospects")
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE The filter has been saved as 'Prospects'", output)
            Assert.Contains("RESET PROSPECT False MAPPING False", output)
            Assert.Contains("MESSAGE Filter 'Prospects' has been loaded", output)
            Assert.Contains("FILTER PROSPECT True MAPPING True 12 A1 B12", output)
        End Using
    End Sub

    <Fact>
    Public Sub The_roster_view_loads_before_its_options_are_opened_and_the_options_set_and_closed_by_their_own_button_are_what_it_loads_with()
        Using run = Roster_Run()
            run.Execute("INSERT INTO [tbl_roster_build] ([Roster_people_id], [Date_id]) VALUES (11, 1)")
            run.Execute("INSERT INTO [tbl_roster_master_duty] ([master_duty_id], [master_duty]) VALUES (1, 'Welcomers')") ' the duty's name, as the settings keep it
            run.Execute("UPDATE [tbl_roster_duty] SET [master_duty_id] = 1")
            Dim output As String = run.Run(6, "view")
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("VIEW John Smith", output) ' the view's fonts and sizes read from the options before they were opened
            Assert.Contains("TITLE BOLD True", output)
            Assert.Contains("DONE", output)
        End Using
    End Sub

    ''' <summary>John rostered on the first date by the roster build; Roster > View / Edit loaded for one person (Individual).</summary>
    <Fact>
    Public Sub The_roster_view_for_one_person_uncovers_the_grid_when_the_picker_is_cancelled_and_keeps_to_that_person_after_a_cell_edit()
        Using run = Roster_Run()
            run.Execute("INSERT INTO [tbl_roster_master_duty] ([master_duty_id], [master_duty]) VALUES (1, 'Welcomers')") ' the duty's name, as the settings keep it
            run.Execute("UPDATE [tbl_roster_duty] SET [master_duty_id] = 1")
            run.Run(6, "roster", "Smith John")
            Dim output As String = run.Run(6, "view individual")
            Assert.Contains("CLOSED COVERED False ROWS 0", output)
            Assert.Contains("CANCELLED COVERED False ROWS 0", output)
            Assert.Contains("CELL John Smith" & vbLf, output.Replace(vbCr, ""))
            Assert.Equal(2, run.Query("SELECT [Roster_people_id] FROM [tbl_roster_build] WHERE [Date_id] = 1").Count)
        End Using
    End Sub

    ''' <summary>Smith (John born in March, Mary) and Brown (Ann born in November, Tom) by Add a Family, their births on Personal Details.</summary>
    <Fact>
    Public Sub Quick_date_prints_its_report_and_leaves_no_hidden_sort_window_behind()
        Using run As New Areas_Run()
            run.Run(1, "alert family", "Smith|John|Mary|03/14/1980")
            run.Run(1, "alert family", "Brown|Ann|Tom|11/02/1975")
            Dim output As String = run.Run(6, "quick date", "Family File Create Date", "Birth Date|By Month")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("PAGE 1 .*Brown.*Smith", output)
            Assert.Matches("PAGE 1 Smith\|John\|03/14/1980\|John\|\d+\|Brown\|Ann\|11/02/1975\|Ann\|\d+\|Page: 1", output) ' by month, with their ages
            Assert.Contains("SORT LEFT OPEN False", output)
        End Using
    End Sub

    <Fact>
    Public Sub Roster_emails_are_queued_for_the_rostered_people_with_no_other_roster_report_run_first_and_Roster_History_lists_them()
        Using run = Roster_Run()
            run.Execute("INSERT INTO [tbl_roster_build] ([Roster_people_id], [Date_id]) VALUES (11, 1)")
            run.Execute("INSERT INTO [tbl_roster_build] ([Roster_people_id], [Date_id]) VALUES (13, 2)")
            run.Execute("INSERT INTO [tbl_roster_master_duty] ([master_duty_id], [master_duty]) VALUES (1, 'Welcomers')") ' the duty's name, as the settings keep it
            run.Execute("UPDATE [tbl_roster_duty] SET [master_duty_id] = 1")
            Email_Setup(run)
            Dim output As String = run.Run(6, "email roster", "Your roster", "Dear all, your roster is attached.")
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("SEND Smith John john@church.test", output) ' Ann has no address
            Assert.Contains("MESSAGE The emails have been created and sent to the email 'Queue'", output)
            Dim queued = Directory.GetFiles(run.Data & "Local_settings/Email_Queue/Email_To_Send", "*.Qml").Select(Function(f) IO.File.ReadAllText(f)).ToList()
            Assert.Single(queued)
            Assert.Contains("To: John Smith <john@church.test>", queued(0))
            Assert.Contains("Subject: Your roster", queued(0))
            Assert.Matches("HISTORY \d+/\d+/\d{4} [^|/]+ / PRINTED \r?\n", output) ' the sent roster, by its date and time
            Assert.Contains("HISTORY SHOWS 1 page(s)", output)
        End Using
    End Sub

    ''' <summary>Mary, deceased, is rostered after John: her email carries no personal roster, nor John's.</summary>
    <Fact>
    Public Sub A_roster_email_to_a_deceased_member_after_another_carries_no_personal_roster_of_the_other()
        Using run = Roster_Run()
            run.Execute("INSERT INTO [tbl_roster_build] ([Roster_people_id], [Date_id]) VALUES (11, 1), (12, 1)")
            run.Execute("UPDATE [tbl_people] SET [Decease] = -1 WHERE [Person_ID] = 2")
            run.Execute("INSERT INTO [tbl_roster_master_duty] ([master_duty_id], [master_duty]) VALUES (1, 'Welcomers')")
            run.Execute("UPDATE [tbl_roster_duty] SET [master_duty_id] = 1")
            Email_Setup(run)
            Dim output As String = run.Run(6, "email roster", "Your roster", "Dear all, your roster is attached.")
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("SEND Smith John john@church.test|Smith Mary mary@church.test", output)
            Dim queued = Directory.GetFiles(run.Data & "Local_settings/Email_Queue/Email_To_Send", "*.Qml").Select(Function(f) IO.File.ReadAllText(f)).ToList()
            Assert.Equal(2, queued.Count)
            Assert.Contains("Personal_Roster.pdf", queued.Single(Function(q) q.Contains("<john@church.test>")))
            Assert.DoesNotContain("Personal_Roster.pdf", queued.Single(Function(q) q.Contains("<mary@church.test>")))
        End Using
    End Sub

    <Fact>
    Public Sub Roster_settings_save_two_events_with_their_duties_an_empty_name_refused()
        Using run = Families()
            Dim output As String = run.Run(30, "setup", "event:", "event:Sunday Service", "event:Youth Night", "duty:Welcomers", "duty:Readers",
                                           "tick:Sunday Service|Welcomers|3", "tick:Sunday Service|Readers|1", "tick:Youth Night|Welcomers|2")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Please enter a Roster Event Description first", output)
            Assert.Contains("SETUP Sunday Service|Youth Night / Welcomers|Readers", output)
            Dim rows = run.Query("SELECT p.[Roster_Project], d.[duty], d.[max_people] FROM [tbl_roster_duty] AS d INNER JOIN [tbl_roster_project] AS p ON d.[Roster_Project_id] = p.[roster_project_id] ORDER BY p.[position1], d.[duty]")
            Assert.Equal({"Sunday Service Readers 1", "Sunday Service Welcomers 3", "Youth Night Welcomers 2"}, rows.Select(Function(r) String.Join(" ", r)))
        End Using
    End Sub

    ''' <summary>A duty unticked from an event in Roster Settings is gone once saved.</summary>
    <Fact>
    Public Sub Roster_settings_unticking_a_duty_from_an_event_removes_it()
        Using run = Families()
            run.Run(30, "setup", "event:Sunday Service", "duty:Welcomers", "duty:Readers", "tick:Sunday Service|Welcomers|3", "tick:Sunday Service|Readers|1")
            Dim output As String = run.Run(30, "setup", "untick:Sunday Service|Readers")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Caution...", output)
            Assert.Equal({"Welcomers"}, run.Query("SELECT [duty] FROM [tbl_roster_duty]").Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Child_safe_records_applications_referees_incidents_and_an_expiry_alert_are_saved_and_loaded_back_a_wrong_date_refused()
        Using run = Families()
            run.Execute("INSERT INTO [tbl_careplus_compliance] ([compliance_id], [compliance]) VALUES (1, 'Youth Leaders')")
            run.Execute("INSERT INTO [tbl_careplus_risk] ([compliance_id], [Risk_id], [Risk]) VALUES (1, 1, 'Low')")
            run.Execute("INSERT INTO [tbl_careplus_risk] ([compliance_id], [Risk_id], [Risk]) VALUES (1, 2, 'High')")
            run.Execute("INSERT INTO [tbl_careplus_event] ([compliance_id], [event_id], [event]) VALUES (1, 1, 'Police Check Expires')")
            Dim output As String = run.Run(7, "childsafe", "Smith John|High|45/45/2027;2027-03-01", "Brown Ann|Low|2027-06-30", "application|Yes|Rev Grey", "referee|Tom|Reed|0400 111 222", "incident|Fell in the hall|Ann, two leaders", "schedule|30")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE A conditional flag is yet to be selected to filter on", output)
            Assert.Contains("MESSAGE The entered date is not in a correct date format.", output)
            Dim stored = run.Query("SELECT [person_id], [event_id], [event_date] FROM [tbl_careplus_store_event] ORDER BY [person_id]")
            Assert.Equal({"1 1 " & New Date(2027, 3, 1).ToString(), "3 1 " & New Date(2027, 6, 30).ToString()}, stored.Select(Function(r) String.Join(" ", r)))
            Assert.Equal({"1 2", "3 1"}, run.Query("SELECT [person_id], [risk_id] FROM [tbl_careplus_store_risk] ORDER BY [person_id]").Select(Function(r) String.Join(" ", r)))
            Assert.Equal("3 1 Rev Grey", String.Join(" ", run.Query("SELECT r.[person_id], d.[approval], d.[approved_by] FROM [tbl_careplus_application_records] AS r INNER JOIN [tbl_careplus_application_details] AS d ON r.[application_id] = d.[application_id]").Single()))
            Assert.Contains("MESSAGE An Alert already exists for this Compliance Type\Event combination.", output)
            Assert.Contains("ALERTS Youth Leaders;Police Check Expires;30", output)
            Assert.Equal("3 Tom Reed 0400 111 222", String.Join(" ", run.Query("SELECT r.[person_id], d.[given_name], d.[surname], d.[phone] FROM [tbl_careplus_referee_records] AS r INNER JOIN [tbl_careplus_referee_details] AS d ON r.[referee_id] = d.[referee_id]").Single()))
            Assert.Equal("3 Fell in the hall Ann, two leaders", String.Join(" ", run.Query("SELECT r.[person_id], d.[incident_reported], d.[People_involved] FROM [tbl_careplus_incident_records] AS r INNER JOIN [tbl_careplus_incident_details] AS d ON r.[incident_id_in] = d.[incident_id_in]").Single()))
            Assert.Equal("1 1 30", String.Join(" ", run.Query("SELECT [Compliance_id], [Events_Id], [Alert_Days] FROM [Tbl_Alerts_Careplus]").Single()))
            Assert.Matches("RECORD Smith John \| High \| Police Check Expires \S*2027 \|  \| 0\r?\n", output) ' loaded back on choosing him again
        End Using
    End Sub
    <Fact>
    Public Sub Child_safe_settings_save_two_compliances_with_their_risks_and_events_a_remove_of_nothing_refused()
        Using run = Families()
            Dim output As String = run.Run(31, "setup", "compliance:Youth Leaders", "compliance:Creche", "select:Youth Leaders", "delete",
                                           "risk:Low", "risk:High", "event:Police Check Expires", "select:Creche", "risk:Medium")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Please select an item to remove first", output)
            Assert.Contains("SETUP Youth Leaders|Creche", output)
            Dim risks = run.Query("SELECT c.[compliance], r.[Risk] FROM [tbl_careplus_risk] AS r INNER JOIN [tbl_careplus_compliance] AS c ON r.[compliance_id] = c.[compliance_id] ORDER BY c.[compliance], r.[Position1]")
            Assert.Equal({"Creche Medium", "Youth Leaders Low", "Youth Leaders High"}, risks.Select(Function(r) String.Join(" ", r)))
            Assert.Equal("Youth Leaders Police Check Expires", String.Join(" ", run.Query("SELECT c.[compliance], e.[event] FROM [tbl_careplus_event] AS e INNER JOIN [tbl_careplus_compliance] AS c ON e.[compliance_id] = c.[compliance_id]").Single()))
        End Using
    End Sub
    <Fact>
    Public Sub A_child_safe_user_renamed_keeps_the_password()
        Using run = Families()
            Dim output As String = run.Run(31, "setup", "user:Ann:pw1", "select user:Ann", "user:Anne:pw1")
            Assert.DoesNotContain("MESSAGE This password has already been used", output)
            Assert.Equal("Anne", String.Join(" ", run.Query("SELECT [user_name] FROM [tbl_careplus_security] WHERE [user_password] = ?", "pw1").Single()))
        End Using
    End Sub

    ''' <summary>
    ''' The team Leaders of John and Ann made in Add Teams to Duties, Mary (not in it) its leader; the Church Roster's
    ''' Team Setup shows its Members and leader by name.
    ''' </summary>
    <Fact>
    Public Sub Team_Setup_Members_names_the_team_s_people_and_leader()
        Using run As New Areas_Run()
            run.Run(0, "families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test")
            run.Run(30, "setup", "event:Sunday Service", "duty:Welcomers", "tick:Sunday Service|Welcomers|3")
            run.Run(6, "teams", "Smith John", "Brown Ann", "Leaders|Smith John|Brown Ann|outside Mary")
            Dim output As String = run.Run(6, "reports", "Church Roster", "members")
            Assert.Contains("MEMBERS Leaders (Sunday Service)/Leader : Mary Smith/: John Smith|Ann Brown" & vbLf, output.Replace(vbCr, ""))
        End Using
    End Sub

    ''' <summary>The families by Add a Family (or the family step and families given), Sunday Service's Welcomers in the roster settings, John and Ann added to it, and its team (name|members|outside NAME) made in Add Teams to Duties.</summary>
    Private Shared Function Team_Run(team As String, ParamArray families As String()) As Areas_Run
        Dim run As New Areas_Run()
        run.Run(0, If(families.Length > 0, families, {"families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test"}))
        run.Run(30, "setup", "event:Sunday Service", "duty:Welcomers", "tick:Sunday Service|Welcomers|3")
        run.Run(6, "teams", "Smith John", "Brown Ann", team)
        Return run
    End Function

    <Fact>
    Public Sub Teams_ordered_by_person_names_each_member_with_the_team()
        Using run = Team_Run("Leaders|Smith John|Brown Ann")
            Dim output As String = run.Run(6, "reports", "Teams Ordered by Person")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1 Roster Team Report|Brown|Ann|Sunday Service \ Welcomers \ Leaders|Smith|John|Sunday Service \ Welcomers \ Leaders|Page: 1", output)
        End Using
    End Sub

    <Fact>
    Public Sub Teams_ordered_by_team_names_the_team_s_members_and_outside_leader()
        Using run = Team_Run("Leaders|Smith John|Brown Ann|outside Mary")
            Dim output As String = run.Run(6, "reports", "Teams Ordered by Team")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("PAGE 1 Roster Team Report\|Sunday Service \\ Welcomers \\ Leaders  \(Leader : Mary.Smith\)\|John.Smith, Ann.Brown, \|Page: 1", output) ' a given name and surname joined by a non-breaking space
        End Using
    End Sub

    ''' <summary>A team with Mary its outside leader and no members: Team Setup's Members shows its name and leader.</summary>
    <Fact>
    Public Sub Team_Setup_Members_of_a_team_without_members_names_its_outside_leader()
        Using run = Team_Run("Gamma|outside Mary")
            Dim output As String = run.Run(6, "reports", "Church Roster", "members")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MEMBERS Gamma (Sunday Service)/Leader : Mary Smith/: " & vbLf, output.Replace(vbCr, ""))
        End Using
    End Sub

    <Fact>
    Public Sub The_church_roster_report_asks_its_pre_flight_options_a_design_saved_there_loads_its_phone_contacts_back_then_prints_each_date_s_people()
        Using run = Roster_Run()
            run.Execute("INSERT INTO [tbl_roster_build] ([Roster_people_id], [Date_id]) VALUES (11, 1)")
            run.Execute("INSERT INTO [tbl_roster_build] ([Roster_people_id], [Date_id]) VALUES (13, 1)")
            run.Execute("INSERT INTO [tbl_roster_build] ([Roster_people_id], [Date_id]) VALUES (12, 2)")
            run.Execute("INSERT INTO [tbl_roster_master_duty] ([master_duty_id], [master_duty]) VALUES (1, 'Welcomers')") ' the duty's name, as the settings keep it
            run.Execute("UPDATE [tbl_roster_duty] SET [master_duty_id] = 1")
            Dim output As String = run.Run(6, "reports", "Church Roster")
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Please select a Duty before continuing", output)
            Assert.Contains("CONTACT True Family Mobile+|Personal Mobile+|Family Phone-|Business Phone+ BESIDE True", output) ' the design's order, reset before its Load
            Assert.Contains("DATES 0 1", output) ' the design's start and finish dates, changed before its Load
            Assert.Matches("PREFLIGHT Welcomers / \S+\|\S+\r?\n", output) ' the duty and the event's two dates offered, Team Setup closed by its own button
            Assert.Matches("PAGE 1 \S+\r?\|Sunday Service\|\s*\|Welcomers: John Smith\r?\|Ann Brown\|\S+\r?\|Sunday Service\|\s*\|Welcomers: Mary Smith\|Page: 1\r?\n", output) ' a row a date, its people under the duty
        End Using
    End Sub

    ''' <summary>Roster Setup's name format Surname, Given Name with the phone contacts on: John's name reads surname, given name, then his mobile beside it.</summary>
    <Fact>
    Public Sub The_church_roster_with_surname_first_names_puts_the_phone_after_the_given_name()
        Using run = Roster_Run()
            run.Execute("UPDATE [tbl_personal_details] SET [Mobile_Phone] = ? WHERE [Person_ID] = ?", "0400111222", 1)
            run.Execute("INSERT INTO [tbl_roster_build] ([Roster_people_id], [Date_id]) VALUES (11, 1)")
            run.Execute("INSERT INTO [tbl_roster_master_duty] ([master_duty_id], [master_duty]) VALUES (1, 'Welcomers')")
            run.Execute("UPDATE [tbl_roster_duty] SET [master_duty_id] = 1")
            Dim output As String = run.Run(6, "reports", "Church Roster", "surname first")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("\|Welcomers: Smith.John.0400111222\|", output)
        End Using
    End Sub

    ''' <summary>Roster Setup's message and Team Setup's teams, chosen there for after the grid, printed after the dates.</summary>
    <Fact>
    Public Sub The_church_roster_prints_the_chosen_teams_and_the_message_after_the_dates()
        Using run = Team_Run("Leaders|Smith John|Brown Ann|outside Mary")
            Dim output As String = run.Run(6, "reports", "Church Roster", "members", "message:Please swap with a friend if you can't come")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("PAGE 1 .*\|Sunday Service\|.*Ann.Brown.*\|Please swap with a friend if you can't come\|Page: 1", output)
        End Using
    End Sub

    ''' <summary>Team_Run's event and a second, Vesper Hour, with its team Night Crew (Mary its outside leader): both events ticked in turn, Team Setup and the Church Roster name each team with its own event.</summary>
    <Fact>
    Public Sub The_church_roster_names_the_second_event_s_team_with_its_own_event()
        Using run = Team_Run("Leaders|Smith John|Brown Ann")
            run.Run(30, "setup", "event:Vesper Hour", "duty:Lector", "tick:Vesper Hour|Lector|3")
            run.Run(6, "teams", "event:Vesper Hour", "Night Crew|outside Mary")
            Dim output As String = run.Run(6, "reports", "Church Roster", "members", "event name")
            Assert.Contains("MEMBERS Night Crew (Vesper Hour)/", output)
            Assert.Matches("\|Sunday Service \\ Leaders\s.*\|Vesper Hour \\ Night Crew\s", output)
        End Using
    End Sub

    <Fact>
    Public Sub The_absence_report_prints_the_absences_of_each_absent_person_under_their_duty()
        Using run = Roster_Run()
            run.Execute("INSERT INTO [tbl_roster_absence] ([Roster_people_id], [absent_from], [absent_to]) VALUES (12, ?, ?)", New Date(2027, 1, 1), New Date(2027, 1, 5))
            run.Execute("INSERT INTO [tbl_roster_absence] ([Roster_people_id], [absent_from], [absent_to]) VALUES (13, ?, ?)", New Date(2027, 2, 1), New Date(2027, 2, 7))
            Dim output As String = run.Run(6, "reports", "Absence")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Please choose a Duty before continuing", output)
            Assert.Contains("PREFLIGHT Sunday Service \ Welcomers", output)
            Assert.Matches("PAGE 1 Roster Absence Report\|Brown\|Ann\|Sunday Service \\ Welcomers\|Not Available between \S*2027 to \S*2027,\|Smith\|Mary\|Sunday Service \\ Welcomers\|Not Available between \S*2027 to \S*2027,\|Page: 1\r?\n", output) ' John, with no absence, left out
        End Using
    End Sub

    <Fact>
    Public Sub Duty_Ordered_by_Person_prints_each_person_on_a_duty_with_the_duty()
        Using run = Team_Run("Leaders")
            Dim output As String = run.Run(6, "reports", "Duty Ordered by Person")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1 Roster Duty Participation Report|Brown|Ann|Sunday Service \ Welcomers|Smith|John|Sunday Service \ Welcomers|Page: 1", output) ' Mary, not on the duty, left out
        End Using
    End Sub

    ''' <summary>Team_Run's roster, the families made with their contacts (John with a mobile and an email, Ann with no mobile).</summary>
    Private Shared Function Contacts_Run() As Areas_Run
        Return Team_Run("Leaders|Smith John|Brown Ann", "family contacts", "Smith|John|Mary|smith@church.test|0400 000 100|john@church.test|0411 000 001", "Brown|Ann|Tom|brown@church.test||ann@church.test")
    End Function

    <Fact>
    Public Sub Duty_Ordered_by_Person_with_Contact_Details_prints_a_person_s_mobile_and_email()
        Using run = Contacts_Run()
            Dim output As String = run.Run(6, "reports", "Duty Ordered by Person with Contact Details")
            Assert.Matches("\|Smith\|John\|Home Mobile: 0400 000 100\r?\|Personal Mobile: 0411 000 001\r?\|Family Email: smith@church.test\r?\|Personal Email: john@church.test\|Sunday Service \\ Welcomers\|", output) ' under his name, before his duty
        End Using
    End Sub

    <Fact>
    Public Sub Teams_Ordered_by_Person_with_Contact_Details_prints_a_person_s_mobile_and_email()
        Using run = Contacts_Run()
            Dim output As String = run.Run(6, "reports", "Teams Ordered by Person with Contact Details")
            Assert.Matches("\|Smith\|John\|Home Mobile: 0400 000 100\r?\|Personal Mobile: 0411 000 001\r?\|Family Email: smith@church.test\r?\|Personal Email: john@church.test\|Sunday Service \\ Welcomers \\ Leaders\|", output) ' under his name, before his duty
        End Using
    End Sub

    <Fact>
    Public Sub Duty_Ordered_by_Duty_prints_each_duty_with_its_people()
        Using run = Team_Run("Leaders")
            Dim output As String = run.Run(6, "reports", "Duty Ordered by Duty")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("PAGE 1 Roster Duty Participation Report\|Sunday Service \\ Welcomers\|John.Smith, Ann.Brown, \|Page: 1", output)
        End Using
    End Sub

    ''' <summary>John and Ann on Welcomers (Team_Run); Set Associations for John names Ann with her duty and event, and Associations Only names her, ticked, on the list she was ticked on.</summary>
    <Fact>
    Public Sub Set_Associations_lists_the_other_people_with_their_duty_and_event()
        Using run = Team_Run("Leaders")
            Dim output As String = run.Run(6, "associations").Replace(vbCr, "")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("EVENT Welcomers \ Brown Ann" & vbLf, output)
            Assert.Contains("ALL Sunday Service \ Welcomers \ Brown Ann" & vbLf, output)
            Assert.Contains("ONLY Sunday Service \ Welcomers \ Brown Ann / NEVER " & vbLf, output)
            Assert.Contains("ONLY  / NEVER Sunday Service \ Welcomers \ Brown Ann" & vbLf, output)
        End Using
    End Sub

    <Fact>
    Public Sub A_comment_and_a_date_memo_are_saved_and_loaded_back_a_comment_without_a_date_refused()
        Using run = Roster_Run()
            Dim output As String = run.Run(6, "notes", "Bring the keys", "Hall booked till noon")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Please select a date first before adding a comment to the roster", output)
            Assert.Contains("SELECTED Bring the keys", output)
            Assert.Matches("NOTES \S+ / Hall booked till noon\r?\n", output) ' reopened
            Assert.Equal("1 1 Bring the keys", String.Join(" ", run.Query("SELECT [date_id], [duty_id], [comment] FROM [tbl_roster_comment]").Single()))
            Assert.Equal("1 Hall booked till noon", String.Join(" ", run.Query("SELECT [date_id], [Notes] FROM [tbl_roster_memo]").Single()))
        End Using
    End Sub

    <Fact>
    Public Sub The_duty_of_care_report_prints_the_families_names()
        Using run = Families()
            Dim output As String = run.Run(9, "create", "Duty of Care 1")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGES 1", output)
            Assert.Contains("PAGE 1: Duty of Care 1|Time In|Print Name|Signature|Time Out|Print Name|Signature|Brown|Ann|Smith|John|Smith|Mary|Page: 1", output)
        End Using
    End Sub

    <Fact>
    Public Sub The_expiring_events_report_lists_only_the_people_whose_check_falls_due_within_the_days_chosen()
        Using run = Families()
            run.Execute("INSERT INTO [tbl_careplus_compliance] ([compliance_id], [compliance]) VALUES (1, 'Youth Leaders')")
            run.Execute("INSERT INTO [tbl_careplus_event] ([compliance_id], [event_id], [event]) VALUES (1, 1, 'Police Check Expires')")
            For Each person In {1, 3}
                run.Execute("INSERT INTO [tbl_careplus_store_active_people] ([compliance_id], [person_id]) VALUES (1, ?)", person)
            Next
            run.Execute("INSERT INTO [tbl_careplus_store_event] ([compliance_id], [event_id], [person_id], [event_date]) VALUES (1, 1, 1, ?)", Date.Today.AddDays(10))
            run.Execute("INSERT INTO [tbl_careplus_store_event] ([compliance_id], [event_id], [person_id], [event_date]) VALUES (1, 1, 3, ?)", Date.Today.AddDays(200))
            Dim output As String = run.Run(7, "reports", "Expiring Events Report", "30")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Please choose an Expiring Date greater than zero days", output)
            Assert.Matches("PAGE 1 Police Check Expires \(Youth Leaders\) due within 30 days of \S+\|Smith\|John\|\S+ +due in \d+ days\|Page: 1\r?\n", output) ' Ann's falls due later
        End Using
    End Sub

    <Fact>
    Public Sub People_on_duty_run_first_in_a_session_lists_each_person_rostered_in_the_dates_chosen_in_its_options()
        Using run = Roster_Run()
            run.Execute("INSERT INTO [tbl_roster_master_duty] ([master_duty_id], [master_duty]) VALUES (1, 'Welcomers')") ' the duty's name, as the settings keep it
            run.Execute("UPDATE [tbl_roster_duty] SET [master_duty_id] = 1")
            Dim output As String = run.Run(6, "involvement", "Smith John", "Brown Ann")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("MESSAGE Please Select a From date before continuing", output)
            Assert.Matches("DATES \S+\|\S+\r?\n", output) ' the event's two dates, the later first
            Assert.Matches("PAGE 1 \S+ to \S+\|On Duty Report\|Brown\|Ann\|Sunday Service \\ Welcomers\|\S+\|Smith\|John\|Sunday Service \\ Welcomers\|\S+\|Page: 1\r?\n", output) ' Mary, not rostered, left out
        End Using
    End Sub

    <Fact>
    Public Sub Statistics_count_the_duties_a_person_is_rostered_on()
        Using run = Roster_Run()
            Dim output As String = run.Run(6, "statistics", "Smith John", "Brown Ann")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Matches("STATISTICS 1;Sunday Service;Welcomers / \S+;Sunday Service;Welcomers\r?\n", output)
        End Using
    End Sub

    <Fact>
    Public Sub The_dashboard_s_roster_shows_a_person_s_statistics_and_roster_information()
        Using run = Roster_Run()
            Dim output As String = run.Run(6, "dashboard roster", "Smith John", "Brown Ann")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output) ' the Roster page's button beside the pages, not under them
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Matches("DASHBOARD 1;Sunday Service;Welcomers;1;1 / \S+;Sunday Service;Welcomers;1\r?\n", output)
            Assert.Matches("PERSON \S+;Sunday Service \\ Welcomers / \r?\n", output)
        End Using
    End Sub

End Class
